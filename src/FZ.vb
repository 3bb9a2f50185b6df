' Watches the picture of one channel on screen for a frozen frame and raises alarms, inside a
' borderless window that can be dragged anywhere. ТестКартинки reads 13 square pixel patches under
' the ФЗД window through the desktop device context. It averages each patch per colour channel and
' compares all 39 averages with the previous scan kept in saR. Consecutive unchanged scans are
' counted in StaticFrameRaz against the limit RazDoSrabotki, which StartPictureControl or
' ОпределяемРазДоСработки work out. Reaching the limit, and a later change in the picture, lead to
' report lines through ЗаписВотчётт, optional captures through ScreenShot, sounds, the
' Tablo_Static banner and label colours on SCREENs; ScreenShot names its files from the shared
' ВремяОтчёта and ТемаОтчёта, so these must be set first. Per-channel settings sit in rows of
' Настр.СписокКаналов matched by channel name, and Расписание_Tmr switches control on and off by
' the times in those rows.
Imports System.IO

Public Class ФЗ
    Dim device As NAudio.CoreAudioApi.MMDevice
    Dim ComandN As New Integer
    Dim nChnl As Integer = 0
    ''' <summary>
    ''' ТестКартинки declares locals named PixelColor and R, so it fills those and not these fields.
    ''' </summary>
    Dim PixelColor(13) As Color
    Dim R(39) As Short
    ''' <summary>
    ''' Averages of the previous scan in slots 1..39, with slot 0 not used; ТестКартинки compares
    ''' against them and then overwrites them with the new scan.
    ''' </summary>
    Dim saR(39) As Short
    ''' <summary>
    ''' Count of consecutive static scans; StartPictureControl resets it to 0, and so does a scan in
    ''' which the picture changes.
    ''' </summary>
    Public StaticFrameRaz As Short
    ''' <summary>
    ''' The hit-test window message and the caption code that WndProc returns for it.
    ''' </summary>
    Private Const WM_NCHITTEST As Integer = &H84S
    Private Const HTCAPTION As Integer = 2
    ''' <summary>
    ''' Win32 calls that let ТестКартинки read single pixels straight from the screen.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr
    Private Declare Function GetWindowDC Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Sub ReleaseDC Lib "user32" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr)
    Private Declare Function GetPixel Lib "gdi32" (ByVal hDC As IntPtr, ByVal X As Integer, ByVal Y As Integer) As Integer
    ''''''''''+++++++++++ДВИЖ ФОРМА - МЕНЮ ПРИЛОЖЕНИЯ ++++++++++++
    Public BarX, BarY
    ''' <summary>
    ''' Number of consecutive static scans that turns a suspected freeze into a confirmed one.
    ''' </summary>
    Private RazDoSrabotki As Byte
    ''' <summary>
    ''' Time stamp and subject of the current report event; ScreenShot builds its file name from
    ''' both.
    ''' </summary>
    Dim ВремяОтчёта As String
    Dim ТемаОтчёта As String
    ''' <summary>
    ''' Report lines that are not yet written to the file.
    ''' </summary>
    Dim ReportMsg As String
    '===========================================================
    Private Sub ФЗ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates today's dd.MM.yyyy folder under Отчёты at startup; ScreenShot rebuilds the same
        ' path and creates it again if the day has changed since.
        Dim ДеньОтчёта As String = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        If Not IO.Directory.Exists(ДеньОтчёта) Then IO.Directory.CreateDirectory(ДеньОтчёта)
        ' Starts at the minimum size; NastrFromINI can later apply a saved size and position.
        Me.Width = MinimumSize.Width
        Me.Height = MinimumSize.Height
        Me.Hide()
        ZamerzRaz_lbl.Text = ""
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
        ' The window title carries the channel name, and Расписание_Tmr_Tick finds this window's
        ' schedule rows by comparing Me.Text, not the label.
        Me.Text = ChanalName_lbl.Text
    End Sub

    ''' <summary>
    ''' Answering every hit test with HTCAPTION makes Windows treat the whole form surface as its
    ''' title bar, so dragging it moves the window. Child controls such as ChanalName_lbl get their
    ''' own hit tests, so dragging on them needs the MouseDown and MouseMove handlers below.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCHITTEST Then
            m.Result = CType(HTCAPTION, IntPtr)
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Stores the press point in the coordinates of whichever control was pressed. Me_MouseMove
    ''' subtracts it from later points of the same control, so the offset stays valid even though
    ''' that control moves with the form.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, ChanalName_lbl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, ChanalName_lbl.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Example: pressed at (10, 5) and now at (30, 8), so Top grows by 3 and Left by 20,
            ' and the grabbed point stays under the cursor.
            Me.Top = Me.Top + e.Y - BarY
            Me.Left = Me.Left + e.X - BarX
        End If
    End Sub

    Private Sub FZ_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChanalName_lbl.MouseUp
        ' Clamps the form to its screen's working area when ЗащитаОтВыходаЗаЭкран_V is on.
        ' In a single-line If, the colon-joined Vshick() belongs to Then, so the sound plays only
        ' when the form was moved back.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            ' The bottom and right tests run after the top and left ones, so a form taller or
            ' wider than the working area ends with its bottom or right edge on the area's edge.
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

    ''' <summary>
    ''' Same clamp as FZ_MouseUp, for a release on the form's own surface. Example: with the working
    ''' area's right edge at 1920, a form 200 wide released at Left 1800 is moved to Left 1720.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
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

    Private Sub ФЗ_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, ChanalName_lbl.KeyDown
    End Sub

    ''' <summary>
    ''' Reads the window size and position from Настройки\РЗ.ini, one "key=value" per line. Any key
    ''' that is not found leaves Top 200, Left 400 and the current size in place.
    ''' </summary>
    Public Sub NastrFromINI()
        Dim H_File As Byte = FreeFile()
        Dim NastroikaFZ As String = Application.StartupPath & "\Настройки\РЗ" & ".ini"
        Dim line, setupp(1) As String
        Me.Top = 200
        Me.Left = 400
        If Not File.Exists(NastroikaFZ) Then
            FileClose(H_File)
            ' A missing file is created empty by opening it for Append, so the next run takes the
            ' Else branch and finds no keys.
            FileOpen(H_File, NastroikaFZ, OpenMode.Append)
            FileClose(H_File)
        Else
            FileOpen(H_File, NastroikaFZ, OpenMode.Input)
            Try
            Do While Not EOF(H_File)
                line = LineInput(H_File)
                ' Example: "ФЗ Left=640" splits into "ФЗ Left" and "640". A line that starts with
                ' one of the known keys always holds "=", so setupp(1) exists.
                setupp = line.Split(New [Char]() {"="c})
                If line.StartsWith("Ширина ФЗ=") Then
                    ' Short.Parse throws on a non-number or on a value outside -32768..32767. The
                    ' Finally still closes the file, the exception leaves the method, and values
                    ' read before that line stay applied.
                    Me.Width = Short.Parse(setupp(1))
                ElseIf line.StartsWith("Высота ФЗ=") Then
                    Me.Height = Short.Parse(setupp(1))
                ElseIf line.StartsWith("ФЗ Left=") Then
                    Me.Left = Short.Parse(setupp(1))
                ElseIf line.StartsWith("ФЗ Top=") Then
                    Me.Top = Short.Parse(setupp(1))
                End If
            Loop
            Finally
            FileClose(H_File)
            End Try
        End If
    End Sub

    Private Sub ФЗ_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' Lays the one-pixel strips age_LL, age_RR, age_TT and age_BB along the left, right, top and
    ''' bottom edges and brings them in front, so no other control covers the frame; then it
    ''' recentres the labels.
    ''' </summary>
    Private Sub Рамка()
        age_LL.Left = 0 : age_LL.Top = 0 : age_LL.Height = Me.Height : age_LL.Width = 1
        age_RR.Left = Me.Width - age_RR.Width : age_RR.Top = 0 : age_RR.Height = Me.Height : age_RR.Width = 1
        age_TT.Left = 0 : age_TT.Top = 0 : age_TT.Width = Me.Width : age_TT.Height = 1
        age_BB.Left = 0 : age_BB.Top = Me.Height - age_BB.Height : age_BB.Width = Me.Width : age_BB.Height = 1
        age_TT.BringToFront() : age_RR.BringToFront() : age_BB.BringToFront() : age_LL.BringToFront()
        ' ChanalName_lbl takes the full form width, so the centring two lines below gives it Left
        ' 0.
        ChanalName_lbl.Width = Me.Width
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub

    Private Sub ЦветРамки(ByVal Цвет As Color)
        age_LL.BackColor = Цвет
        age_RR.BackColor = Цвет
        age_TT.BackColor = Цвет
        age_BB.BackColor = Цвет
    End Sub
    ''' <summary>
    ''' Sets the frame thickness. age_RR.Left is recomputed so the right strip stays flush with the
    ''' edge: a form 200 wide with thickness 3 gives Left 197.
    ''' </summary>
    Private Sub ТолщинаРамки(ByVal Толщина As Byte)
        age_LL.Width = Толщина
        age_RR.Width = Толщина
        age_TT.Height = Толщина
        age_BB.Height = Толщина
        age_RR.Left = Me.Width - Толщина
    End Sub

    ''' <summary>
    ''' A change of text can change the label width, so centring is redone here. A form 200 wide
    ''' with a label 60 wide gives Left 100 - 30 = 70.
    ''' </summary>
    Private Sub ZamerzRaz_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZamerzRaz_lbl.TextChanged
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub

    ''' <summary>
    ''' Recentres the clock label, which ФЗ_LocationChanged rewrites on every move.
    ''' </summary>
    Private Sub ElClock_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElClock_lbl.TextChanged
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
    End Sub

    Private Sub ChanalName_lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChanalName_lbl.TextChanged
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2
    End Sub

    ''' <summary>
    ''' Stop button: StopPictureControl sets the stopped look, then V_Карт is cleared in every grid
    ''' row whose Канал equals this channel, and the change is logged with an HH:mm:ss stamp.
    ''' </summary>
    Public Sub СтопМе_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles СтопМе_Л.Click
        StopPictureControl()
        СтартМе_Л.BringToFront()
        For I = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Канал", I).Value = Me.ChanalName_lbl.Text Then Настр.СписокКаналов("V_Карт", I).Value = False
        Next
        PLRs.PlaySound2("Vshick", "BG")
        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Контр.карт. ВЫКЛ")
    End Sub

    ''' <summary>
    ''' Mirror of СтопМе_Л_клк: StartPictureControl works out the limit and restarts counting, then
    ''' V_Карт is set in every matching row.
    ''' </summary>
    Public Sub СтартМе_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles СтартМе_Л.Click
        StartPictureControl()
        СтопМе_Л.BringToFront()
        For I = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Канал", I).Value = Me.ChanalName_lbl.Text Then Настр.СписокКаналов("V_Карт", I).Value = True
        Next
        PLRs.PlaySound2("Vshick", "BG")
        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Контр.карт. ВКЛ")
    End Sub

    ''' <summary>
    ''' Puts the window into its stopped look: grey, fully opaque, thin white frame, start button on
    ''' top. Расписание_Tmr keeps running, so the schedule can still switch control back on at the
    ''' Вкл time. StaticFrameRaz is not reset here; StartPictureControl resets it.
    ''' </summary>
    Public Sub StopPictureControl()
        BackColor = Color.DarkGray
        ChanalName_lbl.BackColor = Color.Gray
        Opacity = 1
        ЦветРамки(Color.White)
        ТолщинаРамки(1)
        СтартМе_Л.BringToFront()
    End Sub

    ''' <summary>
    ''' Works out RazDoSrabotki. The global day or night value comes from Настр, chosen by the text
    ''' colour of Фест.ДеньНочь_кн: WhiteSmoke for day, DodgerBlue for night, and any other colour
    ''' keeps the old value. A per-channel СработокДоАварии value then overrides it.
    ''' </summary>
    Public Sub ОпределяемРазДоСработки()
        'Опред кол-во разМерки COORDINATs до Замёрза
        Dim Порог As Byte
        ' Byte.Parse throws when the setting text is not a whole number in 0..255.
        If Фест.ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиДНЁМ_нисп.Text)
        If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиНОЧЬЮ_нисп.Text)
        For I = 0 To Настр.СписокКаналов.Rows.Count - 1
            ' Each row's cell is normalised and written back: an unset cell becomes empty and
            ' spaces are removed, so " 4 " turns into "4". An empty cell then fails TryParse and
            ' the global value stays.
            If Настр.СписокКаналов("СработокДоАварии", I).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", I).Value = ""
            Настр.СписокКаналов("СработокДоАварии", I).Value = Replace(Настр.СписокКаналов("СработокДоАварии", I).Value, " ", "")
            ' Every row is checked, so if two rows name the same channel, the later one wins.
            ' Example at night: a cell of "4" gives 4 and then 5.
            If Настр.СписокКаналов("Канал", I).Value = Me.ChanalName_lbl.Text AndAlso _
               Byte.TryParse(CStr(Настр.СписокКаналов("СработокДоАварии", I).Value), Порог) Then
                ' Only whole values 0..255 override the global value; at night the +1 stops at
                ' 255.
                RazDoSrabotki = Порог
                If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue AndAlso RazDoSrabotki < Byte.MaxValue Then RazDoSrabotki += 1   'Увеличиваем в ночных условиях видимости
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches control on. It computes RazDoSrabotki the same way as ОпределяемРазДоСработки,
    ''' starts the schedule timer, zeroes StaticFrameRaz so a new freeze count starts from nothing,
    ''' and restores the running look.
    ''' </summary>
    Public Sub StartPictureControl()
        'Опред кол-во разМерки COORDINATs до Замёрза
        Dim Порог As Byte
        If Фест.ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиДНЁМ_нисп.Text)
        If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиНОЧЬЮ_нисп.Text)
        For I = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("СработокДоАварии", I).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", I).Value = ""
            Настр.СписокКаналов("СработокДоАварии", I).Value = Replace(Настр.СписокКаналов("СработокДоАварии", I).Value, " ", "")
            If Настр.СписокКаналов("Канал", I).Value = Me.ChanalName_lbl.Text AndAlso _
               Byte.TryParse(CStr(Настр.СписокКаналов("СработокДоАварии", I).Value), Порог) Then
                RazDoSrabotki = Порог
                If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue AndAlso RazDoSrabotki < Byte.MaxValue Then RazDoSrabotki += 1   'Увеличиваем в ночных условиях видимости
            End If
        Next
        Расписание_Tmr.Start()
        ElClock_lbl.Visible = False
        ZamerzRaz_lbl.Text = ""
        ' saR is not cleared. The first scan after a restart is compared with the last scan before
        ' the stop, and the very first scan is compared with zeros.
        StaticFrameRaz = 0
        BackColor = Color.DarkGray
        Me.Text = ChanalName_lbl.Text
        ТолщинаРамки(1)
        ЦветРамки(Color.White)
        ChanalName_lbl.BackColor = Color.Gray
        СтопМе_Л.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs one scan of the picture; row ChnlNB - 1 of the grid receives this channel's count, so
    ''' ChnlNB counts from 1. Patch k sums into R(3k-2), R(3k-1) and R(3k) and is averaged into the
    ''' same avR slots; for example, the top-right patch 13 uses slots 37..39.
    ''' </summary>
    Public Sub ТестКартинки(ByVal ChnlNB As Short)
        Dim hDeskTop As IntPtr = GetDesktopWindow()
        ' This is the device context of the whole desktop, so GetPixel reads whatever is on screen
        ' at those points. The Finally releases it on every path, including a failing Byte.Parse.
        Dim hWindowDC As IntPtr = GetWindowDC(hDeskTop)
        Try
        Dim hColor As Integer
        Dim PixelColor(13) As Color
        Dim R(39), avR(39) As Short
        Dim X, Y As Short
        Dim XX, YY As Byte
        Dim УсловиеГлюка As Byte
        Dim Persist As String
        ' The sums are Short. With StepImage 11 a patch sums to at most 255 × 121 = 30855 per
        ' channel, while StepImage 12 allows 36720, which is past Short.MaxValue.
        Dim StepImage As Byte = Byte.Parse(Настр.СтопКадр_Нсп.Text)
        X = ФЗД.Left  'Левый нижний угол
        ' For the bottom-left patch the rows run from Top + Height - StepImage + 1 up to Top +
        ' Height.
        Y = ФЗД.Top + ФЗД.Height - StepImage
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим левый нижний угол
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(1) = Color.FromArgb(hColor)
                R(1) += PixelColor(1).R    'Сканируем без сжатия 
                R(2) += PixelColor(1).G
                R(3) += PixelColor(1).B
            Next YY
        Next XX
        avR(1) = R(1) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(2) = R(2) \ (StepImage * StepImage)
        avR(3) = R(3) \ (StepImage * StepImage)

        X = ФЗД.Left  'Левый верхний угол
        Y = ФЗД.Top
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим левый верхний угол
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(3) = Color.FromArgb(hColor)
                R(7) += PixelColor(3).R   'Сканируем без сжатия 
                R(8) += PixelColor(3).G
                R(9) += PixelColor(3).B
            Next YY
        Next XX
        avR(7) = R(7) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(8) = R(8) \ (StepImage * StepImage)
        avR(9) = R(9) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width - StepImage  'Правый верхний угол
        Y = ФЗД.Top
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим правый верхний угол
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(13) = Color.FromArgb(hColor)
                R(37) += PixelColor(13).R   'Сканируем без сжатия 
                R(38) += PixelColor(13).G
                R(39) += PixelColor(13).B
            Next YY
        Next XX
        avR(37) = R(37) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(38) = R(38) \ (StepImage * StepImage)
        avR(39) = R(39) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width - StepImage  'Правый нижний угол
        Y = ФЗД.Top + ФЗД.Height - StepImage
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим правый нижний угол
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(11) = Color.FromArgb(hColor)
                R(31) += PixelColor(11).R   'Сканируем без сжатия 
                R(32) += PixelColor(11).G
                R(33) += PixelColor(11).B
            Next YY
        Next XX
        avR(31) = R(31) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(32) = R(32) \ (StepImage * StepImage)
        avR(33) = R(33) \ (StepImage * StepImage)

        ' This point sits one third across and two thirds down, centred on the patch by StepImage
        ' \ 2. Example: width 300, height 240 and step 6 give X = Left + 97 and Y = Top + 157.
        X = ФЗД.Left + ФЗД.Width \ 3 - StepImage \ 2  'Левый нижний ромб
        Y = ФЗД.Top + ФЗД.Height \ 3 + ФЗД.Height \ 3 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(4) = Color.FromArgb(hColor)
                R(10) += PixelColor(4).R
                R(11) += PixelColor(4).G
                R(12) += PixelColor(4).B
            Next
        Next
        avR(10) = R(10) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(11) = R(11) \ (StepImage * StepImage)
        avR(12) = R(12) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width \ 3 - StepImage \ 2  'Левый верхний ромб
        Y = ФЗД.Top + ФЗД.Height \ 3 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим левый верхний ромб
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(5) = Color.FromArgb(hColor)
                R(13) += PixelColor(5).R
                R(14) += PixelColor(5).G
                R(15) += PixelColor(5).B
            Next
        Next
        avR(13) = R(13) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(14) = R(14) \ (StepImage * StepImage)
        avR(15) = R(15) \ (StepImage * StepImage)

        ' Two thirds across plus one: with width 300 and step 6, X = Left + 100 + 100 - 3 + 1 =
        ' Left + 198.
        X = ФЗД.Left + ФЗД.Width \ 3 + ФЗД.Width \ 3 - StepImage \ 2 + 1  'Правый верхний ромб
        Y = ФЗД.Top + ФЗД.Height \ 3 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим правый верхний ромб
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(10) = Color.FromArgb(hColor)
                R(28) += PixelColor(10).R
                R(29) += PixelColor(10).G
                R(30) += PixelColor(10).B
            Next
        Next
        avR(28) = R(28) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(29) = R(29) \ (StepImage * StepImage)
        avR(30) = R(30) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width \ 3 + ФЗД.Width \ 3 - StepImage \ 2 + 1 'Правый нижний ромб
        Y = ФЗД.Top + ФЗД.Height \ 3 + ФЗД.Height \ 3 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                'Смотрим правый нижний ромб
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(9) = Color.FromArgb(hColor)
                R(25) += PixelColor(9).R
                R(26) += PixelColor(9).G
                R(27) += PixelColor(9).B
            Next
        Next
        avR(25) = R(25) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(26) = R(26) \ (StepImage * StepImage)
        avR(27) = R(27) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width \ 2 - StepImage \ 2  'Центр
        Y = ФЗД.Top + ФЗД.Height \ 2 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(7) = Color.FromArgb(hColor)
                R(19) += PixelColor(7).R
                R(20) += PixelColor(7).G
                R(21) += PixelColor(7).B
            Next
        Next
        avR(19) = R(19) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(20) = R(20) \ (StepImage * StepImage)
        avR(21) = R(21) \ (StepImage * StepImage)

        X = ФЗД.Left  'Центр левый
        Y = ФЗД.Top + ФЗД.Height \ 2 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(2) = Color.FromArgb(hColor)
                R(4) += PixelColor(2).R
                R(5) += PixelColor(2).G
                R(6) += PixelColor(2).B
            Next
        Next
        avR(4) = R(4) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(5) = R(5) \ (StepImage * StepImage)
        avR(6) = R(6) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width \ 2 - StepImage \ 2  'центр верхний
        Y = ФЗД.Top
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(8) = Color.FromArgb(hColor)
                R(22) += PixelColor(8).R
                R(23) += PixelColor(8).G
                R(24) += PixelColor(8).B
            Next
        Next
        avR(22) = R(22) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(23) = R(23) \ (StepImage * StepImage)
        avR(24) = R(24) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width - StepImage  'правый центр
        Y = ФЗД.Top + ФЗД.Height \ 2 - StepImage \ 2
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(12) = Color.FromArgb(hColor)
                R(34) += PixelColor(12).R
                R(35) += PixelColor(12).G
                R(36) += PixelColor(12).B
            Next
        Next
        avR(34) = R(34) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(35) = R(35) \ (StepImage * StepImage)
        avR(36) = R(36) \ (StepImage * StepImage)

        X = ФЗД.Left + ФЗД.Width \ 2 - StepImage \ 2  'Центр нижний
        Y = ФЗД.Top + ФЗД.Height - StepImage
        For XX = 1 To StepImage
            For YY = 1 To StepImage
                hColor = GetPixel(hWindowDC, X + YY, Y + XX)
                PixelColor(6) = Color.FromArgb(hColor)
                R(16) += PixelColor(6).R
                R(17) += PixelColor(6).G
                R(18) += PixelColor(6).B
            Next
        Next
        avR(16) = R(16) \ (StepImage * StepImage)   'Среднее арифм. сканируемой суммы темных пикселов 
        avR(17) = R(17) \ (StepImage * StepImage)
        avR(18) = R(18) \ (StepImage * StepImage)
        'Start ПРОВЕРКА ГЛЮКА ТОЛЬКО дли КАНАЛА "РОССИЯ"
        If Настр.ГлюкРоссии_V.Checked = True AndAlso ChanalName_lbl.Text = "Россия" Then
            УсловиеГлюка = Настр.УрRGB
            ' A glitch is counted when eight patches are all at or below УрRGB in every channel:
            ' bottom-left, bottom-centre, bottom-right, both lower thirds, left-centre, centre and
            ' right-centre. The top row and the upper thirds are not tested, and this check does
            ' not change StaticFrameRaz.
            If avR(1) <= УсловиеГлюка And avR(2) <= УсловиеГлюка And avR(3) <= УсловиеГлюка And _
              avR(16) <= УсловиеГлюка And avR(17) <= УсловиеГлюка And avR(18) <= УсловиеГлюка And _
              avR(31) <= УсловиеГлюка And avR(32) <= УсловиеГлюка And avR(33) <= УсловиеГлюка And _
              avR(10) <= УсловиеГлюка And avR(11) <= УсловиеГлюка And avR(12) <= УсловиеГлюка And _
              avR(25) <= УсловиеГлюка And avR(26) <= УсловиеГлюка And avR(27) <= УсловиеГлюка And _
              avR(4) <= УсловиеГлюка And avR(5) <= УсловиеГлюка And avR(6) <= УсловиеГлюка And _
              avR(19) <= УсловиеГлюка And avR(20) <= УсловиеГлюка And avR(21) <= УсловиеГлюка And _
              avR(34) <= УсловиеГлюка And avR(35) <= УсловиеГлюка And avR(36) <= УсловиеГлюка Then
                ТемаОтчёта = "Р    " + ChanalName_lbl.Text + "    ГЛЮК"
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                ' ВремяОтчёта and ТемаОтчёта are set just above because ScreenShot builds the file
                ' name from them.
                ScreenShot(False)
                Persist = Application.StartupPath & "\SOUNDs\Pic.wav"
                ' WaitToComplete blocks this method until each sound ends, so the scan waits
                ' meanwhile. Each file is played only if it exists.
                If File.Exists(Persist) Then My.Computer.Audio.Play(Persist, AudioPlayMode.WaitToComplete)
                Persist = Application.StartupPath & "\CHANNELs\" & ChanalName_lbl.Text & ".wav"
                If File.Exists(Persist) Then My.Computer.Audio.Play(Persist, AudioPlayMode.WaitToComplete)
            End If
        End If
        'Пороговое значение сравнения
        УсловиеГлюка = Byte.Parse(Настр.Коэф_НСп.Text)
        'End ПРОВЕРКА ГЛЮКА ТОЛЬКО дли КАНАЛА "РОССИЯ"
        If Math.Abs(avR(1) - saR(1)) <= УсловиеГлюка And Math.Abs(avR(2) - saR(2)) <= УсловиеГлюка And Math.Abs(avR(3) - saR(3)) <= УсловиеГлюка And _
           Math.Abs(avR(4) - saR(4)) <= УсловиеГлюка And Math.Abs(avR(5) - saR(5)) <= УсловиеГлюка And Math.Abs(avR(6) - saR(6)) <= УсловиеГлюка And _
           Math.Abs(avR(7) - saR(7)) <= УсловиеГлюка And Math.Abs(avR(8) - saR(8)) <= УсловиеГлюка And Math.Abs(avR(9) - saR(9)) <= УсловиеГлюка And _
           Math.Abs(avR(10) - saR(10)) <= УсловиеГлюка And Math.Abs(avR(11) - saR(11)) <= УсловиеГлюка And Math.Abs(avR(12) - saR(12)) <= УсловиеГлюка And _
           Math.Abs(avR(13) - saR(13)) <= УсловиеГлюка And Math.Abs(avR(14) - saR(14)) <= УсловиеГлюка And Math.Abs(avR(15) - saR(15)) <= УсловиеГлюка And _
           Math.Abs(avR(16) - saR(16)) <= УсловиеГлюка And Math.Abs(avR(17) - saR(17)) <= УсловиеГлюка And Math.Abs(avR(18) - saR(18)) <= УсловиеГлюка And _
           Math.Abs(avR(19) - saR(19)) <= УсловиеГлюка And Math.Abs(avR(20) - saR(20)) <= УсловиеГлюка And Math.Abs(avR(21) - saR(21)) <= УсловиеГлюка And _
           Math.Abs(avR(22) - saR(22)) <= УсловиеГлюка And Math.Abs(avR(23) - saR(23)) <= УсловиеГлюка And Math.Abs(avR(24) - saR(24)) <= УсловиеГлюка And _
           Math.Abs(avR(25) - saR(25)) <= УсловиеГлюка And Math.Abs(avR(26) - saR(26)) <= УсловиеГлюка And Math.Abs(avR(27) - saR(27)) <= УсловиеГлюка And _
           Math.Abs(avR(28) - saR(28)) <= УсловиеГлюка And Math.Abs(avR(29) - saR(29)) <= УсловиеГлюка And Math.Abs(avR(30) - saR(30)) <= УсловиеГлюка And _
           Math.Abs(avR(31) - saR(31)) <= УсловиеГлюка And Math.Abs(avR(32) - saR(32)) <= УсловиеГлюка And Math.Abs(avR(33) - saR(33)) <= УсловиеГлюка And _
           Math.Abs(avR(34) - saR(34)) <= УсловиеГлюка And Math.Abs(avR(35) - saR(35)) <= УсловиеГлюка And Math.Abs(avR(36) - saR(36)) <= УсловиеГлюка And _
           Math.Abs(avR(37) - saR(37)) <= УсловиеГлюка And Math.Abs(avR(38) - saR(38)) <= УсловиеГлюка And Math.Abs(avR(39) - saR(39)) <= УсловиеГлюка Then
            ' A scan counts as static when all 39 averages are within Коэф_НСп of the previous
            ' scan. With a value of 3, a slot going from 120 to 122 passes, while 120 to 125 ends
            ' the run. Each static scan adds one to the count.
            StaticFrameRaz += 1
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
            ' Below the limit a freeze is only suspected. With RazDoSrabotki 3, static scans 1 and
            ' 2 land here and scan 3 goes to the confirmed branch; with a limit of 0 this branch
            ' never runs.
            If StaticFrameRaz < RazDoSrabotki Then
                If Настр.ПикатьПриПредвПоЗамиранию_V.Checked = True And Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue Then
                    ' The early beep is skipped at night and for muted channels.
                    If Not ЗвукОтключён(Me.ChanalName_lbl.Text) Then PLRs.PlaySound2("Pic", "BG")
                End If
                ФЗД.Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
                Настр.СписокКаналов("Карт", ChnlNB - 1).Value = StaticFrameRaz.ToString
                Настр.СписокКаналов("Карт", ChnlNB - 1).Style.ForeColor = Color.FromArgb(64, 64, 64)
                ' In a photo report the capture is named from ТемаОтчёта, set on the next line,
                ' and ВремяОтчёта, set above.
                If Настр.FotoOt4et_V.Checked = True Then
                    Настр.ScreenShot_кн.Image = My.Resources.Shooting
                    ТемаОтчёта = "пр    " + ChanalName_lbl.Text + "    Замёрз " + StaticFrameRaz.ToString + " раз"
                    ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                    If Настр.Прикр_Предв_карт_V.Checked = True Then ScreenShot(True) Else ScreenShot(False)
                    Настр.KolvoSnyatuh_Lbl.Text = (Short.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                    Настр.ScreenShot_кн.Image = My.Resources.Film22_16
                Else    'обычный отчет - нет фотоотчёта
                    ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Замёрз " & StaticFrameRaz.ToString & " раз")
                End If
                ПометитьSCREEN(ChanalName_lbl.Text, Color.SandyBrown, Color.Black)
            End If
            'В случае конкретного замёрза по однажды указанному кол-ву (RazDoSrabotki)
            If StaticFrameRaz >= RazDoSrabotki Then
                ФЗД.ZamerzRaz_lbl.Text = CStr(StaticFrameRaz)
                Фест.НазвКанала_Л.ForeColor = Color.Red
                Настр.СписокКаналов("Карт", ChnlNB - 1).Value = StaticFrameRaz.ToString
                Настр.СписокКаналов("Карт", ChnlNB - 1).Style.ForeColor = Color.OrangeRed
                ' Confirmed freeze: this block runs again on every further static scan, so report
                ' lines, captures and sounds repeat while the picture stays still. The reported
                ' count is StaticFrameRaz - RazDoSrabotki + 1, so with a limit of 3 the third
                ' static scan reports 1 and the fourth reports 2.
                If Настр.FotoOt4et_V.Checked = True Then
                    Настр.ScreenShot_кн.Image = My.Resources.Shooting
                    ' KadrovOt4eta_CB.Text captures are taken in one go. The loop number K leads
                    ' ТемаОтчёта, so the files, all stamped with the same second, still get
                    ' different names.
                    For K = 1 To Short.Parse(Настр.KadrovOt4eta_CB.Text)
                        ТемаОтчёта = K.ToString + "    " + ChanalName_lbl.Text + "    Замёрз КОНКРЕТНО " + (StaticFrameRaz - RazDoSrabotki + 1).ToString + " раз"
                        ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                        If Настр.Прикр_Конкр_карт_V.Checked = True Then ScreenShot(True) Else ScreenShot(False)
                        Настр.KolvoSnyatuh_Lbl.Text = (Short.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                    Next
                    Настр.ScreenShot_кн.Image = My.Resources.Film22_16
                Else    ' обычный отчет - нет фотоотчёта
                    ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Замёрз КОНКРЕТНО " & (StaticFrameRaz - RazDoSrabotki + 1).ToString & " раз")
                End If
                ' Membership matches whole entries of the "•"-joined string.
                If ЗвукОтключён(Me.ChanalName_lbl.Text) = False Then
                    ' The channel's own sound plays when CHANNELs\<name>.wav exists, otherwise
                    ' Sonar plays; Замёрз follows in both cases.
                    If File.Exists(Application.StartupPath & "\CHANNELs\" & ChanalName_lbl.Text & ".wav") = True Then
                        PLRs.PlaySoundCH(ChanalName_lbl.Text, "CHANNELs")
                    Else
                        PLRs.PlaySoundF("Sonar", "SOUNDs")
                    End If
                    PLRs.PlaySound("Замёрз", "SOUNDs")
                End If
                ' The banner is closed first and reopened below only when НЕпоказывать_T4k is
                ' clear, so with that setting no old banner stays on screen.
                Tablo_Static.Close()
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта + "    " + ChanalName_lbl.Text + "  Замёрз"
                Tablo_Static.Tablo_lbl.BackColor = Color.OrangeRed
                ' The banner width follows the label width so the whole message fits.
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                If Not Настр.НЕпоказывать_T4k.Checked = True Then
                    Tablo_Static.Show()
                    If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Static.TopMost = True : Tablo_Static.BringToFront()
                    ' If the report window is open, it takes the focus back after the banner
                    ' appears.
                    If Отчёт.Visible = True Then Отчёт.Focus()
                End If
                Tablo_Static.Text = ChanalName_lbl.Text + " Замёрз"
                ПометитьSCREEN(ChanalName_lbl.Text, Color.OrangeRed, Color.White)
                ' Queues the channel for SMS or e-mail on the first confirmed scan and again when
                ' the count is exactly 7. With a limit of 3 that happens on scans 3 and 7, with a
                ' limit of 7 only once, and with a limit above 7 only at the limit.
                If (Настр.СМСконкретно_V.Checked = True Or Настр.EMконкретно_V.Checked = True) And (StaticFrameRaz = RazDoSrabotki Or StaticFrameRaz = 7) Then Фест.СМСзам += ChanalName_lbl.Text & "/" : Фест.СМСзамN += 1
            End If
        Else    'ОБРАБОТКА РАЗМОРОЗА
            ФЗД.ZamerzRaz_lbl.Text = ""
            ' Thaw: after a suspected freeze (a count from 1 up to below the limit), only the
            ' SCREENs label gets its normal colours back. A count of 0 means nothing was frozen,
            ' so nothing changes.
            If StaticFrameRaz >= 1 And StaticFrameRaz < RazDoSrabotki Then ПометитьSCREEN(ChanalName_lbl.Text, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)
            Настр.СписокКаналов("Карт", ChnlNB - 1).Value = "0"
            ' Only a confirmed freeze is reported as thawed, with a log line, an optional capture,
            ' the green banner and sounds.
            If StaticFrameRaz >= RazDoSrabotki Then
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ЗаписВотчётт(ВремяОтчёта & "    О    " & ChanalName_lbl.Text & "    ОТТАЯЛ")
                If Настр.FotoOt4et_V.Checked = True Then
                    ТемаОтчёта = "О    " + ChanalName_lbl.Text + "    ОТТАЯЛ"
                    If Настр.Прикр_Восст_карт_V.Checked = True Then ScreenShot(True) Else ScreenShot(False)
                End If
                Tablo_Static.Close()
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта + "    " + ChanalName_lbl.Text + "  ОТТАЯЛ"
                Tablo_Static.Tablo_lbl.BackColor = Color.SeaGreen
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                If Not Настр.НЕпоказывать_T4k.Checked = True Then
                    Tablo_Static.Show()
                    If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Static.TopMost = True : Tablo_Static.BringToFront()
                    If Отчёт.Visible = True Then Отчёт.Focus()
                End If
                If File.Exists(Application.StartupPath & "\CHANNELs\" & ChanalName_lbl.Text & ".wav") = True Then
                    PLRs.PlaySoundCH(ChanalName_lbl.Text, "CHANNELs")
                Else
                    PLRs.PlaySoundF("Sonar", "SOUNDs")
                End If
                PLRs.PlaySound("Оттаял", "SOUNDs")
                ПометитьSCREEN(ChanalName_lbl.Text, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)
                If (Настр.СМСоттаял_V.Checked = True Or Настр.EMоттаял_V.Checked = True) And StaticFrameRaz >= RazDoSrabotki Then Фест.СМСотт += ChanalName_lbl.Text & "/" : Фест.СМСоттN += 1
            End If
            ' The run ends here, so the next static scan starts counting again from 1.
            StaticFrameRaz = 0
        End If
        ' The current averages become the reference for the next call. Together with
        ' StaticFrameRaz, this is the only scan data kept between calls.
        saR(1) = avR(1) : saR(2) = avR(2) : saR(3) = avR(3)
        saR(4) = avR(4) : saR(5) = avR(5) : saR(6) = avR(6)
        saR(7) = avR(7) : saR(8) = avR(8) : saR(9) = avR(9)
        saR(10) = avR(10) : saR(11) = avR(11) : saR(12) = avR(12)
        saR(13) = avR(13) : saR(14) = avR(14) : saR(15) = avR(15)
        saR(16) = avR(16) : saR(17) = avR(17) : saR(18) = avR(18)
        saR(19) = avR(19) : saR(20) = avR(20) : saR(21) = avR(21)
        saR(22) = avR(22) : saR(23) = avR(23) : saR(24) = avR(24)
        saR(25) = avR(25) : saR(26) = avR(26) : saR(27) = avR(27)
        saR(28) = avR(28) : saR(29) = avR(29) : saR(30) = avR(30)
        saR(31) = avR(31) : saR(32) = avR(32) : saR(33) = avR(33)
        saR(34) = avR(34) : saR(35) = avR(35) : saR(36) = avR(36)
        saR(37) = avR(37) : saR(38) = avR(38) : saR(39) = avR(39)

        PixelColor(1) = New Color
        PixelColor(2) = New Color
        PixelColor(3) = New Color
        PixelColor(4) = New Color
        PixelColor(5) = New Color
        PixelColor(6) = New Color
        PixelColor(7) = New Color
        PixelColor(8) = New Color
        PixelColor(9) = New Color
        PixelColor(10) = New Color
        PixelColor(11) = New Color
        PixelColor(12) = New Color
        PixelColor(13) = New Color
        avR(1) = 0 : avR(2) = 0 : avR(3) = 0 : avR(4) = 0 : avR(5) = 0 : avR(6) = 0 : avR(7) = 0
        avR(8) = 0 : avR(9) = 0 : avR(10) = 0 : avR(11) = 0 : avR(12) = 0 : avR(13) = 0 : avR(14) = 0
        avR(15) = 0 : avR(16) = 0 : avR(17) = 0 : avR(18) = 0 : avR(19) = 0 : avR(20) = 0 : avR(21) = 0
        avR(22) = 0 : avR(23) = 0 : avR(24) = 0 : avR(25) = 0 : avR(26) = 0 : avR(27) = 0 : avR(28) = 0
        avR(29) = 0 : avR(30) = 0 : avR(31) = 0 : avR(32) = 0 : avR(33) = 0 : avR(34) = 0 : avR(35) = 0
        avR(36) = 0 : avR(37) = 0 : avR(38) = 0 : avR(39) = 0
        Finally
            ReleaseDC(hDeskTop, hWindowDC)   'Освобождаем контекст рабочего стола
        End Try
    End Sub

    ''' <summary>
    ''' Colours this channel's label on the SCREENs form: the first Label whose text equals CHname
    ''' gets the given back and fore colours. Controls are matched by their exact full type name, so
    ''' subclasses are passed over. x is late-bound, which lets .text work on an Object. The first
    ''' loop only records the Left of the PictureBox named CHname.
    ''' </summary>
    Public Sub ПометитьSCREEN(ByVal CHname As String, ByVal BackColorr As Color, ByVal ForeColorr As Color)
        Dim CHX As Short
        For Each x In SCREENs.Controls
            If x.GetType.ToString = "System.Windows.Forms.PictureBox" And x.Name = CHname Then
                CHX = x.Left
                Exit For
            End If
        Next
        For Each x In SCREENs.Controls
            If x.GetType.ToString = "System.Windows.Forms.Label" And x.text = CHname Then
                x.BackColor = BackColorr
                ' Color equality also compares how a colour was made, so a named colour such as
                ' Color.Gainsboro never equals FromArgb(48, 48, 48) and is applied as given.
                If ForeColorr = Color.FromArgb(48, 48, 48) Then x.ForeColor = Color.Black Else x.ForeColor = ForeColorr
                Exit For
            End If
        Next
    End Sub


    Private Sub AlarmOnOff_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlarmOnOff_Л.Click
        ' The label text carries the state. While it contains "On", a click turns the alarm off,
        ' adds the channel to Инспектис.AlarmOffList unless it is already there, and logs the
        ' change; otherwise ВключитьЗвук takes the channel back out.
        If AlarmOnOff_Л.Text.Contains("On") Then
            AlarmOnOff_Л.Text = "    Off"
            AlarmOnOff_Л.Image = My.Resources.AlarmOff
            ' Muted names are stored each prefixed with "•". Membership and removal match whole
            ' entries between the separators.
            If Not ЗвукОтключён(Me.ChanalName_lbl.Text) Then Инспектис.AlarmOffList += "•" + Me.ChanalName_lbl.Text
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВЫКЛючено")
        Else
            AlarmOnOff_Л.Text = "    On"
            AlarmOnOff_Л.Image = My.Resources.AlarmOn
            ВключитьЗвук(Me.ChanalName_lbl.Text)
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВКЛючено")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' Only hides the window; V_Карт, StaticFrameRaz and the schedule timer stay as they are.
    ''' </summary>
    Private Sub HideFZ_lbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideFZ_lbl.Click
        Me.Hide()
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' The label text carries the state. A click flips V_Fn in every grid row whose Канал equals
    ''' this channel, sets the matching image and logs the change.
    ''' </summary>
    Private Sub FnOnOff_lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FnOnOff_lbl.Click
        Dim K As Short = 0
        If FnOnOff_lbl.Text.Contains("Off") Then
            FnOnOff_lbl.Text = "    On"
            For K = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", K).Value = ChanalName_lbl.Text Then Настр.СписокКаналов("V_Fn", K).Value = True
            Next
            FnOnOff_lbl.Image = My.Resources.Fn_On
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Контроль Fn данного канала ВКЛючен")
        Else
            FnOnOff_lbl.Text = "    Off"
            FnOnOff_lbl.Image = My.Resources.Fn_Off
            For K = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", K).Value = ChanalName_lbl.Text Then Настр.СписокКаналов("V_Fn", K).Value = False
            Next
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & Me.ChanalName_lbl.Text & "    Контроль Fn данного канала ВЫКЛючен")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    Private Sub Pic()
        PLRs.PlaySound3("Pic", "BG")
    End Sub

    Private Sub Pock()
        PLRs.PlaySound3("Pock", "BG")
    End Sub

    ''' <summary>
    ''' Played after each edge clamp in the MouseUp handlers, so a drop past both the left and the
    ''' top edge plays it twice.
    ''' </summary>
    Private Sub Vshick()
        PLRs.PlaySound3("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' Shows the position as "Left_Top", for example "400_200", while the window moves;
    ''' ElClock_lbl_TextChanged then recentres the label.
    ''' </summary>
    Private Sub ФЗ_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        ElClock_lbl.Text = Me.Left.ToString + "_" + Me.Top.ToString
    End Sub

    ''' <summary>
    ''' Captures the screen area given by ФотоКартКан.Bounds, used as screen coordinates, into a PNG
    ''' in today's report folder named "HH-MM-SS    &lt;ТемаОтчёта&gt;.png". With Прикреплять set,
    ''' it also adds the path to Фест.СкриныДляEmail. Callers must set ВремяОтчёта and ТемаОтчёта
    ''' first.
    ''' </summary>
    Public Sub ScreenShot(ByVal Прикреплять As Boolean)
        ' Same dd.MM.yyyy day folder as ФЗ_Load.
        Dim ДеньОтчёта As String = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        If Not IO.Directory.Exists(ДеньОтчёта) Then IO.Directory.CreateDirectory(ДеньОтчёта)
        Dim bnd As Rectangle = ФотоКартКан.Bounds
        Dim img As Bitmap
        Dim g As Graphics
        Try
            img = New Bitmap(bnd.Width, bnd.Height, Imaging.PixelFormat.Format32bppArgb)
            g = Graphics.FromImage(DirectCast(img, System.Drawing.Image))
            g.CopyFromScreen(bnd.X, bnd.Y, 0, 0, bnd.Size, CopyPixelOperation.SourceCopy)
            ' Windows does not allow colons in file names, so 14:05:09 becomes 14-05-09.
            ' Save(String) writes PNG for a bitmap made in memory, matching the extension. A
            ' channel name with characters not allowed in a file name makes Save throw.
            img.Save(Replace(ДеньОтчёта & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png", "\", IO.Path.DirectorySeparatorChar))
            If Прикреплять = True Then Фест.СкриныДляEmail.Add(ДеньОтчёта & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png")
        Catch
            ЗаписВотчётт(ВремяОтчёта & "        " & Me.ChanalName_lbl.Text & "    Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
            ' Any failure logs one line and leaves early, skipping the counter and the shutter
            ' sound; the Finally still disposes the bitmap and the graphics.
            Exit Sub
        Finally
            If g IsNot Nothing Then g.Dispose()
            If img IsNot Nothing Then img.Dispose()
        End Try
        Настр.KolvoSnyatuh_Lbl.Text = Настр.NumberPP - 10
        Настр.ScreenShot_кн.Image = My.Resources.Film22_16
        ' The shutter sound plays only in day mode and only when FotoZatvorSnd_V is checked.
        If Настр.FotoZatvorSnd_V.Checked = True And Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue Then PLRs.PlaySound2("Zatvor", "BG")
    End Sub

    ''' <summary>
    ''' Each tick compares the current HH:mm with the Вкл and Откл cells of this channel's rows,
    ''' found by the window title. This is plain string equality, so "07:30" matches but "7:30"
    ''' never does. Every tick inside the matching minute repeats the start or stop and its log
    ''' line. Rows where either time is empty or unset are skipped.
    ''' </summary>
    Private Sub Расписание_Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Расписание_Tmr.Tick
        Dim ИмяКан, Включ, Выключ As String
        Выключ = "" : Включ = "" : ИмяКан = ""
        Dim ТекВремя As String = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00")
        Dim J As Short = 0
        For J = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Вкл", J).Value <> "" And _
               Настр.СписокКаналов("Откл", J).Value <> "" Then
                ИмяКан = Настр.СписокКаналов("Канал", J).Value
                Включ = Настр.СписокКаналов("Вкл", J).Value
                Выключ = Настр.СписокКаналов("Откл", J).Value
                If Me.Text = ИмяКан Then
                    ' Off is checked before On, so a row with equal times stops and then restarts
                    ' control in the same tick.
                    If ТекВремя = Выключ Then
                        StopPictureControl()
                        Me.Hide()
                        Me.BackColor = Color.Gray : Me.ChanalName_lbl.BackColor = Me.BackColor
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & ИмяКан & "    Контр.карт. ВЫКЛючен по расписанию")
                    End If
                    If ТекВремя = Включ Then
                        StartPictureControl()
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & ИмяКан & "    Контр.карт. ВКЛючен по расписанию")
                    End If
                End If
            End If
        Next J
    End Sub

    ''' <summary>
    ''' Appends a line to today's report file Отчёты\dd.MM.yyyy.txt. The message is first added to
    ''' ReportMsg, and the buffer is cleared only after a successful write. If the file cannot be
    ''' opened, the lines wait and go out with the next successful call.
    ''' </summary>
    Private Sub ЗаписВотчётт(ByVal Soobsh As String)
        Dim Имя_фОТЧЁТА As String
        Dim DirPath As String = Application.StartupPath & "\Отчёты\"
        If Not IO.Directory.Exists(DirPath) Then MkDir(DirPath)
        If ReportMsg = "" Then
            ReportMsg = Soobsh
        Else
            ReportMsg += vbCrLf + Soobsh
        End If
        Имя_фОТЧЁТА = DirPath & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "00") & ".txt"
        Try
            ' File number 41 is fixed, and closing it first frees it in case an earlier call left
            ' it open.
            FileClose(41)
            FileOpen(41, Имя_фОТЧЁТА, OpenMode.Append)
            PrintLine(41, ReportMsg)
            FileClose(41)
            ReportMsg = ""
        Catch
        End Try
        FileClose(41)
    End Sub
End Class
