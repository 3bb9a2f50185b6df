' Handles the main window's buttons and timers for watching a set of channels. It drives an
' external window through hBhWnd with WM_BHCMD messages for mute, volume, tray, browsing and
' snapshots, shows or hides helper forms, and switches alarms on every open form named "ФЗ".
' StartAll_кн_клк checks the settings, finds the external window, resets the channel grid columns
' and counters, and starts Fn_тмр and TimerInd. StopAll_кн_клк and StopAllFn reverse this by
' stopping the timers and resetting the same columns. ПереключКан_тмр captures the ФотоКартКан
' area into the PictureBox of the channel the external window reports. КонтрольКартВедётся is set
' on start and cleared on stop, and it decides whether releasing pause restarts that timer.
Partial Public Class Фест
    Inherits System.Windows.Forms.Form



#Region "   ОПРЕДЕЛЕНИЕ ПЕРЕМЕННОЙ для каждой формы СВОЮ"
    ''' <summary>
    ''' Left and right counters. Both go back to 0 on every start and stop, and the three LR_S4_Zakr
    ''' picture boxes go back to height 100 at the same time.
    ''' </summary>
    Dim S4radioL As Int16
    Dim S4radioR As Int16

    ''' <summary>
    ''' Trigger count read from the night or day setting on each start. It is a Byte, so a setting
    ''' above 255 or one that is not a number makes Byte.Parse throw in StartAll_кн_клк.
    ''' </summary>
    Dim Nсработок As Byte

#End Region

#Region "            ВЫБОР ЗВУКА И КОНТРОЛЬ "
    Private Sub SoundCheck_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoundCheck_кн.Click
        ' Dir with a *.wav mask gives the first matching name, or nothing when the folder is
        ' missing or holds no .wav file. The test sound plays only when a file was found.
        If Dir(Application.StartupPath & "\SOUNDs\" & "*.wav") = "" Then
            MsgBox("Папка  " & Application.StartupPath & "\SOUNDs\" & "  пуста или не существует.", MsgBoxStyle.OkOnly, Me.ProductName & ": Проверка существования звуковых файлов")
        Else
            PLRs.PlaySound3("Sonar", "Wait")
        End If
        Focus_Out()
    End Sub

    Private Sub GrBeholda_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrBeholda_кн.Click
        ' The flag is flipped before the message is sent, so the message carries the new state and
        ' the image chosen below matches it.
        SoundMuteBehold = Not SoundMuteBehold
        Dim BhRezult As Integer
        Const AC_VOLUMEMUTE As Integer = &H51A
        BhRezult = SendMessageA(hBhWnd, WM_BHCMD, AC_VOLUMEMUTE, CUInt(SoundMuteBehold))
        If SoundMuteBehold = True Then
            GrBeholda_кн.Image = My.Resources.SoundOff
        End If
        If SoundMuteBehold = False Then
            GrBeholda_кн.Image = My.Resources.SoundOn
        End If
        PLRs.PlaySound2("Pock", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' The knob slides along LynkaZapisi: at its lowest place the volume is 0 %, 100 px higher it
    ''' is 100 %. On release the tuner gets it as 0..65535, as at the start.
    ''' </summary>
    Private Sub DvizhokGrBehold_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DvizhokGrBehold.MouseDown
        ' Stores where inside the knob the button went down. MouseMove moves the knob by the
        ' difference, so the knob does not jump to the cursor.
        DvGrTop1 = e.Y
    End Sub
    Private Sub DvizhokGrBehold_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DvizhokGrBehold.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Lowest allowed Top, with the knob's bottom level with LynkaZapisi's bottom. It is
        ' recomputed on every move.
        DvGrTop2 = LynkaZapisi.Top + LynkaZapisi.Height - DvizhokGrBehold.Height
        ' Clamps the new Top to DvGrTop2 - 100 .. DvGrTop2. Example: DvGrTop2 = 300, Top = 250 and
        ' a drag of -80 give 170, which is raised to 200, so the label shows 100.
        DvizhokGrBehold.Top = Math.Max(DvGrTop2 - 100, Math.Min(DvGrTop2, DvizhokGrBehold.Top + e.Y - DvGrTop1))
        VolumeBehold_lbl.Text = (DvGrTop2 - DvizhokGrBehold.Top).ToString
    End Sub
    Private Sub DvizhokGrBehold_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DvizhokGrBehold.MouseUp
        ' The label holds 0..100. For example, 50 gives 50 * 65535 \ 100 = 32767 by integer
        ' division. Text that is not a number in Byte range makes Byte.Parse throw.
        SendMessageA(hBhWnd, WM_BHCMD, 1304, (Byte.Parse(VolumeBehold_lbl.Text) * 65535) \ 100)
        Focus_Out()
    End Sub

    Public Sub TreyTrigger_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreyTrigger_кн.Click
        Dim BhRezult As Integer
        Const AC_TOGGLETRAY As Integer = &H522
        BhRezult = SendMessageA(hBhWnd, WM_BHCMD, AC_TOGGLETRAY, 0)
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub ПоказатьСкрытьЭкр_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПоказатьСкрытьЭкр_кн.Click
        ' Hiding the screens window also hides every open ФЗ form. Showing it again leaves those
        ' forms hidden.
        SCREENs.Visible = Not SCREENs.Visible
        If SCREENs.Visible = False Then
            For Each frm As Form In Application.OpenForms
                If frm.Name = "ФЗ" Then
                    DirectCast(frm, ФЗ).Visible = False
                End If
            Next frm
        End If
        SCREENs.SendToBack()
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub SerfingOnOff_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerfingOnOff_кн.Click
        Dim BhRezult As Integer
        Const AC_TOGGLEBROWSING As Integer = &H4CB
        BhRezult = SendMessageA(hBhWnd, WM_BHCMD, AC_TOGGLEBROWSING, 0)
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Public Sub ПоказатьСкрытьФЗД_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПоказатьСкрытьФЗД_кн.Click
        ' Opacity comes from the percent in Настр.ПрозрФЗ_CB, so "80" gives 0.8. An entry that is
        ' not a number throws before the form is shown.
        If ФЗД.Visible Then
            ФЗД.Visible = False
        Else
            ФЗД.Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100 'Double.Parse - для изменения на числовую величину
            ФЗД.WindowState = System.Windows.Forms.FormWindowState.Normal
            ФЗД.Visible = True
            ФЗД.TopMost = True
            ФЗД.BringToFront() 'Вывести на передний план все потомки
            ФЗД.Show()
        End If
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub ПоказатьСкрытьФР_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПоказатьСкрытьФР_кн.Click
        If ФотоКартКан.Visible = True Then
            ФотоКартКан.Visible = False
        Else
            ФотоКартКан.Visible = True
        End If
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub AlarmOnOff_ALL_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmOnOff_ALL_Л.Click
        ' The label text holds the state. Text containing "On" means alarms are on now, so this
        ' branch turns them off.
        If AlarmOnOff_ALL_Л.Text.Contains("On") Then
            AlarmOnOff_ALL_Л.Text = "    Off"
            AlarmOnOff_ALL_Л.Image = My.Resources.AlarmOff

            ' Every open ФЗ form gets the same Off label and image, and its channel name is
            ' appended to Инспектис.AlarmOffList.
            For Each frm As Form In Application.OpenForms
                If frm.Name = "ФЗ" Then
                    DirectCast(frm, ФЗ).AlarmOnOff_Л.Text = "    Off"
                    DirectCast(frm, ФЗ).AlarmOnOff_Л.Image = My.Resources.AlarmOff
                    ' AlarmOffList holds channel names, each prefixed with "•". A name is added
                    ' only if it is not already listed.
                    If Инспектис.AlarmOffList = Nothing Then Инспектис.AlarmOffList = ""
                    If ЗвукОтключён(DirectCast(frm, ФЗ).ChanalName_lbl.Text) = False Then
                        Инспектис.AlarmOffList = Инспектис.AlarmOffList & "•" & DirectCast(frm, ФЗ).ChanalName_lbl.Text
                    End If
                End If

            Next frm
            ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now().Minute, "00") & ":" & Format(Now().Second, "00") & "            Звуковое оповещение ВСЕХ каналов ВЫКЛючено")
        Else
            AlarmOnOff_ALL_Л.Text = "    On"
            AlarmOnOff_ALL_Л.Image = My.Resources.AlarmOn
            ' Turning alarms on updates each open ФЗ form and passes its channel name to
            ' ВключитьЗвук.
            For Each frm As Form In Application.OpenForms
                If frm.Name = "ФЗ" Then
                    DirectCast(frm, ФЗ).AlarmOnOff_Л.Text = "    On"
                    DirectCast(frm, ФЗ).AlarmOnOff_Л.Image = My.Resources.AlarmOn
                    ВключитьЗвук(DirectCast(frm, ФЗ).ChanalName_lbl.Text)
                End If
            Next frm

            ЗаписВотчёт.ЗаписВотчётт(Format(Now().Hour, "00") & ":" & Format(Now().Minute, "00") & ":" & Format(Now().Second, "00") & "            Звуковое оповещение ВСЕХ каналов ВКЛючено")
        End If
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub ShowProsmotrForm_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowProsmotrForm_кн.Click
        ' Shows Prosmotr on top and then stops all control: the report timer, picture control
        ' through StopAll_кн_клк, and Fn control through StopAllFn.
        Prosmotr.Opacity = 1
        Prosmotr.Show()
        Prosmotr.BringToFront()
        Prosmotr.Focus()
        Prosmotr.TopMost = True
        Focus_Out()
        Отчёт.Show()
        Настр.FotoOt4et_Tmr.Stop()

        ' StopAll_кн_клк already resets the Fn column and stops Fn_тмр. StopAllFn also stops
        ' Фн_Тмр_НЕ_ИСПОЛЬЗСЯ, resets the Fn images and the window icon, and writes its own report
        ' line.
        StopAll_кн_клк(sender, e)
        StopAllFn()

        PLRs.PlaySound3("КонтрольОстановлен", "BG")
        Focus_Out()
    End Sub
    Public Sub StopAllFn()
        ' Sets the Fn cell of every channel row to "0" in the Info color. StartAll_кн_клк and
        ' StopAll_кн_клк do the same reset.
        For I As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1
            Настр.СписокКаналов.Item("Fn", I).Value = "0"
            Настр.СписокКаналов.Item("Fn", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
        Next I
        Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Stop()
        Fn_тмр.Stop()
        ControlFn_кн.BackgroundImage = My.Resources.BttnPad
        ' Any exception while walking the open forms is swallowed, so the icon and the report line
        ' below are still written.
        Try
            For Each frm As Form In Application.OpenForms
                If frm.Name = "ФЗ" Then
                    DirectCast(frm, ФЗ).FnOnOff_lbl.Image = My.Resources.Fn_Off
                End If
            Next frm
        Catch ex As Exception
        End Try

        Me.Icon = My.Resources.Ico_32
        ЗаписВотчёт.ЗаписВотчётт(Format(Now().Hour, "00") & ":" & Format(Now().Minute, "00") & ":" & Format(Now().Second, "00") & "            Контроль Fn всех каналов ВЫКЛючен")
    End Sub

    Public Sub StopAll_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopAll_кн.Click
        PLRs.PlaySound2("Vshick", "BG")
        ' Each open ФЗ form stops its own picture control before the shared flag and timers are
        ' cleared.
        For Each frm As Form In Application.OpenForms
            If frm.Name = "ФЗ" Then
                DirectCast(frm, ФЗ).StopPictureControl()
            End If
        Next frm

        КонтрольКартВедётся = False
        For I As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1
            Настр.СписокКаналов.Item("Fn", I).Value = "0"
            Настр.СписокКаналов.Item("Fn", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
        Next I
        ' All three timers stop here, including ПереключКан_тмр, whose tick captures the channel
        ' pictures.
        LR_тмр.Stop()
        Fn_тмр.Stop()
        ПереключКан_тмр.Stop()
        ' Counters and indicator heights go back to the values StartAll_кн_клк also sets.
        S4radioL = 0 : S4radioR = 0
        LR_S4_Zakr_L_PB.Height = 100
        LR_S4_Zakr_R_PB.Height = 100
        LR_S4_Zakr_Fn_PB.Height = 100
        СкриныДляEmail.Clear() 'Очищаем весь список
        ' TimerInd keeps running after a stop. StartAll_кн_клк starts it as well.
        TimerInd.Start()
        ' StartAll_кн and StopAll_кн swap by z-order: each of the two handlers brings the other
        ' button forward.
        StartAll_кн.BringToFront()
        ЗаписВотчёт.ЗаписВотчётт(Format(Now().Hour, "00") & ":" & Format(Now().Minute, "00") & ":" & Format(Now().Second, "00") & "            Контроль КАРТИНОК всех каналов ОСТАНОВЛЕН")
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Public Sub StartAll_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartAll_кн.Click
        PLRs.PlaySound2("Vshick", "BG")

        ' Both checks run before any state changes, so a bad value leaves everything as it was.
        ' IsNumeric rejects text, and Val then catches negatives such as "-1".
        If Not IsNumeric(Настр.Коэф_НСп.Text) Then
            MsgBox("Вероятность совпадения может быть только ЧИСЛОМ (от 0 и больше)." & vbCr & "Ноль означает полное совпадение предыдущей картинки и текущей.", MsgBoxStyle.OkOnly, Me.ProductName & ":  Проверка значения вероятности совпадения")
            Exit Sub
        End If
        If Val(Настр.Коэф_НСп.Text) < 0 Then
            MsgBox("Вероятность совпадения может быть только ПОЛОЖИТЕЛЬНЫМ числом (от 0 и больше)." & vbCr & "Ноль означает полное совпадение предыдущей картинки и текущей.", MsgBoxStyle.OkOnly, Me.ProductName & ":  Проверка значения вероятности совпадения")
            Exit Sub
        End If

        ФотоКартКан.ZamerzRaz_lbl.Text = ""
        ' The text color of the day/night button is the mode. DodgerBlue means night, so the night
        ' trigger count is used.
        If ДеньНочь_кн.ForeColor = System.Drawing.Color.DodgerBlue Then 'ночь
            Nсработок = Byte.Parse(Настр.РазПоЗвукуНОЧЬЮ_нисп.Text)
        Else 'день
            Nсработок = Byte.Parse(Настр.РазПоЗвукуДНЁМ_нисп.Text)
        End If
        СкриныДляEmail.Clear() 'Очищаем весь список

        ТСтмр.МтлКлк_Тмр.Start()

        Pause_grey_bttn.Visible = True
        Pause_red_bttn.Visible = False

        CreateScreens()
        SCREENs.РазмерыОкнаЭкранов()

        'Это чтобы не скомпоновать окно фото карт выше label даты
        ФотоКартКан.Top = 0
        ФотоКартКан.Left = 0

        ФЗД.НастрРамкиЗамиранияФЗД()
        For Each frm As Form In Application.OpenForms
            If frm.Name = "ФЗ" Then
                DirectCast(frm, ФЗ).ОпределяемРазДоСработки()
            End If
        Next frm

        If Настр.Inst_CB.Text = "" Then
            ' The external window handle is looked up again on every start, and the other handlers
            ' send to the stored handle. A name in Настр.Inst_CB is appended after a dot, so
            ' instance "2" searches for APP_NAME & ".2".
            hBhWnd = FindWindow(WIN_CLASS, APP_NAME)
        Else
            hBhWnd = FindWindow(WIN_CLASS, APP_NAME & "." & Настр.Inst_CB.Text)
        End If
        Dim BhRezult As Integer
        Const AC_SNAPSTART As Integer = &H4C9
        ' AC_SNAPSTART carries the number of channel rows as its parameter.
        BhRezult = SendMessageA(hBhWnd, WM_BHCMD, AC_SNAPSTART, CUInt(Настр.СписокКаналов.Rows.Count))

        SCREENs.SendToBack()

        Настр.НазначитьFnTimerInterval()
        ' The Fn interval is taken from the settings before Fn_тмр starts, in the same order as
        ' ПереключКан_тмр_Tick uses.
        Fn_тмр.Start()


        TimerInd.Start()
        S4radioL = 0 : S4radioR = 0
        LR_S4_Zakr_L_PB.Height = 100 : LR_S4_Zakr_R_PB.Height = 100 : LR_S4_Zakr_Fn_PB.Height = 100


        PlayerSTART()

        StopAll_кн.BringToFront()

        КонтрольКартВедётся = True

        StopAll_кн.BringToFront()

        Отчёт.НаПЭ_V.Checked = False

        Инспектис.AlarmOffList = ""

        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Контроль КАРТИНОК всех каналов ЗАПУЩЕН")

        СМСзам = "" : СМСзамN = 0
        СМСотт = "" : СМСоттN = 0
        СМСfn = "" : СМСfnN = 0
        смсНЕТзв = "" : смсНЕТзвN = 0
        смсВОССТзв = "" : смсВОССТзвN = 0

        ' Clears the Fn, Карт, LL and RR cells of every channel to "0" in the Info color, so this
        ' run counts from zero.
        For I As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1
            Настр.СписокКаналов.Item("Fn", I).Value = "0"
            Настр.СписокКаналов.Item("Карт", I).Value = "0"
            Настр.СписокКаналов.Item("Fn", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
            Настр.СписокКаналов.Item("Карт", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
            Настр.СписокКаналов.Item("LL", I).Value = "0"
            Настр.СписокКаналов.Item("RR", I).Value = "0"
            Настр.СписокКаналов.Item("LL", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
            Настр.СписокКаналов.Item("RR", I).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
        Next I

        ' StaticFrameRaz of each open ФЗ form is reset to 0 for the same reason.
        For Each frm As Form In Application.OpenForms
            If frm.Name = "ФЗ" Then
                DirectCast(frm, ФЗ).StaticFrameRaz = 0
            End If
        Next frm

        PLRs.PlaySound2("Vshick", "BG")
        ' SCREENs is shown but kept behind the other windows.
        SCREENs.Visible = True
        SCREENs.SendToBack()
    End Sub

    ''' <summary>
    ''' One-shot: each tick stops this timer, and in this file only releasing pause starts it again.
    ''' Fn_тмр restarts with a fresh interval before the picture is captured.
    ''' </summary>
    Private Sub ПереключКан_тмр_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПереключКан_тмр.Tick
        Настр.НазначитьFnTimerInterval()
        Fn_тмр.Start()
        ПереключКан_тмр.Stop()
        КартКаналаВсеткуКартинок()
        'Это чтобы не скомпоновать окно фото карт выше label даты
        ФотоКартКан.Top = 0
        ФотоКартКан.Left = 0
    End Sub


    Private Sub Pause_bttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pause_grey_bttn.Click, Pause_red_bttn.Click
        ' Both buttons share this handler, and a visible grey button means running. Each click
        ' swaps which button is visible.
        If Pause_grey_bttn.Visible = True Then
            Pause_grey_bttn.Visible = False
            Pause_red_bttn.Visible = True
            ПереключКан_тмр.Stop()
        Else
            Pause_grey_bttn.Visible = True
            Pause_red_bttn.Visible = False
            ' Releasing pause restarts channel switching only while control is running; otherwise
            ' only the buttons change.
            If КонтрольКартВедётся = True Then
                ФЗД.НастрРамкиЗамиранияФЗД()
                ПереключКан_тмр.Start()
                SCREENs.Duty_PB.Visible = False
                Отчёт.НаПЭ_V.Checked = False
            End If

        End If
        Focus_Out()
    End Sub

    ''' <summary>
    ''' Copies the screen area given by ФотоКартКан.Bounds into a bitmap and then asks the external
    ''' window for a screenshot. The reply is a 1-based row number in the channel list, and it picks
    ''' which PictureBox in SCREENs gets the bitmap.
    ''' </summary>
    Private Sub КартКаналаВсеткуКартинок()
        Dim bmp As Bitmap
        Dim area As Rectangle = ФотоКартКан.Bounds
        Dim g As Graphics
        Dim Resoult As Integer
        Const AC_TAKESCREENSHOT As Integer = &H51F
        Try
            ' A failure creating or filling the bitmap ends the method before any message is sent.
            ' Finally still disposes the Graphics.
            bmp = New Bitmap(area.Width, area.Height, Imaging.PixelFormat.Format32bppArgb)
            g = Graphics.FromImage(bmp)
            g.CopyFromScreen(area.X, area.Y, 0, 0, area.Size, CopyPixelOperation.SourceCopy)
        Catch : Exit Sub
        Finally
            If g IsNot Nothing Then g.Dispose()
        End Try

        ' The bitmap is taken before this message, so it shows the screen as it was just before
        ' the request.
        Resoult = SendMessageA(hBhWnd, WM_BHCMD, AC_TAKESCREENSHOT, 0)


        ' A reply beyond the row count, or any other error here, is swallowed and leaves the
        ' pictures unchanged.
        Try
            If Resoult >= 1 Then
                ' Example: reply 3 reads the Канал cell of row index 2. That value must equal the
                ' Name of a PictureBox in SCREENs.
                Dim ContrlNm As String : ContrlNm = Настр.СписокКаналов.Item("Канал", Resoult - 1).Value
                Dim Ctrl As Object
                For Each Ctrl In SCREENs.Controls
                    ' The exact type name is compared, so only plain PictureBox controls match and
                    ' subclasses do not. The first match gets the bitmap.
                    If (Ctrl.GetType().ToString() = "System.Windows.Forms.PictureBox") And (Ctrl.Name = ContrlNm) Then
                        Ctrl.Image = bmp
                        НазвКанала_Л.Text = ContrlNm
                        Exit For
                    End If
                Next Ctrl
            Else
                ' A reply of 0 or less plays an alarm sound and shows a warning on Tablo_Fn,
                ' widened to the width of its label.
                PLRs.PlaySound2("Cria", "Wait")
                Tablo_Fn.Text = "Возможно, потерян Behold."
                Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
            End If
        Catch ex As Exception

        End Try

    End Sub


#End Region

End Class
