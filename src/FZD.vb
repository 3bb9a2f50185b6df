' Draggable frame placed over one channel's picture that watches it for freezing. Each
' ТестКартинки call averages the screen colour of 13 small square patches under the frame and
' compares the 39 channel averages with those kept from the previous call. Consecutive matches
' raise StaticFrameRaz: below RazDoSrabotki they give an orange warning, and at or above it an
' alarm with report lines, screenshots, sounds and a Tablo_Static message; the first mismatch
' after an alarm logs a thaw and resets the count. RazDoSrabotki is set by StartPictureControl or
' ОпределяемРазДоСработки, and ScreenShot names its file from ВремяОтчёта and ТемаОтчёта, so both
' must be filled before it runs. Frame geometry comes from ФЗД.ini and ФотоКартКан, can be nudged
' from the keyboard and saved back, and every event line goes through ЗаписВотчётт into a daily
' text file.
Imports Microsoft.VisualBasic.ApplicationServices
Public Class ФЗД
#Region "Замирание"

    Dim ComandN As Integer = 0, nChnl As Integer = 0
    Dim PixelColor(13) As Color
    ''' <summary>
    ''' saR keeps the 39 per-channel averages of the previous ТестКартинки call (index 0 is not
    ''' used). Being a field, it starts as zeros and is kept across Stop and Start, so the first
    ''' test compares against zeros, or against the last sample taken before a stop.
    ''' </summary>
    Dim R(39) As Short, saR(39) As Short
    ''' <summary>
    ''' Number of consecutive tests that found the picture unchanged. StartPictureControl and the
    ''' first changed test set it to 0, and it is compared with RazDoSrabotki to choose between
    ''' warning and alarm.
    ''' </summary>
    Public StaticFrameRaz As Int16



#Region "Загрузка настроек"
    ''' <summary>
    ''' Makes sure today's dd.MM.yyyy report folder exists, then loads the frame geometry. Any
    ''' exception from the ini read, such as a non-numeric value, only plays the Pock sound and
    ''' keeps whatever size and position had already been applied; the edge lines and labels are
    ''' then laid out for the current size.
    ''' </summary>
    Private Sub ФЗД_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Создаём папку Отчёты
        Dim ПутьКПапкеОтчётов As String = (Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000"))
        If (Not System.IO.Directory.Exists(ПутьКПапкеОтчётов)) Then System.IO.Directory.CreateDirectory(ПутьКПапкеОтчётов)

        Try
            НастрРамкиЗамиранияФЗД()
        Catch ex As Exception
            Pock()
        End Try

        Рамка()
        ZamerzRaz_lbl.Text = ""
        ' If the text was already empty, TextChanged does not fire, so the label is centred
        ' explicitly here.
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2

        ' The window title carries the channel name, and Расписание_Tmr_Tick matches schedule rows
        ' against this Text, not against the label.
        Text = ChanalName_lbl.Text


    End Sub
#End Region

#Region "Перетаскивание Ф"
    'Перетаскивание формы

    Const WM_NCHITTEST As Int32 = 132
    Const HTCAPTION As Int32 = 2

    ''' <summary>
    ''' Answering every non-client hit test (WM_NCHITTEST, 0x84) with HTCAPTION makes Windows treat
    ''' a press anywhere on the form as a press on a title bar, so the window can be dragged by its
    ''' body.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        If m.Msg = WM_NCHITTEST Then
            m.Result = HTCAPTION
            Exit Sub
        End If
        MyBase.WndProc(m)

    End Sub
    'Перетаскивание формы
    Public BarX, BarY
    ''' <summary>
    ''' Stores the pointer position inside the control at the moment of a left press; Me_MouseMove
    ''' uses it as the grab offset.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles MyBase.MouseDown, ChanalName_lbl.MouseDown
        Me.Focus() ' the frame's keys reach it after a click, also under Mono
        If e.Button = MouseButtons.Left Then
            BarX = e.X : BarY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' While the left button is held, shifts the form by the distance between the pointer and the
    ''' grab point, so the point under the pointer stays fixed. For example, a press at X=10
    ''' followed by a move reported at X=25 moves the form 15 pixels right.
    ''' </summary>
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
     Handles MyBase.MouseMove, ChanalName_lbl.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Top = Me.Top + e.Y - BarY
            Me.Left = Me.Left + e.X - BarX
        End If
    End Sub

    Private Sub FZ_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChanalName_lbl.MouseUp
        ' The limits come from the working area of the screen holding the frame. Each correction
        ' plays Vshick.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            ' Each edge is checked on its own, so a frame that is past two edges gets two
            ' corrections and two sounds.
            If Me.Left < wa.Left Then
                Me.Left = wa.Left
                Vshick()
            End If
            If Me.Top < wa.Top Then
                Me.Top = wa.Top
                Vshick()
            End If
            If Me.Top > wa.Bottom - Me.Height Then
                Me.Top = wa.Bottom - Me.Height
                Vshick()
            End If
            ' The right and bottom limits subtract the frame's own size so the whole frame stays
            ' inside. For a working area 0..1920 wide and a 140-wide frame at Left 1850, Left
            ' becomes 1920 − 140 = 1780.
            If Me.Left > wa.Right - Me.Width Then
                Me.Left = wa.Right - Me.Width
                Vshick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clamping as FZ_MouseUp, for a release on the form itself rather than on the name label.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then
                Me.Left = wa.Left
                Vshick()
            End If
            If Me.Top < wa.Top Then
                Me.Top = wa.Top
                Vshick()
            End If
            If Me.Top > wa.Bottom - Me.Height Then
                Me.Top = wa.Bottom - Me.Height
                Vshick()
            End If
            If Me.Left > wa.Right - Me.Width Then
                Me.Left = wa.Right - Me.Width
                Vshick()
            End If
        End If
    End Sub
#End Region

#Region "Предварительная настройка ФЗ"
    '==========================================
    'Предварительная настройка
    '==========================================
    'ФЗ - HotKeys
    Private Sub ФЗ_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChanalName_lbl.KeyDown, Me.KeyDown
        ' Ctrl+arrow resizes by one pixel and shows the new size in the counter label. These
        ' checks come before the plain-arrow checks, which would otherwise also move the frame on
        ' the same key. In e.Control And e.KeyCode = ..., the comparison binds first and its
        ' Boolean result is And-ed with Control.
        If e.Control And e.KeyCode = Keys.Left Then
            Me.Width = Me.Width - 1

            ZamerzRaz_lbl.Text = Me.Width
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.Right Then
            Me.Width = Me.Width + 1

            ZamerzRaz_lbl.Text = Me.Width
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If


        If e.Control And e.KeyCode = Keys.Up Then
            Me.Height = Me.Height - 1

            ZamerzRaz_lbl.Text = Me.Height
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.Down Then
            Me.Height = Me.Height + 1

            ZamerzRaz_lbl.Text = Me.Height
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If

        ' Plain arrows move the frame by one pixel and show the position as Left_Top.
        If e.KeyCode = Keys.Left Then
            Me.Left = Me.Left - 1
            ElClock_lbl.Text = Me.Left & "_" & Me.Top
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If
        If e.KeyCode = Keys.Right Then
            Me.Left = Me.Left + 1
            ElClock_lbl.Text = Me.Left & "_" & Me.Top
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            Me.Top = Me.Top - 1
            ElClock_lbl.Text = Me.Left & "_" & Me.Top
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            Me.Top = Me.Top + 1
            ElClock_lbl.Text = Me.Left & "_" & Me.Top
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If

        ' Q reapplies height and Top from the ini and recomputes width and Left over ФотоКартКан,
        ' which overwrites any unsaved keyboard nudges.
        If e.KeyCode = Keys.Q Then
            НастрРамкиЗамиранияФЗД()
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If

        'Сохранение настроек Ctrl+S
        If e.KeyCode = Keys.S Then
            СохрНастрФЗД()
            ' The key check above tests only the key code, so S saves with or without Ctrl.
            PLRs.PlaySound3("Pic", "BG")
            Exit Sub
        End If

        ' X only hides the form. It stays loaded and keeps its fields, including the saved sample
        ' and the counter.
        If e.KeyCode = Keys.X Then
            PLRs.PlaySound3("Pic", "BG")
            Me.Hide()
            Exit Sub
        End If

    End Sub

    'Сохранение настроек
    Public Sub СохрНастрФЗД()
        ' Writes the four geometry values as key=value lines, overwriting ФЗД.ini. On failure the
        ' file number is closed and a message box is shown.
        Dim FileFZD As Byte = FreeFile()
        If Not (System.IO.Directory.Exists(Application.StartupPath & "\Настройки")) Then System.IO.Directory.CreateDirectory(Trim(Application.StartupPath) & "\Настройки")
        Try
            FileOpen(FileFZD, Application.StartupPath & "\Настройки\ФЗД.ini", OpenMode.Output)
            PrintLine(FileFZD, "Ширина ФЗД=" & CStr(Me.Width))
            PrintLine(FileFZD, "Высота ФЗД=" & CStr(Me.Height))
            PrintLine(FileFZD, "ФЗД Left=" & CStr(Me.Left))
            PrintLine(FileFZD, "ФЗД Top=" & CStr(Me.Top))
            FileClose(FileFZD)
        Catch ex As Exception
            FileClose(FileFZD)
            MsgBox("Ошибка сохранения настроек рамки захвата." & Chr(13) & "При повторе ошибки обратитесь к разработчику.", MsgBoxStyle.OkOnly, Me.ProductName)
        End Try
    End Sub

    'Чтение настроек
    Public Sub NastrFromINI()
        ' Applies frame geometry from ФЗД.ini, starting from Top 200 and Left 400. A missing file
        ' instead gives 140×100 at 0,0, shows the frame on top and asks for a save with Ctrl+S.
        ' Only the height and Top lines are applied; the other keys, including the width and Left
        ' written by СохрНастрФЗД, are skipped, and НастрРамкиЗамиранияФЗД recomputes width and
        ' Left afterwards.
        Dim FileFZD As Byte = FreeFile()
        Dim BufStrF As String
        Dim Parametr(1) As String

        Dim F As String = Application.StartupPath & "\Настройки\ФЗД.ini"
        Me.Top = 200
        Me.Left = 400
        If Not IO.File.Exists(F) Then
            Me.Left = 0
            Me.Top = 0
            Me.Width = 140
            Me.Height = 100
            Me.Show()
            Me.Visible() = True
            Me.TopMost = True
            Me.BringToFront()
            MsgBox("Файла настройки рамки контроля картинок каналов Behold" & Chr(13) & Chr(10) & F & Chr(13) & Chr(10) & "не существует." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Рамка будет настроена по умолчанию." & vbCrLf & "Настройте рамку контроля картинок каналов Behold" & vbCrLf & "и сохраните настройки (комбинацией клавиш Ctrl + S).", MsgBoxStyle.OkOnly, Me.ProductName & ":  Проверка существования файла настроек рамки контроля картинок каналов Behold")
            Exit Sub
        End If

        FileOpen(FileFZD, F, OpenMode.Input)
        Try
            While Not EOF(FileFZD)
                BufStrF = LineInput(FileFZD)
                ' Splitting on '=' puts the value in Parametr(1), so 'ФЗД Top=215' gives 215.
                ' Int16.Parse throws on a non-numeric value; the Finally block still closes the
                ' file, and the exception reaches the caller.
                Parametr = BufStrF.Split("=")
                If BufStrF.StartsWith("Высота ФЗД=") Then Me.Height = Int16.Parse(Parametr(1)) : Continue While

                If BufStrF.StartsWith("ФЗД Top=") Then Me.Top = Int16.Parse(Parametr(1)) : Continue While
            End While
        Finally
            FileClose(FileFZD)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the geometry from the ini, then sets the width to 96% of ФотоКартКан and centres the
    ''' frame on it horizontally. For a 500-wide control at Left 100, Width becomes 480 and Left
    ''' becomes 100 + 250 − 240 = 110. Top and height stay as read.
    ''' </summary>
    Public Sub НастрРамкиЗамиранияФЗД()
        NastrFromINI()

        Me.Width = ФотоКартКан.Width * 0.96
        Me.Left = CInt(ФотоКартКан.Left + (ФотоКартКан.Width) / 2 - (Me.Width) / 2)
    End Sub


    ''' <summary>
    ''' Every size change, keyboard resizing included, rebuilds the edge lines so they follow the
    ''' new outline.
    ''' </summary>
    Private Sub ФЗ_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Рамка()
    End Sub

    ''' <summary>
    ''' Lays four thin labels along the form edges to draw the frame outline and raises them above
    ''' the other controls. It also stretches the name label to full width and centres the three
    ''' text labels.
    ''' </summary>
    Private Sub Рамка()

        age_LL.Left = 0
        age_LL.Top = 0
        age_LL.Height = Me.Height
        age_LL.Width = 1

        age_RR.Left = Me.Width - age_RR.Width
        age_RR.Top = 0
        age_RR.Height = Me.Height
        age_RR.Width = 1

        age_TT.Left = 0
        age_TT.Top = 0
        age_TT.Width = Me.Width
        age_TT.Height = 1

        age_BB.Left = 0
        age_BB.Top = Me.Height - age_BB.Height
        age_BB.Width = Me.Width
        age_BB.Height = 1

        age_TT.BringToFront()
        age_RR.BringToFront()
        age_BB.BringToFront()
        age_LL.BringToFront()

        ChanalName_lbl.Width = Me.Width

        ' Centring uses integer halves: a 141-wide form and a 40-wide label give 70 − 20 = 50.
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub

    ''' <summary>
    ''' Colours all four edge lines: white when idle, DarkOrange during a warning.
    ''' </summary>
    Private Sub ЦветРамки(ByVal Цвет As Color)
        age_LL.BackColor = Цвет
        age_RR.BackColor = Цвет
        age_TT.BackColor = Цвет
        age_BB.BackColor = Цвет
    End Sub

    ''' <summary>
    ''' Sets the line thickness and moves the right line inward so it still ends at the form edge. A
    ''' thickness of 2 on a 480-wide form puts it at 478.
    ''' </summary>
    Private Sub ТолщинаРамки(ByVal Толщина As Byte)
        age_LL.Width = Толщина
        age_RR.Width = Толщина
        age_TT.Height = Толщина
        age_BB.Height = Толщина
        age_RR.Left = Me.Width - Толщина
    End Sub

    '------------------------------------------------------------------
    Private Sub ZamerzRaz_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZamerzRaz_lbl.TextChanged

        ' Recentred on every text change, using the width the label has at that moment.
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub

    Private Sub ElClock_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElClock_lbl.TextChanged
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
    End Sub

    Private Sub ChanalName_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChanalName_lbl.TextChanged
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2
    End Sub
    ''' <summary>
    ''' Stop button: restores the idle look, brings the start button to the front, clears V_Карт on
    ''' every grid row whose Канал equals this channel, and logs the change with an HH:mm:ss time
    ''' stamp. Расписание_Tmr is not stopped here.
    ''' </summary>
    Public Sub СтопМе_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СтопМе_Л.Click
        Me.StopPictureControl()
        СтартМе_Л.BringToFront()
        For I As Integer = 0 To CType(Настр.СписокКаналов.Rows.Count - 1, Integer)
            If Настр.СписокКаналов("Канал", I).Value = ChanalName_lbl.Text Then
                Настр.СписокКаналов("V_Карт", I).Value = False
            End If
        Next
        PLRs.PlaySound2("Vshick", "BG")
        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контр.карт. ВЫКЛ")
    End Sub

    ''' <summary>
    ''' Start counterpart: StartPictureControl recomputes the threshold and resets the counter, then
    ''' V_Карт is set on the matching rows and the change is logged.
    ''' </summary>
    Public Sub СтартМе_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СтартМе_Л.Click
        Me.StartPictureControl()
        СтопМе_Л.BringToFront()
        For I As Integer = 0 To CType(Настр.СписокКаналов.Rows.Count - 1, Integer)
            If Настр.СписокКаналов("Канал", I).Value = ChanalName_lbl.Text Then
                Настр.СписокКаналов("V_Карт", I).Value = True
            End If
        Next
        PLRs.PlaySound2("Vshick", "BG")
        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контр.карт. ВКЛ")
    End Sub

    ''' <summary>
    ''' Idle look: grey background, white 1-pixel outline and opacity from the percentage in
    ''' ПрозрФЗ_CB, so '70' gives 0.7. Double.Parse throws if that text is not a number. The counter
    ''' and saR are left unchanged.
    ''' </summary>
    Public Sub StopPictureControl()
        BackColor = Color.DarkGray
        ChanalName_lbl.BackColor = Color.Gray
        Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
        ЦветРамки(Color.White)
        ТолщинаРамки(1)
        СтартМе_Л.BringToFront()
    End Sub

    ''' <summary>
    ''' Number of consecutive unchanged tests needed for an alarm. It keeps its previous value when
    ''' the day/night button has neither of the two tested colours.
    ''' </summary>
    Dim RazDoSrabotki As Byte
    ''' <summary>
    ''' Picks the day or night setting by the colour of Фест.ДеньНочь_кн, then applies a per-channel
    ''' override from the СработокДоАварии column. Every row's cell, not only this channel's, has an
    ''' empty value turned into '' and its spaces removed in the grid itself. If several rows carry
    ''' this channel name, the last numeric one wins.
    ''' </summary>
    Public Sub ОпределяемРазДоСработки()
        If Фест.ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then
            RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиДНЁМ_нисп.Text)
        End If
        If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue Then
            RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиНОЧЬЮ_нисп.Text)
        End If

        Dim Kol1 As Integer
        Dim Порог As Byte
        For Kol1 = 0 To CType(Настр.СписокКаналов.Rows.Count - 1, Integer)
            If Настр.СписокКаналов("СработокДоАварии", Kol1).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", Kol1).Value = ""
            Настр.СписокКаналов("СработокДоАварии", Kol1).Value = Replace(Настр.СписокКаналов("СработокДоАварии", Kol1).Value, " ", "")
            ' A numeric per-channel value overrides the global threshold and is raised by 1 at
            ' night. For example, " 3 " becomes 3 by day and 4 at night. Only whole values 0..255
            ' override, and at night the +1 stops at 255.
            If Настр.СписокКаналов("Канал", Kol1).Value = ChanalName_lbl.Text AndAlso Byte.TryParse(CStr(Настр.СписокКаналов("СработокДоАварии", Kol1).Value), Порог) Then
                RazDoSrabotki = Порог
                If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue AndAlso RazDoSrabotki < Byte.MaxValue Then RazDoSrabotki += 1
            End If
        Next Kol1

    End Sub

    ''' <summary>
    ''' Arms testing: computes RazDoSrabotki the same way ОпределяемРазДоСработки does, starts the
    ''' schedule timer, zeroes the counter and applies the idle look with the stop button in front.
    ''' </summary>
    Public Sub StartPictureControl()
        If Фест.ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then
            RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиДНЁМ_нисп.Text)
        End If
        If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue Then
            RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиНОЧЬЮ_нисп.Text)
        End If

        Dim Kol1 As Integer
        Dim Порог As Byte
        For Kol1 = 0 To CType(Настр.СписокКаналов.Rows.Count - 1, Integer)
            If Настр.СписокКаналов("СработокДоАварии", Kol1).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", Kol1).Value = ""
            Настр.СписокКаналов("СработокДоАварии", Kol1).Value = Replace(Настр.СписокКаналов("СработокДоАварии", Kol1).Value, " ", "")
            ' Same override rule as in ОпределяемРазДоСработки: 3 stays 3 by day, becomes 4 at
            ' night, and 255 stays 255.
            If Настр.СписокКаналов("Канал", Kol1).Value = ChanalName_lbl.Text AndAlso Byte.TryParse(CStr(Настр.СписокКаналов("СработокДоАварии", Kol1).Value), Порог) Then
                RazDoSrabotki = Порог
                If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue AndAlso RazDoSrabotki < Byte.MaxValue Then RazDoSrabotki += 1
            End If
        Next Kol1

        Расписание_Tmr.Start()

        ' The timer started just above keeps running if it was already running, and
        ' StopPictureControl does not stop it, so scheduled on-times still reach a stopped frame.
        ElClock_lbl.Visible = False
        ZamerzRaz_lbl.Text = ""
        ' Because of this reset, a freeze counted before a stop starts again from 1; saR is not
        ' cleared.
        StaticFrameRaz = 0
        BackColor = Color.DarkGray
        Text = ChanalName_lbl.Text
        ТолщинаРамки(1)
        ЦветРамки(Color.White)
        ChanalName_lbl.BackColor = Color.Gray
        СтопМе_Л.BringToFront()

    End Sub
    '==========================================
#End Region

#Region "Контрольная картинка"
    '==========================================
    'Контрольная картинка - проверка замирания
    '==========================================

    Private Declare Function GetDesktopWindow Lib "user32" Alias _
       "GetDesktopWindow" () As IntPtr
    ''' <summary>
    ''' GetWindowDC of the desktop window gives a device context covering the whole screen, so
    ''' GetPixel reads on-screen colours in screen coordinates. Each DC obtained this way is
    ''' released with ReleaseDC.
    ''' </summary>
    Private Declare Function GetWindowDC Lib "user32" Alias _
       "GetWindowDC" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Sub ReleaseDC Lib "user32" Alias _
       "ReleaseDC" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr)
    ''' <summary>
    ''' GetPixel returns a COLORREF with red in the low byte, and Color.FromArgb(Integer) reads that
    ''' byte as blue, so .R and .B are exchanged. This has no effect, because each sum is compared
    ''' only with the same sum from the previous call.
    ''' </summary>
    Private Declare Function GetPixel Lib "gdi32" Alias _
        "GetPixel" (ByVal hDC As IntPtr, ByVal X As Integer, _
                    ByVal Y As Integer) As Integer

    'Проверка замирания картинки канала
    Public Sub ТестКартинки()
        Фест.ЭлКлк_Л.ForeColor = Color.DarkOrange
        Фест.ЭлКлкSS_Л.ForeColor = Color.DarkOrange
        Фест.ЭлКлк_Л.Refresh()
        Фест.ЭлКлкSS_Л.Refresh()

        ' One freeze test. The two Фест clock labels turn orange while it runs and go back to
        ' Gainsboro at the end. Thirteen square patches of CoeffTochnosti × CoeffTochnosti screen
        ' pixels are averaged per colour channel, the 39 averages are compared with saR, the
        ' counter and alarms are updated, and the new averages become the next reference.
        Dim ГрайScale(13) As Color, Tochka(13) As Integer,
        CoeffTochnosti As Byte

        Dim hsrcDC, hdestDC As IntPtr

        hsrcDC = GetDesktopWindow()
        hdestDC = GetWindowDC(hsrcDC)


        Dim KoordX, KoordY As Short
        Dim I2, J2 As Byte
        ' Patch k (1..13) uses Tochka(k), ГрайScale(k), the sums TochkaP(3k−2..3k) and the
        ' averages saT(3k−2..3k) for its three channels; index 0 is never used.
        Dim TochkaP(39), saT(39) As Short
        ' Patch side in pixels, taken from СтопКадр_Нсп. Byte.Parse throws above 255, and a value
        ' of 0 leaves the loops empty and makes the divisor 0, so the averaging raises
        ' DivideByZeroException.
        CoeffTochnosti = Byte.Parse(Настр.СтопКадр_Нсп.Text)

        KoordX = Me.Left
        ' Because the loops start at 1, sampled pixels run from KoordX+1 to KoordX+CoeffTochnosti.
        ' Patch 1 is the bottom-left corner square, whose last row is at Top+Height.
        KoordY = Me.Top + Me.Height - CoeffTochnosti
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(1) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(1) = Color.FromArgb(Tochka(1))
                ' The sums are Short, so one channel holds at most 32767; a 10×10 patch of pure
                ' white sums to 25500.
                TochkaP(1) += ГрайScale(1).R
                TochkaP(2) += ГрайScale(1).G
                TochkaP(3) += ГрайScale(1).B
            Next
        Next
        ' Integer average: with CoeffTochnosti 4, a red sum of 1000 gives 1000 \ 16 = 62.
        saT(1) = TochkaP(1) \ (CoeffTochnosti * CoeffTochnosti)
        saT(2) = TochkaP(2) \ (CoeffTochnosti * CoeffTochnosti)
        saT(3) = TochkaP(3) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 3: top-left corner.
        KoordX = Me.Left
        KoordY = Me.Top
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(3) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(3) = Color.FromArgb(Tochka(3))
                TochkaP(7) += ГрайScale(3).R
                TochkaP(8) += ГрайScale(3).G
                TochkaP(9) += ГрайScale(3).B
            Next
        Next
        saT(7) = TochkaP(7) \ (CoeffTochnosti * CoeffTochnosti)
        saT(8) = TochkaP(8) \ (CoeffTochnosti * CoeffTochnosti)
        saT(9) = TochkaP(9) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 13: top-right corner, with its last column at Left+Width.
        KoordX = Me.Left + Me.Width - CoeffTochnosti
        KoordY = Me.Top
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(13) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(13) = Color.FromArgb(Tochka(13))
                TochkaP(37) += ГрайScale(13).R
                TochkaP(38) += ГрайScale(13).G
                TochkaP(39) += ГрайScale(13).B
            Next
        Next
        saT(37) = TochkaP(37) \ (CoeffTochnosti * CoeffTochnosti)
        saT(38) = TochkaP(38) \ (CoeffTochnosti * CoeffTochnosti)
        saT(39) = TochkaP(39) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 11: bottom-right corner.
        KoordX = Me.Left + Me.Width - CoeffTochnosti
        KoordY = Me.Top + Me.Height - CoeffTochnosti
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(11) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(11) = Color.FromArgb(Tochka(11))
                TochkaP(31) += ГрайScale(11).R
                TochkaP(32) += ГрайScale(11).G
                TochkaP(33) += ГрайScale(11).B
            Next
        Next
        saT(31) = TochkaP(31) \ (CoeffTochnosti * CoeffTochnosti)
        saT(32) = TochkaP(32) \ (CoeffTochnosti * CoeffTochnosti)
        saT(33) = TochkaP(33) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 4 is centred near one third of the width and two thirds of the height. With Width
        ' 480, Height 300 and CoeffTochnosti 4, it gives KoordX = Left+158 and KoordY = Top+198.
        KoordX = Me.Left + Me.Width \ 3 - CoeffTochnosti \ 2
        KoordY = Me.Top + Me.Height \ 3 + Me.Height \ 3 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(4) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(4) = Color.FromArgb(Tochka(4))
                TochkaP(10) += ГрайScale(4).R
                TochkaP(11) += ГрайScale(4).G
                TochkaP(12) += ГрайScale(4).B
            Next
        Next
        saT(10) = TochkaP(10) \ (CoeffTochnosti * CoeffTochnosti)
        saT(11) = TochkaP(11) \ (CoeffTochnosti * CoeffTochnosti)
        saT(12) = TochkaP(12) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 5: one third across, one third down.
        KoordX = Me.Left + Me.Width \ 3 - CoeffTochnosti \ 2
        KoordY = Me.Top + Me.Height \ 3 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(5) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(5) = Color.FromArgb(Tochka(5))
                TochkaP(13) += ГрайScale(5).R
                TochkaP(14) += ГрайScale(5).G
                TochkaP(15) += ГрайScale(5).B
            Next
        Next
        saT(13) = TochkaP(13) \ (CoeffTochnosti * CoeffTochnosti)
        saT(14) = TochkaP(14) \ (CoeffTochnosti * CoeffTochnosti)
        saT(15) = TochkaP(15) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 10: two thirds across, one third down. The +1 places it one pixel further right
        ' than the same expression would without it.
        KoordX = Me.Left + Me.Width \ 3 + Me.Width \ 3 - CoeffTochnosti \ 2 + 1
        KoordY = Me.Top + Me.Height \ 3 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(10) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(10) = Color.FromArgb(Tochka(10))
                TochkaP(28) += ГрайScale(10).R
                TochkaP(29) += ГрайScale(10).G
                TochkaP(30) += ГрайScale(10).B
            Next
        Next
        saT(28) = TochkaP(28) \ (CoeffTochnosti * CoeffTochnosti)
        saT(29) = TochkaP(29) \ (CoeffTochnosti * CoeffTochnosti)
        saT(30) = TochkaP(30) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 9: two thirds across, two thirds down, without the +1 used for patch 10.
        KoordX = Me.Left + Me.Width \ 3 + Me.Width \ 3 - CoeffTochnosti \ 2 + 1
        KoordY = Me.Top + Me.Height \ 3 + Me.Height \ 3 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(9) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(9) = Color.FromArgb(Tochka(9))
                TochkaP(25) += ГрайScale(9).R
                TochkaP(26) += ГрайScale(9).G
                TochkaP(27) += ГрайScale(9).B
            Next
        Next
        saT(25) = TochkaP(25) \ (CoeffTochnosti * CoeffTochnosti)
        saT(26) = TochkaP(26) \ (CoeffTochnosti * CoeffTochnosti)
        saT(27) = TochkaP(27) \ (CoeffTochnosti * CoeffTochnosti)

        'Центр
        KoordX = Me.Left + Me.Width \ 2 - CoeffTochnosti \ 2
        ' With Width 480, Height 300 and CoeffTochnosti 4, the centre patch starts at Left+238,
        ' Top+148.
        KoordY = Me.Top + Me.Height \ 2 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(7) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(7) = Color.FromArgb(Tochka(7))
                TochkaP(19) += ГрайScale(7).R
                TochkaP(20) += ГрайScale(7).G
                TochkaP(21) += ГрайScale(7).B
            Next
        Next
        saT(19) = TochkaP(19) \ (CoeffTochnosti * CoeffTochnosti)
        saT(20) = TochkaP(20) \ (CoeffTochnosti * CoeffTochnosti)
        saT(21) = TochkaP(21) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 2: left edge, mid-height.
        KoordX = Me.Left
        KoordY = Me.Top + Me.Height \ 2 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(2) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(2) = Color.FromArgb(Tochka(2))
                TochkaP(4) += ГрайScale(2).R
                TochkaP(5) += ГрайScale(2).G
                TochkaP(6) += ГрайScale(2).B
            Next
        Next
        saT(4) = TochkaP(4) \ (CoeffTochnosti * CoeffTochnosti)
        saT(5) = TochkaP(5) \ (CoeffTochnosti * CoeffTochnosti)
        saT(6) = TochkaP(6) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 8: top edge, mid-width.
        KoordX = Me.Left + Me.Width \ 2 - CoeffTochnosti \ 2
        KoordY = Me.Top
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(8) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(8) = Color.FromArgb(Tochka(8))
                TochkaP(22) += ГрайScale(8).R
                TochkaP(23) += ГрайScale(8).G
                TochkaP(24) += ГрайScale(8).B
            Next
        Next
        saT(22) = TochkaP(22) \ (CoeffTochnosti * CoeffTochnosti)
        saT(23) = TochkaP(23) \ (CoeffTochnosti * CoeffTochnosti)
        saT(24) = TochkaP(24) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 12: right edge, mid-height.
        KoordX = Me.Left + Me.Width - CoeffTochnosti
        KoordY = Me.Top + Me.Height \ 2 - CoeffTochnosti \ 2
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(12) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(12) = Color.FromArgb(Tochka(12))
                TochkaP(34) += ГрайScale(12).R
                TochkaP(35) += ГрайScale(12).G
                TochkaP(36) += ГрайScale(12).B
            Next
        Next
        saT(34) = TochkaP(34) \ (CoeffTochnosti * CoeffTochnosti)
        saT(35) = TochkaP(35) \ (CoeffTochnosti * CoeffTochnosti)
        saT(36) = TochkaP(36) \ (CoeffTochnosti * CoeffTochnosti)

        ' Patch 6: bottom edge, mid-width.
        KoordX = Me.Left + Me.Width \ 2 - CoeffTochnosti \ 2
        KoordY = Me.Top + Me.Height - CoeffTochnosti
        For J2 = 1 To CoeffTochnosti
            For I2 = 1 To CoeffTochnosti
                Tochka(6) = GetPixel(hdestDC, KoordX + I2, KoordY + J2)
                ГрайScale(6) = Color.FromArgb(Tochka(6))
                TochkaP(16) += ГрайScale(6).R
                TochkaP(17) += ГрайScale(6).G
                TochkaP(18) += ГрайScale(6).B
            Next
        Next
        saT(16) = TochkaP(16) \ (CoeffTochnosti * CoeffTochnosti)
        saT(17) = TochkaP(17) \ (CoeffTochnosti * CoeffTochnosti)
        saT(18) = TochkaP(18) \ (CoeffTochnosti * CoeffTochnosti)

        ' Allowed difference per channel average, from Коэф_НСп; Byte.Parse throws if the text is
        ' not a number from 0 to 255.
        Dim Точность As Byte = Byte.Parse(Настр.Коэф_НСп.Text)

        ' The picture counts as unchanged only if all 39 differences are within Точность, and And
        ' evaluates every term. With Точность 3, a red average moving from 120 to 123 still
        ' matches, while 124 breaks the match.
        If (Math.Abs(saT(1) - saR(1)) <= Точность And
            Math.Abs(saT(2) - saR(2)) <= Точность And
            Math.Abs(saT(3) - saR(3)) <= Точность And
            Math.Abs(saT(4) - saR(4)) <= Точность And
            Math.Abs(saT(5) - saR(5)) <= Точность And
            Math.Abs(saT(6) - saR(6)) <= Точность And
            Math.Abs(saT(7) - saR(7)) <= Точность And
            Math.Abs(saT(8) - saR(8)) <= Точность And
            Math.Abs(saT(9) - saR(9)) <= Точность And
            Math.Abs(saT(10) - saR(10)) <= Точность And
            Math.Abs(saT(11) - saR(11)) <= Точность And
            Math.Abs(saT(12) - saR(12)) <= Точность And
            Math.Abs(saT(13) - saR(13)) <= Точность And
            Math.Abs(saT(14) - saR(14)) <= Точность And
            Math.Abs(saT(15) - saR(15)) <= Точность And
            Math.Abs(saT(16) - saR(16)) <= Точность And
            Math.Abs(saT(17) - saR(17)) <= Точность And
            Math.Abs(saT(18) - saR(18)) <= Точность And
            Math.Abs(saT(19) - saR(19)) <= Точность And
            Math.Abs(saT(20) - saR(20)) <= Точность And
            Math.Abs(saT(21) - saR(21)) <= Точность And
            Math.Abs(saT(22) - saR(22)) <= Точность And
            Math.Abs(saT(23) - saR(23)) <= Точность And
            Math.Abs(saT(24) - saR(24)) <= Точность And
            Math.Abs(saT(25) - saR(25)) <= Точность And
            Math.Abs(saT(26) - saR(26)) <= Точность And
            Math.Abs(saT(27) - saR(27)) <= Точность And
            Math.Abs(saT(28) - saR(28)) <= Точность And
            Math.Abs(saT(29) - saR(29)) <= Точность And
            Math.Abs(saT(30) - saR(30)) <= Точность And
            Math.Abs(saT(31) - saR(31)) <= Точность And
            Math.Abs(saT(32) - saR(32)) <= Точность And
            Math.Abs(saT(33) - saR(33)) <= Точность And
            Math.Abs(saT(34) - saR(34)) <= Точность And
            Math.Abs(saT(35) - saR(35)) <= Точность And
            Math.Abs(saT(36) - saR(36)) <= Точность And
            Math.Abs(saT(37) - saR(37)) <= Точность And
            Math.Abs(saT(38) - saR(38)) <= Точность And
            Math.Abs(saT(39) - saR(39)) <= Точность) Then
            'Достоверный триггер замирания
            StaticFrameRaz += 1

            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")

            'Предупреждение - замирания увеличивается
            If StaticFrameRaz < RazDoSrabotki Then

                ' The warning beep needs the option to be checked, daytime (night is the
                ' DodgerBlue button colour) and ЗвукОтключён returning False for the channel.
                ' Because of AndAlso, ЗвукОтключён is not called when the earlier terms are
                ' already false.
                If Настр.ПикатьПриПредвПоЗамиранию_V.Checked _
                   And Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue _
                   AndAlso ЗвукОтключён(ChanalName_lbl.Text) = False _
                   Then
                    PLRs.PlaySound2("Pic", "BG")
                End If

                ТолщинаРамки(2)

                ЦветРамки(Color.DarkOrange)
                ChanalName_lbl.BackColor = Color.DarkOrange
                ' With RazDoSrabotki 3, the first and second unchanged tests land in this branch
                ' and show 1 and 2; the third reaches the alarm branch below.
                ZamerzRaz_lbl.Text = CStr(StaticFrameRaz)
                Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
                If Настр.ShowФЗприСработках_V.Checked Then
                    If Настр.ПЭсерфинг_V.Checked Then
                        Me.TopMost = True
                        Me.BringToFront()
                    End If
                    If Отчёт.Visible = True Then
                        Отчёт.Focus()
                    End If
                End If

                Настр.СписокКаналов("Карт", Настр.СписокКаналов.CurrentRow.Index).Value = StaticFrameRaz.ToString

                Настр.СписокКаналов("Карт", Настр.СписокКаналов.CurrentRow.Index).Style.ForeColor = Color.FromArgb(64, 64, 64)


                ' ТемаОтчёта is filled before ScreenShot runs, because the screenshot file name is
                ' built from it and from ВремяОтчёта.
                If Настр.FotoOt4et_V.Checked Then
                    Настр.ScreenShot_кн.Image = My.Resources.Shooting
                    ТемаОтчёта = "пр    " & ChanalName_lbl.Text & "    Замёрз " & StaticFrameRaz.ToString & " раз"
                    ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)

                    ' With Прикр_Предв_карт_V checked, the picture is also queued in
                    ' Фест.СкриныДляEmail.
                    If Настр.Прикр_Предв_карт_V.Checked Then ScreenShot(True) Else ScreenShot(False)

                    Настр.KolvoSnyatuh_Lbl.Text = (Short.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                    Настр.ScreenShot_кн.Image = My.Resources.Film22_16

                Else
                    ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Замёрз " & StaticFrameRaz.ToString & " раз")
                End If

                ПометитьSCREEN(ChanalName_lbl.Text, Color.SandyBrown, Color.Black)

            End If


            ' The alarm branch runs on every further unchanged test, not only the first. With
            ' threshold 3, the third test reports 'КОНКРЕТНО 1 раз' (3 − 3 + 1) and the fourth
            ' reports 2, each time with log lines, screenshots and sounds.
            If StaticFrameRaz >= RazDoSrabotki Then
                ZamerzRaz_lbl.Text = CStr(StaticFrameRaz)
                Фест.НазвКанала_Л.ForeColor = Color.Red

                If Настр.ShowФЗприСработках_V.Checked Then
                    If Настр.ПЭсерфинг_V.Checked Then
                        Me.TopMost = True
                        Me.BringToFront()
                    End If
                    If Отчёт.Visible = True Then
                        Отчёт.Focus()
                    End If
                End If

                Настр.СписокКаналов("Карт", Настр.СписокКаналов.CurrentRow.Index).Value = StaticFrameRaz.ToString
                Настр.СписокКаналов("Карт", Настр.СписокКаналов.CurrentRow.Index).Style.ForeColor = Color.OrangeRed

                If Настр.FotoOt4et_V.Checked Then
                    Настр.ScreenShot_кн.Image = My.Resources.Shooting
                    ' KadrovOt4eta_CB shots are taken one after another. ТемаОтчёта starts with
                    ' the shot number, so shots taken within the same second still get different
                    ' file names.
                    For Счёт As Integer = 1 To Short.Parse(Настр.KadrovOt4eta_CB.Text)
                        ТемаОтчёта = Счёт.ToString & "    " & ChanalName_lbl.Text & "    Замёрз КОНКРЕТНО " & (StaticFrameRaz - RazDoSrabotki + 1).ToString & " раз"
                        ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)

                        If Настр.Прикр_Конкр_карт_V.Checked Then ScreenShot(True) Else ScreenShot(False)

                        Настр.KolvoSnyatuh_Lbl.Text = (Short.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                    Next Счёт
                    Настр.ScreenShot_кн.Image = My.Resources.Film22_16

                Else
                    ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Замёрз КОНКРЕТНО " & (StaticFrameRaz - RazDoSrabotki + 1).ToString & " раз")
                End If


                ' Sounds play only when ЗвукОтключён returns False for the channel. A <name>.wav
                ' in the CHANNELs folder announces the channel if present, otherwise the Sonar
                ' sound plays, followed by the freeze sound.
                If ЗвукОтключён(ChanalName_lbl.Text) = False Then
                    If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChanalName_lbl.Text & ".wav") Then
                        PLRs.PlaySoundCH(ChanalName_lbl.Text, "CHANNELs")
                    Else
                        PLRs.PlaySoundF("Sonar", "SOUNDs")
                    End If
                    PLRs.PlaySound("Замёрз", "SOUNDs")
                End If


                ' The board is closed and refilled each time, so it shows only the latest event.
                ' Its width is taken from the label after the new text is set.
                Tablo_Static.Close()
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChanalName_lbl.Text & "  Замёрз"
                Tablo_Static.Tablo_lbl.BackColor = Color.OrangeRed
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                ' With НЕпоказывать_T4k checked, the board is prepared but not shown.
                If Настр.НЕпоказывать_T4k.Checked = False Then
                    Tablo_Static.Show()
                    If Настр.ПЭсерфинг_V.Checked Then
                        Tablo_Static.TopMost = True
                        Tablo_Static.BringToFront()
                    End If
                    If Отчёт.Visible = True Then
                        Отчёт.Focus()
                    End If
                End If
                Tablo_Static.Text = ChanalName_lbl.Text & " Замёрз"

                ПометитьSCREEN(ChanalName_lbl.Text, Color.OrangeRed, Color.Black)

                ' The channel name is added to Фест.СМСзам, followed by '/', only when the count
                ' equals the threshold or equals 7. With threshold 3, a long freeze adds the name
                ' at counts 3 and 7.
                If (Настр.СМСконкретно_V.Checked Or Настр.EMконкретно_V.Checked) And (StaticFrameRaz = RazDoSrabotki Or StaticFrameRaz = 7) Then
                    Фест.СМСзам = Фест.СМСзам & ChanalName_lbl.Text & "/" : Фест.СМСзамN += 1
                End If

            End If

        Else
            'Лог об оттаивании картинки канала
            If ChanalName_lbl.BackColor <> Color.DodgerBlue Then
                ' On a changed picture, unless the name label is DodgerBlue, the idle look is
                ' restored and the frame is hidden.
                BackColor = Color.DarkGray
                Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
                ТолщинаРамки(1)
                ЦветРамки(Color.White)
                ChanalName_lbl.BackColor = Color.Gray
                ZamerzRaz_lbl.Text = ""

                Visible = False
                Me.Hide()
            End If

            ' Counts from 2 up to threshold − 1 set the SCREEN label back to dark grey on
            ' Gainsboro.
            If StaticFrameRaz > 1 And StaticFrameRaz < RazDoSrabotki Then
                ПометитьSCREEN(ChanalName_lbl.Text, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)
            End If

            ' Thaw after an alarm: logged with 'О', followed by an optional screenshot, a green
            ' board, sounds and a label reset. These sounds do not check ЗвукОтключён.
            If StaticFrameRaz >= RazDoSrabotki Then
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ЗаписВотчётт(ВремяОтчёта & "    О    " & ChanalName_lbl.Text & "    ОТТАЯЛ")
                ' ТемаОтчёта is set only when a screenshot is taken, right before ScreenShot uses
                ' it.
                If Настр.FotoOt4et_V.Checked Then

                    ТемаОтчёта = "О    " & ChanalName_lbl.Text & "    ОТТАЯЛ"
                    If Настр.Прикр_Восст_карт_V.Checked Then ScreenShot(True) Else ScreenShot(False)

                End If
                Tablo_Static.Close()
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChanalName_lbl.Text & "  ОТТАЯЛ"
                Tablo_Static.Tablo_lbl.BackColor = Color.SeaGreen
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                If Настр.НЕпоказывать_T4k.Checked = False Then
                    Tablo_Static.Show()

                    If Настр.ПЭсерфинг_V.Checked Then
                        Tablo_Static.TopMost = True
                        Tablo_Static.BringToFront()
                    End If
                    If Отчёт.Visible = True Then
                        Отчёт.Focus()
                    End If
                End If
                If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChanalName_lbl.Text & ".wav") Then
                    PLRs.PlaySoundCH(ChanalName_lbl.Text, "CHANNELs")
                Else
                    PLRs.PlaySoundF("Sonar", "SOUNDs")
                End If
                PLRs.PlaySound("Оттаял", "SOUNDs")
                ПометитьSCREEN(ChanalName_lbl.Text, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)

                If (Настр.СМСоттаял_V.Checked Or Настр.EMоттаял_V.Checked) _
                    And StaticFrameRaz >= RazDoSrabotki _
                    Then Фест.СМСотт = Фест.СМСотт & ChanalName_lbl.Text & "/" : Фест.СМСоттN += 1
            End If

            Настр.СписокКаналов("Карт", Настр.СписокКаналов.CurrentRow.Index).Value = "0"
            ' The counter is reset after any changed test, whether or not an alarm had been
            ' reached.
            StaticFrameRaz = 0
        End If

        '======================================
        ' Копируем новую картинку в 
        '          старую
        '======================================
        saR(1) = saT(1)
        ' The current averages become the reference for the next call, so the test detects a
        ' picture that stays the same between consecutive calls rather than one that matches a
        ' fixed image. A slow drift of up to Точность per call keeps matching.
        saR(2) = saT(2)
        saR(3) = saT(3)
        saR(4) = saT(4)
        saR(5) = saT(5)
        saR(6) = saT(6)
        saR(7) = saT(7)
        saR(8) = saT(8)
        saR(9) = saT(9)
        saR(10) = saT(10)
        saR(11) = saT(11)
        saR(12) = saT(12)
        saR(13) = saT(13)
        saR(14) = saT(14)
        saR(15) = saT(15)
        saR(16) = saT(16)
        saR(17) = saT(17)
        saR(18) = saT(18)
        saR(19) = saT(19)
        saR(20) = saT(20)
        saR(21) = saT(21)
        saR(22) = saT(22)
        saR(23) = saT(23)
        saR(24) = saT(24)
        saR(25) = saT(25)
        saR(26) = saT(26)
        saR(27) = saT(27)
        saR(28) = saT(28)
        saR(29) = saT(29)
        saR(30) = saT(30)
        saR(31) = saT(31)
        saR(32) = saT(32)
        saR(33) = saT(33)
        saR(34) = saT(34)
        saR(35) = saT(35)
        saR(36) = saT(36)
        saR(37) = saT(37)
        saR(38) = saT(38)
        saR(39) = saT(39)

        ГрайScale(1) = Nothing
        ГрайScale(2) = Nothing
        ГрайScale(3) = Nothing
        ГрайScale(4) = Nothing
        ГрайScale(5) = Nothing
        ГрайScale(6) = Nothing
        ГрайScale(7) = Nothing
        ГрайScale(8) = Nothing
        ГрайScale(9) = Nothing
        ГрайScale(10) = Nothing
        ГрайScale(11) = Nothing
        ГрайScale(12) = Nothing
        ГрайScale(13) = Nothing

        saT(1) = 0
        saT(2) = 0
        saT(3) = 0
        saT(4) = 0
        saT(5) = 0
        saT(6) = 0
        saT(7) = 0
        saT(8) = 0
        saT(9) = 0
        saT(10) = 0
        saT(11) = 0
        saT(12) = 0
        saT(13) = 0
        saT(14) = 0
        saT(15) = 0
        saT(16) = 0
        saT(17) = 0
        saT(18) = 0
        saT(19) = 0
        saT(20) = 0
        saT(21) = 0
        saT(22) = 0
        saT(23) = 0
        saT(24) = 0
        saT(25) = 0
        saT(26) = 0
        saT(27) = 0
        saT(28) = 0
        saT(29) = 0
        saT(30) = 0
        saT(31) = 0
        saT(32) = 0
        saT(33) = 0
        saT(34) = 0
        saT(35) = 0
        saT(36) = 0
        saT(37) = 0
        saT(38) = 0
        saT(39) = 0

        ' Releases the screen DC obtained at the start with GetWindowDC.
        ReleaseDC(hsrcDC, hdestDC)

        Фест.ЭлКлк_Л.ForeColor = Color.Gainsboro
        Фест.ЭлКлкSS_Л.ForeColor = Color.Gainsboro
        Фест.ЭлКлк_Л.Refresh()
        Фест.ЭлКлкSS_Л.Refresh()
    End Sub
#End Region

#Region "Пометить SCREEN"
    ''' <summary>
    ''' Colours the first Label in SCREENs whose text equals the channel name; if none matches,
    ''' nothing changes. The type check compares the full type name as a string, so controls of
    ''' derived types do not match.
    ''' </summary>
    Public Sub ПометитьSCREEN(ByVal CHname As String, ByVal BackColorr As Color, ByVal ForeColorr As Color)
        Dim BlX As Short
        For Each NewControl As Object In SCREENs.Controls
            If NewControl.GetType.ToString = "System.Windows.Forms.PictureBox" And NewControl.Name = CHname Then
                BlX = NewControl.Left
                Exit For
            End If
        Next

        For Each NewControl As Object In SCREENs.Controls
            If NewControl.GetType.ToString = "System.Windows.Forms.Label" And NewControl.text = CHname Then
                NewControl.BackColor = BackColorr
                NewControl.ForeColor = ForeColorr
                Exit For
            End If
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Toggles this channel's alarm sound depending on whether the button text contains 'On'. The
    ''' text is reset to '    On' or '    Off', so the next click flips it back, and each toggle is
    ''' logged.
    ''' </summary>
    Private Sub AlarmOnOff_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmOnOff_Л.Click
        If AlarmOnOff_Л.Text.Contains("On") Then
            AlarmOnOff_Л.Text = "    Off"
            AlarmOnOff_Л.Image() = My.Resources.AlarmOff
            ' AlarmOffList is a string of names, each preceded by •. A name is added only if it is
            ' not already listed.
            If ЗвукОтключён(ChanalName_lbl.Text) = False Then Инспектис.AlarmOffList = Инспектис.AlarmOffList & "•" & ChanalName_lbl.Text
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВЫКЛючено")
        Else
            AlarmOnOff_Л.Text = "    On"
            AlarmOnOff_Л.Image() = My.Resources.AlarmOn
            ВключитьЗвук(ChanalName_lbl.Text)
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВКЛючено")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    Private Sub HideFZ_lbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideFZ_lbl.Click
        Me.Hide()
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' Toggles V_Fn for each grid row named like this channel, depending on whether the button text
    ''' contains 'Off'; each toggle is logged.
    ''' </summary>
    Private Sub FnOnOff_lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FnOnOff_lbl.Click
        Dim Строка As Short = 0
        If FnOnOff_lbl.Text.Contains("Off") Then
            FnOnOff_lbl.Text = "    On"
            For Строка = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", Строка).Value = ChanalName_lbl.Text Then
                    Настр.СписокКаналов("V_Fn", Строка).Value = True
                End If
            Next
            FnOnOff_lbl.Image() = My.Resources.Fn_On
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контроль Fn данного канала ВКЛючен")
        Else
            FnOnOff_lbl.Text = "    Off"
            FnOnOff_lbl.Image() = My.Resources.Fn_Off
            For Строка = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", Строка).Value = ChanalName_lbl.Text Then
                    Настр.СписокКаналов("V_Fn", Строка).Value = False
                End If
            Next
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контроль Fn данного канала ВЫКЛючен")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' Short wrappers over PLRs.PlaySound3 for the interface sounds.
    ''' </summary>
    Private Sub Pic()
        PLRs.PlaySound3("Pic", "BG")
    End Sub
    Private Sub Pock()
        PLRs.PlaySound3("Pock", "BG")
    End Sub
    Private Sub Vshick()
        PLRs.PlaySound3("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' Shows the position as Left_Top, for example '400_200', on every move, whether by drag,
    ''' clamping or keyboard.
    ''' </summary>
    Private Sub ФЗ_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ElClock_lbl.Text = Me.Left.ToString & "_" & Me.Top.ToString
    End Sub

    ''' <summary>
    ''' Captures the screen area within the form's bounds, meaning the frame and whatever it
    ''' overlays, into a PNG in today's dd.MM.yyyy report folder. The name is ВремяОтчёта with ':'
    ''' turned into '-', then four spaces and ТемаОтчёта, for example '14-05-09    пр    NAME
    ''' Замёрз 2 раз.png'.
    ''' </summary>
    Public Sub ScreenShot(ByVal Прикреплять As Boolean)


        ' Same dd.MM.yyyy day folder as ФЗД_Load.
        Dim ПутьДляТекущейДаты As String = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        If Not (System.IO.Directory.Exists(ПутьДляТекущейДаты)) Then System.IO.Directory.CreateDirectory(ПутьДляТекущейДаты)

        Dim frmRect As Rectangle = Me.Bounds
        Dim ScreenImage As Bitmap = Nothing
        Dim grImage As Graphics = Nothing

        Try
            ScreenImage = New Bitmap(frmRect.Width, frmRect.Height, Imaging.PixelFormat.Format32bppArgb)
            grImage = Graphics.FromImage(ScreenImage)

            grImage.CopyFromScreen(frmRect.X, frmRect.Y, 0, 0, frmRect.Size, CopyPixelOperation.SourceCopy)

            ' Every backslash in the whole path, including any inside ТемаОтчёта, becomes the
            ' platform separator: nothing changes on Windows, and it becomes '/' under Mono. The
            ' path queued for e-mail keeps its backslashes.
            ScreenImage.Save(Replace(ПутьДляТекущейДаты & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png", "\", IO.Path.DirectorySeparatorChar))

            If Прикреплять Then Фест.СкриныДляEmail.Add(ПутьДляТекущейДаты & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png")
        Catch
            ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
            ' A failed capture or save is logged and ends the call, so the counter and
            ' shutter-sound steps below are skipped; the Finally block still disposes the bitmap
            ' and the graphics.
            Exit Sub
        Finally
            If grImage IsNot Nothing Then grImage.Dispose()
            If ScreenImage IsNot Nothing Then ScreenImage.Dispose()
        End Try

        Настр.KolvoSnyatuh_Lbl.Text = Настр.NumberPP - 10
        Настр.ScreenShot_кн.Image = My.Resources.Film22_16

        'Проигрывание звука фотозатвора в главном окне Инспектис
        If Настр.FotoZatvorSnd_V.Checked And (Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue) Then
            ' The shutter sound plays only by day, that is, when the button is not DodgerBlue.
            PLRs.PlaySound2("Zatvor", "BG")
        End If
    End Sub

    ''' <summary>
    ''' Schedule check on each timer tick. For grid rows with both Вкл and Откл filled and Канал
    ''' equal to this form's Text, the current time as HH:mm is compared by exact string match.
    ''' Times therefore need leading zeros, such as '07:30', and every tick inside the matching
    ''' minute repeats the action.
    ''' </summary>
    Private Sub Расписание_Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Расписание_Tmr.Tick
        Dim НазвКанала, ВремяВключения, ВремяОтключения, Сейчас As String
        ВремяВключения = "" : ВремяОтключения = "" : Сейчас = ""

        Сейчас = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00")

        Dim Kol4o As Int16 = 0

        'Включаем / отключаем контроль картинок по расписанию
        For Kol4o = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Вкл", Kol4o).Value <> "" And Настр.СписокКаналов("Откл", Kol4o).Value <> "" Then
                НазвКанала = Настр.СписокКаналов("Канал", Kol4o).Value
                ВремяВключения = Настр.СписокКаналов("Вкл", Kol4o).Value
                ВремяОтключения = Настр.СписокКаналов("Откл", Kol4o).Value

                If Text = НазвКанала Then

                    ' Off is checked before On, so if both cells hold the same time, the frame is
                    ' stopped and then started again in the same tick.
                    If Сейчас = ВремяОтключения Then
                        ' The frame is hidden and greyed, and the timer keeps running so a later
                        ' on-time can restart control.
                        StopPictureControl()
                        Me.Hide()
                        BackColor = Color.Gray
                        ChanalName_lbl.BackColor = BackColor
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & НазвКанала & "    Контр.карт. ВЫКЛючен по расписанию")
                    End If

                    If Сейчас = ВремяВключения Then
                        ' StartPictureControl resets the counter and threshold and restores the
                        ' idle look; it does not call Show.
                        StartPictureControl()
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & НазвКанала & "    Контр.карт. ВКЛючен по расписанию")
                    End If
                End If
            End If
        Next

    End Sub
#End Region


#Region "Отчёт о замираниях ФЗ"
    'Отчёт о замираниях ФЗ
    Dim ВремяОтчёта, ТемаОтчёта As String
    ''' <summary>
    ''' ВремяОтчёта and ТемаОтчёта above carry the time stamp and subject from ТестКартинки and
    ''' Расписание_Tmr_Tick to ScreenShot. ReportMsg holds report lines that have not yet been
    ''' written.
    ''' </summary>
    Dim ReportMsg As String
    '==========================================


    Private Sub ЗаписВотчётт(ByVal Soobsh As String)
        ' Appends to Отчёты\dd.MM.yyyy.txt; formatting the year with '00' still gives all its
        ' digits. Lines gather in ReportMsg, which is cleared only after a successful write. If
        ' the append fails, the text stays and is written together with the next message, joined
        ' by a newline.
        Dim ПутьКОтчёту As String
        Dim ПутьОтчёта As String = Application.StartupPath & "\Отчёты\"

        If Not (System.IO.Directory.Exists(ПутьОтчёта)) Then MkDir(ПутьОтчёта)

        If ReportMsg = "" Then ReportMsg = Soobsh Else ReportMsg = ReportMsg & ControlChars.NewLine & Soobsh
        ПутьКОтчёту = ПутьОтчёта & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "00") & ".txt"
        Try
            ' File number 41 is fixed. Closing it first frees the number if an earlier call left
            ' it open, and the close after the Try covers a failed write.
            FileClose(41)
            FileOpen(41, ПутьКОтчёту, OpenMode.Append)
            PrintLine(41, ReportMsg)
            FileClose(41) : ReportMsg = ""
        Catch

        End Try
        FileClose(41)

    End Sub

#End Region

End Class
