' Handles the main form's start-up and the way it is dragged. Load deletes leftover .dkl files,
' sets up the libZPlay player, reads the settings, builds the channel tile grid on SCREENs through
' CreateScreens, and then calls LoadProg to show the side forms and look for the external window.
' Shown repeats the library check, restores the window and sends the starting volume to that
' external window. The frameless form can be dragged by its surface or by two labels, and when the
' setting is on, the end of each drag pushes it back into the screen's working area. Clicking a
' tile finds its row in Настр.СписокКаналов and sends that row's position to the external window.
Imports System.IO


Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    Friend WithEvents LR_S4_Zakr_R_PB As System.Windows.Forms.PictureBox
    Friend WithEvents LR_S4_R_PB As System.Windows.Forms.PictureBox
    Friend WithEvents LR_S4_Zakr_L_PB As System.Windows.Forms.PictureBox
    Friend WithEvents LR_S4_L_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Tablo1 As System.Windows.Forms.Label
    Friend WithEvents DvizhokBehold As System.Windows.Forms.TrackBar
    Friend WithEvents TimerInd As System.Windows.Forms.Timer
    Friend WithEvents LR_тмр As System.Windows.Forms.Timer
    Friend WithEvents GromkProsl_Bttn As System.Windows.Forms.Button
    Friend WithEvents SoundOnOff_V As System.Windows.Forms.CheckBox
    Friend WithEvents GrBeholda_кн As System.Windows.Forms.Button
    Protected WithEvents сф_тмр As System.Windows.Forms.Timer
    Friend WithEvents минта As System.Windows.Forms.Timer

    ''' <summary>
    ''' Reporting every hit as the caption lets the system drag the frameless window from anywhere
    ''' on its surface. When such a drag ends, the off-screen clamp is applied. All other messages
    ''' go to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const HTCAPTION As Integer = &H2
        Const WM_EXITSIZEMOVE As Integer = &H232

        Select Case m.Msg
            Case WM_NCHITTEST
                m.Result = HTCAPTION
            Case WM_EXITSIZEMOVE
                MyBase.WndProc(m)
                ' A synthetic left-button release with zero coordinates is enough, because
                ' Form_MouseUp reads only e.Button before it clears Moving and clamps the form.
                Form_MouseUp(Me, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub


    '  =====   ПЕРЕМЕЩЕНИЕ БЕЗ МЕРЕДАЧИ "Е"  и с перемещением на  защиты от выхода за Экран

    Private Sub lbl_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                              Handles ЭлКлк_Л.MouseDown, НазвКанала_Л.MouseDown
        ' Records where inside the label the pointer grabbed it. lbl_MouseMove then moves the form
        ' so that this grab point stays under the pointer.
        If e.Button = MouseButtons.Left Then
            BarX = CType(e.X, Int32)
            BarY = CType(e.Y, Int32)
        End If
    End Sub


    Private Sub Form_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                               Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Moving is the only thing that tells Form_MouseMove a drag is in progress, and
            ' Form_MouseUp clears it again.
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If

    End Sub

    Private Sub lbl_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                              Handles ЭлКлк_Л.MouseMove, НазвКанала_Л.MouseMove
        If e.Button = MouseButtons.Left Then
            ' e.Y and e.X are relative to the label, which moves with the form, so only the change
            ' from the grab point is applied. For example, if the grab was at X 10 and the pointer
            ' is now at 15, the form moves right by 5.
            Me.Top = Me.Top + e.Y - BarY
            Me.Left = Me.Left + e.X - BarX
        End If
    End Sub

    Private Sub Form_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                       Handles Me.MouseMove
        If Moving = True Then
            Dim NewLocation As New System.Drawing.Point
            ' Same relative-delta scheme as the label drag, this time measured from the point
            ' stored in Form_MouseDown.
            NewLocation.X = Location.X + (e.X - MouseDownX)
            NewLocation.Y = Location.Y + (e.Y - MouseDownY)
            Location = NewLocation
        End If
    End Sub

    Private Sub lbl_MouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                            Handles ЭлКлк_Л.MouseUp, НазвКанала_Л.MouseUp
        ' Each side is pushed back inside its screen's working area. Every correction
        ' plays the sound, so a corner plays it twice.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            ' The bottom test runs after the top test, so a form taller than the working area ends
            ' up bottom-aligned. For example, a working area ending at 1040 and a height of 200
            ' put Top at 840.
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
        End If
    End Sub

    Private Sub Form_MouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                             Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            Moving = False
        End If
        ' This clamp runs for any button, while Moving is cleared only on a left-button release.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
        End If
    End Sub


    Private Sub Vshick()
        ' Every clamp correction in both MouseUp handlers plays this sound, once for each side it
        ' fixes.
        PLRs.PlaySound3("Vshick", "BG")

    End Sub


    Private Sub ObnovitNastr_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObnovitNastr_кн.Click
        ' Reloads the settings first, then re-applies the frame setup of ФотоКартКан and ФЗД, and
        ' finally moves focus away with Focus_Out.
        NastrFromINI()
        ФотоКартКан.НастрРамкиФотоКартКан()
        ФЗД.НастрРамкиЗамиранияФЗД()
        Focus_Out()
    End Sub

    Private Sub Фест_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Kill takes a wildcard and deletes every .dkl file in the start-up folder. It raises
            ' an error when nothing matches, and that error is swallowed here along with any
            ' other.
            Kill(Application.StartupPath & "\" & "*" & ".dkl")
        Catch

        End Try

        ' Makes sure this subfolder exists before anything else runs.
        If Directory.Exists(Application.StartupPath & "/" & "НеопрашиваемыеПорты/") = False Then
            Directory.CreateDirectory(Application.StartupPath & "/" & "НеопрашиваемыеПорты")
        End If

        Tablo1.Text = ""
        ' The label starts empty and hidden.
        Tablo1.Visible = False

        Tablo1.ForeColor = Color.LimeGreen

        Настр.Visible = False
        Настр.Show()
        Настр.Hide()


        ' The player is created before any of its effect, equalizer or volume settings are applied
        ' below.
        player = New libZPlay.ZPlay()
        ReverseMode = False
        Echo = False

        ' arEcho has three slots, but only the first two are filled and the count passed to
        ' SetEchoParam is 2. Both entries have zero delay and zero echo volume, with the source at
        ' 50.
        Dim arEcho(2) As libZPlay.TEchoEffect
        Dim arEqualizerPoints() As Int32
        '**************************************************
        Dim nCurVol As Int32 = 0
        Dim nCurPlayerVol As Int32 = 0
        player.GetMasterVolume(nCurVol, nCurPlayerVol)
        player.GetPlayerVolume(nCurVol, nCurPlayerVol)
        arEcho(0).nLeftDelay = 0
        arEcho(0).nLeftSrcVolume = 50
        arEcho(0).nLeftEchoVolume = 0
        arEcho(0).nRightDelay = 0
        arEcho(0).nRightSrcVolume = 50
        arEcho(0).nRightEchoVolume = 0
        arEcho(1).nLeftDelay = 0
        arEcho(1).nLeftSrcVolume = 50
        arEcho(1).nLeftEchoVolume = 0
        arEcho(1).nRightDelay = 0
        arEcho(1).nRightSrcVolume = 50
        arEcho(1).nRightEchoVolume = 0

        player.SetEchoParam(arEcho, 2)
        '*************************

        arEqualizerPoints = New Int32(8) {100, 200, 300, 1000, 2000, 3000, 5000, 7000, 12000}
        ' Nine points, the same as the length of the array they come from.
        player.SetEqualizerPoints(arEqualizerPoints, 9)
        ' These four calls turn off the scales and grids of the FFT graph.
        player.SetFFTGraphParam(libZPlay.TFFTGraphParamID.gpFrequencyScaleVisible, 0)
        player.SetFFTGraphParam(libZPlay.TFFTGraphParamID.gpDecibelScaleVisible, 0)
        player.SetFFTGraphParam(libZPlay.TFFTGraphParamID.gpFrequencyGridVisible, 0)
        player.SetFFTGraphParam(libZPlay.TFFTGraphParamID.gpDecibelGridVisible, 0)

        ' Left and right channels are set to the same level, 36.
        player.SetPlayerVolume(36, 36)

        Инспектис.ПровДемоРгстр()

        ' Settings are loaded before the Настр handler below and before CreateScreens, which reads
        ' the grid size, tile size and channel list from Настр.
        NastrFromINI()
        Настр.YrovenNetZvyka_CB_SelectedIndexChanged(sender, e)
        ' SCREENs is shown before CreateScreens fills it with tiles.
        SCREENs.Show()
        CreateScreens()

        ' If this library is missing, the form hides, the text is passed to Communis.TeaChana, and
        ' End stops the whole process right away.
        If Not File.Exists(Application.StartupPath & "\frmbhld.dll") Then
            Dim MSG_ERR As String = Application.ProductName & _
            ". && echo Oднa или несколько библиoтeк нe нaйдeны или повреждены. && echo Бeз нeoбхoдимых библиотeк пpoгрaммa рaбoтaть нe мoжeт. && echo Для рaзъяcнeния cитуaции oбpaщатьcя: && echo info@support.example    или    8-900-000-00-00    . && echo Иван Петров"
            Me.Hide() : Communis.TeaChana(MSG_ERR)
            End

            Exit Sub
        End If
        ' LoadProg runs only once the library check has passed.
        LoadProg(sender, e)
        SCREENs.SendToBack()

        ИндТаймера_PB.Width = 0
    End Sub


    ''' <summary>
    ''' Starts ТСтмр.МтлКлк_Тмр before the checks that follow.
    ''' </summary>
    Private Sub Фест_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Shown
        ТСтмр.МтлКлк_Тмр.Start()
        If Not File.Exists(Application.StartupPath & "\frmbhld.dll") Then
            Dim MSG_ERR As String = _
            Application.ProductName & _
            ". && echo Oднa или несколько библиoтeк нe нaйдeны или повреждены. && echo Бeз нeoбхoдимых библиотeк пpoгрaммa рaбoтaть нe мoжeт. && echo Для рaзъяcнeния cитуaции oбpaщатьcя: && echo info@support.example    или    8-900-000-00-00    . && echo Иван Петров"
            Me.Hide() : Communis.TeaChana(MSG_ERR)

            End

            Exit Sub
        End If

        ' A missing MainSms.dll does not stop start-up. It only shows a notice in Tablo_Fn, which
        ' is sized to its label and kept on top when Настр.ПЭсерфинг_V is checked.
        If Not File.Exists(Application.StartupPath & "\MainSms.dll") Then
            Tablo_Fn.Close()
            Tablo_Fn.Tablo_lbl.Text = "Нет условий для работы с СМС-сервисом"
            Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
            Tablo_Fn.Show()
            If Настр.ПЭсерфинг_V.Checked = True Then
                Tablo_Fn.TopMost = True
                Tablo_Fn.BringToFront()
            End If


        End If

        If Настр.ShowФЗonСтарт_V.Checked = True Then
            ПоказатьСкрытьФЗД_кн.Text = "    "
        Else
            ПоказатьСкрытьФЗД_кн.Text = ""
        End If

        ' Any open form whose Name is "ФЗ" is made fully opaque.
        For Each frm As Form In Application.OpenForms
            If frm.Name = "ФЗ" Then _
            frm.Opacity = 1
        Next


        ' Mono brings back only Left of the place Load set while the form was minimised, and
        ' leaves the form under the windows shown since.
        Location = RestoreBounds.Location
        WindowState = FormWindowState.Normal '--  чтобы при запуске не сворачивалась 
        BringToFront()

        Настр.Icon = My.Resources.Nastr
        Настр.ShowIcon = True
        Настр.Text = "Настройки " & Application.ProductName


        ' Scales the label's number to the 0–65535 range by integer division. For example, "50"
        ' gives 50 × 65535 \ 100 = 32767. Byte.Parse throws on text that is not a whole number
        ' from 0 to 255.
        Dim nMyVol As Int32 = (Byte.Parse(VolumeBehold_lbl.Text) * 65535) \ 100
        If Not Настр.Inst_CB.Text = "" Then
            ' The target window is found by WIN_CLASS and a title made from the instance text in
            ' Настр.Inst_CB, or by APP_NAME when that text is empty.
            hBhWnd = FindWindow(WIN_CLASS, "BeholdTV." & Настр.Inst_CB.Text)
        Else : hBhWnd = FindWindow(WIN_CLASS, APP_NAME)
        End If

        '   ===========  Регулирование громкости на Запуске


        Dim nRetVal As Int32
        Dim nWParam As Int32 = 1304
        ' The scaled volume goes as lParam, with 1304 as wParam of WM_BHCMD.
        nRetVal = SendMessageA(hBhWnd, WM_BHCMD, nWParam, nMyVol)


        ' Runs the report-removal tick handler once right away instead of waiting for its timer.
        SCREENs.SendToBack()
        УдалениеОтчётов_тмр_Tick(sender, e)

    End Sub


    ''' <summary>
    ''' Adds a line with the current time as HH:mm:ss to the report before anything else opens.
    ''' </summary>
    Private Sub LoadProg(ByVal sender As Object, ByVal e As Object)
        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" _
        & Format(Now.Minute, "00") & ":" _
        & Format(Now.Second, "00") & _
        "            Программа ОТКРЫТА")
        OpenAll()

        ФотоКартКан.Show()
        ФЗД.Show()
        ' With Настр.ПЭсерфинг_V checked, both side forms stay above other windows.
        If Настр.ПЭсерфинг_V.Checked = True Then
            ФотоКартКан.TopMost = True
            ФотоКартКан.BringToFront()
            ФЗД.TopMost = True
            ФЗД.BringToFront()
        End If


        ' Both side forms are shown first, and then their visibility follows the
        ' Настр.ShowФЗonСтарт_V setting.
        If Настр.ShowФЗonСтарт_V.Checked = True Then
            ФЗД.Visible = True
            ФотоКартКан.Visible = True
        Else : ФЗД.Visible = False
            ФотоКартКан.Visible = False
        End If

        ' Both branches put the same text on НазвКанала_Л. Only the colour tells whether
        ' InstBehold returned 0 (red) or anything else (green).
        If InstBehold() = 0 Then
            MessageBox.Show("Программа  BeholdTV " & Настр.Inst_CB.Text & _
            "  не найдена." & vbCr & vbCr & _
            "Для управления TV-тюнером из программы  " & Me.ProductName & vbCr & _
            "сначала должен быть запущен Behold, потом уже эта программа." & vbCr & _
            "Без Behold программа  " & Me.ProductName & vbCr & _
            "не может быть поставлена на контроль несущей частоты." & vbCr & _
            "Возможно, не совпадает Instance." & vbCr & _
            "При затруднениях в наладке обратитесь к разработчику.", _
            Me.ProductName & ":  Проверка последовательности запуска программ")
            НазвКанала_Л.Text = "BeholdTV " & Настр.Inst_CB.Text
            НазвКанала_Л.ForeColor = Color.Red
            НазвКанала_Л.Visible = True
        Else
            НазвКанала_Л.Text = "BeholdTV " & Настр.Inst_CB.Text
            НазвКанала_Л.ForeColor = Color.LimeGreen
            НазвКанала_Л.Visible = True
        End If

        Focus_Out()
    End Sub

    Public Sub CreateScreens()
        ' Number of tiles per row, parsed with Val from Настр.Horiz_CB. Empty or non-numeric text
        ' gives 0.
        Dim АнМСесть As Int16
        Dim iVariableGoRight As Int16 = 0

        Dim СтабСтрок As Int16


        ' With this option on, the first tile starts in column 1, leaving column 0 of the first
        ' row free.
        If Настр.ЭкранBeholdаНаМесте1гоКанала_V.Checked = True Then
            iVariableGoRight = 1
        End If

        Dim iVariableGoDown As Int16 = 0

        Dim FN As String = ""
        ' Disposing a control removes it from the collection, so each pass walks a copy of the
        ' collection and no control is skipped.
        For count As Integer = 0 To 6
            ' PictureBoxes named Duty_PB or starting with "age_" are kept. Every other PictureBox
            ' is removed, as is every Label except НазвКанала_lbl. This sweep is done seven times.
            For Each ctrl In New System.Collections.ArrayList(SCREENs.Controls)

                If ctrl.GetType.ToString = "System.Windows.Forms.PictureBox" And ctrl.Name <> "Duty_PB" And Not ctrl.Name.startswith("age_") Then
                    ctrl.dispose()

                End If
            Next


            For Each ctrl In New System.Collections.ArrayList(SCREENs.Controls)
                If ctrl.GetType.ToString = "System.Windows.Forms.Label" And ctrl.Name <> "НазвКанала_lbl" Then
                    ctrl.dispose()

                End If
            Next
        Next

        АнМСесть = Val(Настр.Horiz_CB.Text)
        СтабСтрок = Val(Настр.Vert_CB.Text)

        Dim i As Integer


        ' Only visible rows get a tile, and each tile is placed in the next free grid cell.
        For i = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов.Rows(i).Visible = True Then
                Dim NewPictureBox As New PictureBox() : Dim НовыйЛейбл As New Label

                AddHandler NewPictureBox.Click, AddressOf PBx_Click
                AddHandler NewPictureBox.DoubleClick, AddressOf PBx_DblClick


                SCREENs.Controls.Add(NewPictureBox)
                SCREENs.Controls.Add(НовыйЛейбл)


                ' The PictureBox and its label both take the row's Канал value as Name. PBx_Click
                ' later matches on that name.
                FN = Настр.СписокКаналов.Item("Канал", i).Value
                NewPictureBox.Name = FN : НовыйЛейбл.Name = FN : НовыйЛейбл.Text = FN
                НовыйЛейбл.AutoSize = True

                ' CInt throws if the width or height text is not numeric.
                NewPictureBox.Width = CInt(Настр.TBscreen_W_TB.Text)
                NewPictureBox.Height = CInt(Настр.TBscreen_H_TB.Text)

                ' Position is the column or row times the tile size, plus a 2-pixel margin. For
                ' example, with width 160, column 2 gives Left = 322.
                NewPictureBox.Left = 2 + iVariableGoRight * NewPictureBox.Width
                NewPictureBox.Top = 2 + iVariableGoDown * NewPictureBox.Height

                NewPictureBox.Cursor = Cursors.Default
                НовыйЛейбл.Cursor = Cursors.Default
                NewPictureBox.BackColor = Color.FromArgb(255, 48, 48, 48)
                НовыйЛейбл.BackColor = NewPictureBox.BackColor

                НовыйЛейбл.ForeColor = SCREENs.НазвКанала_lbl.ForeColor
                НовыйЛейбл.Font = SCREENs.НазвКанала_lbl.Font


                NewPictureBox.Cursor = Cursors.Cross
                NewPictureBox.BorderStyle = SCREENs.Duty_PB.BorderStyle
                NewPictureBox.SizeMode = PictureBoxSizeMode.StretchImage
                NewPictureBox.BringToFront() : НовыйЛейбл.BringToFront()
                NewPictureBox.Visible = True : NewPictureBox.Enabled = True

                ' The column advances after placement and wraps to 0 once it reaches АнМСесть,
                ' which also moves down one row. For example, with 4 per row and the first-channel
                ' option on, the first row holds columns 1–3. Both branches of the test wrap the
                ' same way.
                iVariableGoRight += 1

                If iVariableGoDown <= 1 Then
                    If iVariableGoRight > АнМСесть - 1 Then iVariableGoRight = 0 : iVariableGoDown += 1
                Else
                    If iVariableGoRight > АнМСесть - 1 Then iVariableGoRight = 0 : iVariableGoDown += 1
                End If

                НовыйЛейбл.Left = NewPictureBox.Left + (NewPictureBox.Width \ 2) - (НовыйЛейбл.Width \ 2)
                НовыйЛейбл.Top = NewPictureBox.Top + (NewPictureBox.Height) - (НовыйЛейбл.Height) - 2

                SCREENs.Refresh()
            End If


        Next
    End Sub

    ''' <summary>
    ''' A tile click sets НазвКанала_Л to the tile's name and searches every row, hidden ones
    ''' included, for a Канал value equal to that name.
    ''' </summary>
    Private Sub PBx_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PLRs.PlaySound2("Vshick", "BG")
        НазвКанала_Л.Text = sender.name

        For i As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1

            If Настр.СписокКаналов.Item("Канал", i).Value = sender.name Then

                If Not Настр.Inst_CB.Text = "" Then
                    ' The window lookup is redone on each click, using the same title rule as in
                    ' Фест_Shown.
                    hBhWnd = FindWindow(WIN_CLASS, "BeholdTV." & Настр.Inst_CB.Text)
                Else : hBhWnd = FindWindow(WIN_CLASS, APP_NAME)
                End If
                Dim nRetVal As Int32
                Dim nWParam As Int32 = 1225
                ' Sends the row's position counted from 1 as lParam, with 1225 as wParam. Hidden
                ' rows still count, so the fourth row sends 4 even if an earlier row is hidden.
                ' Only the first match is sent.
                nRetVal = SendMessageA(hBhWnd, WM_BHCMD, nWParam, i + 1)
                Exit For
            End If
        Next


        ' SCREENs goes behind other windows after every click, whether or not a row matched.
        SCREENs.SendToBack()

    End Sub
End Class
