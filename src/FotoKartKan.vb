' Runs a borderless, draggable capture frame for one channel: it moves with the mouse or arrow
' keys, resizes with Ctrl+arrows, and its size is kept in an ini file under the startup folder's
' settings subfolder. The start and stop handlers switch the frame between its idle and watching
' looks, copy the choice into the matching rows of the shared channel grid on Настр, and append a
' timestamped line to the day's report file through ЗаписВотчётт. StartPictureControl sets the
' alarm threshold RazDoSrabotki. ScreenShot compares the public counter StaticFrameRaz with that
' threshold to decide whether to capture only the frame or a wider zone, and saves a PNG named
' from ВремяОтчёта and ТемаОтчёта.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters


Public Class ФотоКартКан

    Dim ComandN As Integer = 0

    Dim nChnl As Integer = 0
    '************************************************************************
    '*+Справочник API-функций для лдонных снимков в MSDN:                   *
    '*+        https://msdn.microsoft.com/en-us/library                    *
    '************************************************************************

    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr 'Справка по API: https://msdn.microsoft.com/en-us/library/windows/desktop/dd145064(v=vs.85).aspx
    ''' <summary>
    ''' Win32 imports for reading screen pixels. A device context obtained with GetWindowDC is given
    ''' back through ReleaseDC with the same window handle.
    ''' </summary>
    Private Declare Function GetWindowDC Lib "user32" (ByVal hWnd As IntPtr) As IntPtr 'Ссылка в MSDN: https://msdn.microsoft.com/en-us/library/windows/desktop/dd144871(v=vs.85).aspx
    Private Declare Sub ReleaseDC Lib "user32" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr)
    Private Declare Function GetPixel Lib "gdi32" (ByVal hDC As IntPtr, ByVal X As Integer, ByVal Y As Integer) As Integer 'Получение цвета пиксела: https://msdn.microsoft.com/en-us/library/windows/desktop/dd144909(v=vs.85).aspx

    ''' <summary>
    ''' VB array bounds are inclusive, so these arrays hold 14 and 40 entries (indices 0..13 and
    ''' 0..39).
    ''' </summary>
    Dim PixelColor(13) As Color
    Dim R(39) As Short
    Dim saR(39) As Short
    ''' <summary>
    ''' Counter compared with RazDoSrabotki in ScreenShot. StartPictureControl resets it to 0, and
    ''' as a Short it tops out at 32767.
    ''' </summary>
    Public StaticFrameRaz As Short

    ' Перетаскивание фото-картинки
    Private Const WM_NCHITTEST As Integer = &H84
    Private Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' Answering the non-client hit test with HTCAPTION makes Windows treat every point of the form
    ''' as a title bar, so the borderless frame can be dragged from anywhere. The early Return skips
    ''' the default hit testing.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCHITTEST Then
            m.Result = HTCAPTION
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    ' РАМКА. ПЕРЕТАСКИВАНИЕ
    Public BarX, BarY ' пока не знаю зачем, но дает перетаскивать панельки

    ''' <summary>
    ''' Stores the grab offset in the coordinates of whichever control raised the event. The form
    ''' and the label share this handler and Me_MouseMove, so each drag uses one consistent origin.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, ChanalName_lbl.MouseDown
        Me.Focus() ' the frame's keys reach it after a click, also under Mono
        If e.Button = MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' The form moves by the pointer's drift from the grab point. For example, grabbed at (30,10)
    ''' and now at (35,12), Left grows by 5 and Top by 2, which brings the pointer back to the
    ''' offset it was grabbed at.
    ''' </summary>
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, ChanalName_lbl.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Top = Me.Top + e.Y - BarY
            Me.Left = Me.Left + e.X - BarX
        End If
    End Sub

    ''' <summary>
    ''' Once a label drag ends, and only while the screen guard option is checked, this clamps each
    ''' edge into the working area of the current screen and plays a sound for each edge it
    ''' corrects. Because the right and bottom checks run last, they win when the frame is larger
    ''' than the working area.
    ''' </summary>
    Private Sub FZ_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChanalName_lbl.MouseUp
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same clamping when the mouse is released on the form itself rather than on the
    ''' label.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
        End If
    End Sub

    Private Sub ФотоКартКан_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, ChanalName_lbl.KeyDown
        ' The Ctrl combinations are tested first and each branch exits, so Ctrl+arrow only resizes
        ' by one pixel and never also moves the frame. The new size is shown as "WxH", for example
        ' "401x300".
        If e.Control And e.KeyCode = Keys.Left Then Width = Width - 1 : ZamerzRaz_lbl.Text = Width & "x" & Height : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.Control And e.KeyCode = Keys.Right Then Width = Width + 1 : ZamerzRaz_lbl.Text = Width & "x" & Height : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.Control And e.KeyCode = Keys.Up Then Height = Height - 1 : ZamerzRaz_lbl.Text = Width & "x" & Height : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.Control And e.KeyCode = Keys.Down Then Height = Height + 1 : ZamerzRaz_lbl.Text = Width & "x" & Height : PLRs.PlaySound3("Pic", "BG") : Exit Sub

        ' A plain arrow moves the frame by one pixel. Setting Left or Top also raises
        ' LocationChanged, which writes the same "Left_Top" text.
        If e.KeyCode = Keys.Left Then Left = Left - 1 : ElClock_lbl.Text = Left & "_" & Top : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.KeyCode = Keys.Right Then Left = Left + 1 : ElClock_lbl.Text = Left & "_" & Top : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.KeyCode = Keys.Up Then Top = Top - 1 : ElClock_lbl.Text = Left & "_" & Top : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.KeyCode = Keys.Down Then Top = Top + 1 : ElClock_lbl.Text = Left & "_" & Top : PLRs.PlaySound3("Pic", "BG") : Exit Sub

        ' Q reloads the saved size. S saves first and then reloads, so the frame shows what was
        ' actually written, or stays unchanged if saving was refused.
        If e.KeyCode = Keys.Q Then NastrFromINI() : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        If e.KeyCode = Keys.S Then СохранитьНастройкиРамки() : NastrFromINI() : PLRs.PlaySound3("Pic", "BG") : Exit Sub
        ' X disposes the form instead of hiding it. A disposed form cannot be shown again, unlike
        ' one closed through Close_кн or HideFZ_lbl.
        If e.KeyCode = Keys.X Then PLRs.PlaySound3("Pic", "BG") : Me.Dispose() : Exit Sub

    End Sub

    ''' <summary>
    ''' Makes sure today's report folder (named dd.MM.yyyy) exists before any screenshot is saved
    ''' into it. If loading the settings throws, for example on a non-numeric Width value, the frame
    ''' falls back to its minimum size and is brought to the front.
    ''' </summary>
    Private Sub ФотоКартКан_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ПапкаОтчётов As String = (Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000"))
        If Not IO.Directory.Exists(ПапкаОтчётов) Then IO.Directory.CreateDirectory(ПапкаОтчётов)

        Try : NastrFromINI()
        Catch ex As Exception : PlaySound("Cria", "Wait") : Me.Width = MinimumSize.Width : Me.Height = MinimumSize.Height : Me.Visible = True : Me.BringToFront()
        End Try

        Рамка()

        ' The label is centred explicitly because clearing text that is already empty raises no
        ' TextChanged event.
        ZamerzRaz_lbl.Text = ""
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub
    ''' <summary>
    ''' Reads "Key=value" lines and applies only the Width= and Height= keys. The Top= and Left=
    ''' lines that the save routine writes are read but not applied here.
    ''' </summary>
    Sub NastrFromINI()
        Dim ПутьИмяФайла As String
        ' FreeFile returns the next unused file number for the VB file functions.
        Dim NumFile As Byte = FreeFile()
        ПутьИмяФайла = Application.StartupPath & "\Настройки\ФотоКартКан.ini"

        ' With no ini file, the frame is placed at the origin at its minimum size and forced to
        ' the top, so that it stands visibly behind the message box. The routine then returns
        ' without reading anything.
        If Not IO.File.Exists(ПутьИмяФайла) Then
            Me.Left = 0 : Me.Top = 0
            Me.Width = MinimumSize.Width : Me.Height = MinimumSize.Height
            Me.Show()
            Me.Visible = True
            TopMost = True
            Me.BringToFront()
            PlaySound("Cria", "Wait")
            MsgBox("Файла настройки рамки захвата картинок каналов Behold" & vbNewLine & ПутьИмяФайла & vbNewLine & "не существует." & vbNewLine & vbNewLine &
                   "Рамка будет настроена по умолчанию." & vbNewLine &
                   "Настройте рамку захвата картинок каналов Behold" & vbNewLine & "и сохраните настройки (комбинацией клавиш Ctrl + S).", , Me.ProductName & ":  Проверка существования файла настроек рамки захвата картинок каналов Behold")
            Exit Sub
        End If

        FileOpen(NumFile, ПутьИмяФайла, OpenMode.Input)
        Dim Элемент As String
        Try
            Do While Not EOF(NumFile)
                Элемент = LineInput(NumFile)
                ' Split(...)(1) takes the text after the first "=", so "Width=640" gives 640. The
                ' string is converted implicitly to an Integer, and non-numeric text throws, which
                ' the Load handler catches.
                If Элемент.StartsWith("Width=") Then Width = Split(Элемент, "=")(1)
                If Элемент.StartsWith("Height=") Then Height = Split(Элемент, "=")(1)
            Loop
        Finally
            ' The Finally block releases the file number even when a conversion throws.
            FileClose(NumFile)
        End Try

        If Настр.ЭкранBeholdаНаМесте1гоКанала_V.Checked = True Then Top = 0 : Left = 0 'Если установлена опция показа рамки захвата картинок каналов Behold в верхнем левом углу рабочего стола, даже если в настройках рамки захвата есть ini-файл с настройками, то рамка вопреки настройкам ini-файла устанавливается в верхний-левый угол - ScreenBeholds

    End Sub
    ''' <summary>
    ''' Always leaves the frame at the top-left corner, because the option check that follows
    ''' assigns the same coordinates. It then keeps the frame above other windows.
    ''' </summary>
    Public Sub НастрРамкиФотоКартКан()
        Top = 0 : Left = 0 'Сбрасывается рамка в верхний левый угол экрана
        If Настр.ЭкранBeholdаНаМесте1гоКанала_V.Checked = True Then Top = 0 : Left = 0 'Если установлена опция показа рамки захвата картинок каналов Behold в верхнем левом углу рабочего стола, даже если в настройках рамки захвата есть ini-файл с настройками, то рамка вопреки настройкам ini-файла устанавливается в верхний-левый угол - ScreenBeholds
        TopMost = True
        Me.BringToFront()
    End Sub
    ''' <summary>
    ''' Saving is refused whenever any edge lies outside the working area. For example, with a
    ''' 1920-wide area, a Width of 400 and a Left of 1600, the right edge is at 2000. If the guard
    ''' option is on, the frame is pulled back inside, but nothing is written, so the user has to
    ''' save again.
    ''' </summary>
    Public Sub СохранитьНастройкиРамки()
        Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
        If Me.Top < wa.Top Or Me.Left < wa.Left Or Me.Top > wa.Bottom - Me.Height Or Me.Left > wa.Right - Me.Width Then
            MsgBox("Рамка ЗАХВАТА не должна выходить за пределы рабочего стола.", , Me.ProductName)
            If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then ' 10.01.2017
                If Me.Left < wa.Left Then Me.Left = wa.Left
                If Me.Top < wa.Top Then Me.Top = wa.Top
                If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height
                If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width
            End If
        Else
            ' Any failure in the file steps below jumps to ERR1. The Exit Sub keeps a successful
            ' save from falling through into the error message.
            On Error GoTo ERR1
            Dim NumFile As Byte = FreeFile()
            Dim ПутьИмяФайла As String = Application.StartupPath & "\Настройки\ФотоКартКан.ini"
            Dim ДаннаяСтрока As String = ""

            If Not IO.File.Exists(ПутьИмяФайла) Then
                FileOpen(NumFile, ПутьИмяФайла, OpenMode.Append)
                FileClose(NumFile)
            End If

            ' OpenMode.Output truncates the file, so each save replaces it with exactly four lines
            ' in the order Top, Left, Width, Height.
            FileOpen(NumFile, ПутьИмяФайла, OpenMode.Output)
            PrintLine(NumFile, "Top=" + Me.Top.ToString)
            PrintLine(NumFile, "Left=" + Me.Left.ToString)
            PrintLine(NumFile, "Width=" + Me.Width.ToString)
            PrintLine(NumFile, "Height=" + Me.Height.ToString)
            FileClose(NumFile)

            Exit Sub
ERR1:
            MsgBox("Ошибка сохранения настроек рамки." & vbNewLine & "Возможно, папки настроек рамки не существует.", , Me.ProductName)
        End If
    End Sub

    ''' <summary>
    ''' Every size change, including the Ctrl+arrow keys and the ini load, lays out the border
    ''' strips and labels again.
    ''' </summary>
    Private Sub ФотоКартКан_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Рамка()
    End Sub
    ''' <summary>
    ''' Lays out four strips along the form's edges as the visible outline. The right and bottom
    ''' strips are placed using their current thickness before that thickness is set to 1.
    ''' </summary>
    Private Sub Рамка()

        age_LL.Left = 0 : age_LL.Top = 0 : age_LL.Height = Me.Height : age_LL.Width = 1
        age_RR.Left = Me.Width - age_RR.Width : age_RR.Top = 0 : age_RR.Height = Me.Height : age_RR.Width = 1
        age_TT.Left = 0 : age_TT.Top = 0 : age_TT.Width = Me.Width : age_TT.Height = 1

        age_BB.Left = 0 : age_BB.Top = Me.Height - age_BB.Height : age_BB.Width = Me.Width : age_BB.Height = 1
        ' Bringing the strips to the front keeps the outline drawn above the labels that span the
        ' form.
        age_TT.BringToFront() : age_RR.BringToFront() : age_BB.BringToFront() : age_LL.BringToFront() ' 10.01.2017

        ' The channel label spans the full width, so its centring formula below yields 0.
        ChanalName_lbl.Width = Me.Width

        ' Centres the label with integer division. For example, a form 400 wide and a label 120
        ' wide give Left = 200 - 60 = 140.
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2

        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub
    Private Sub ЦветРамки(ByVal Цвет As Color)
        age_LL.BackColor = Цвет : age_RR.BackColor = Цвет : age_TT.BackColor = Цвет : age_BB.BackColor = Цвет
    End Sub
    ''' <summary>
    ''' A Byte limits the thickness to 0..255. The right strip is moved again so that its outer edge
    ''' stays on the form's right border.
    ''' </summary>
    Private Sub ТолщинаРамки(ByVal Толщина As Byte)
        age_LL.Width = Толщина : age_RR.Width = Толщина : age_TT.Height = Толщина : age_BB.Height = Толщина
        age_RR.Left = Me.Width - Толщина
    End Sub

    ''' <summary>
    ''' These three handlers recentre a label each time its text changes, using the label's width at
    ''' that moment.
    ''' </summary>
    Private Sub ZamerzRaz_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZamerzRaz_lbl.TextChanged
        ZamerzRaz_lbl.Left = Me.Width \ 2 - ZamerzRaz_lbl.Width \ 2
    End Sub
    Private Sub ElClock_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElClock_lbl.TextChanged
        ElClock_lbl.Left = Me.Width \ 2 - ElClock_lbl.Width \ 2
    End Sub
    Private Sub ChanalName_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChanalName_lbl.TextChanged
        ChanalName_lbl.Left = Me.Width \ 2 - ChanalName_lbl.Width \ 2
    End Sub


    ''' <summary>
    ''' Marks V_Карт as False in every grid row whose Канал equals this frame's channel name, so
    ''' duplicate rows are updated too. It then logs a line of the form "HH:mm:ss  name  ... ВЫКЛ".
    ''' </summary>
    Public Sub СтопМе_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles СтопМе_Л.Click
        StopPictureControl()
        СтартМе_Л.BringToFront()

        ' With Option Strict off, the cell value (an Object) is compared to a String late-bound,
        ' and a Nothing cell compares equal to "".
        For i = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Канал", i).Value = ChanalName_lbl.Text Then Настр.СписокКаналов("V_Карт", i).Value = False
        Next
        PLRs.PlaySound2("Vshick", "BG")

        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контр.карт. ВЫКЛ")
    End Sub
    ''' <summary>
    ''' Mirror of the stop handler: it starts watching and sets V_Карт to True for the matching
    ''' rows.
    ''' </summary>
    Public Sub СтартМе_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles СтартМе_Л.Click
        StartPictureControl()
        СтопМе_Л.BringToFront()

        For i = 0 To Настр.СписокКаналов.Rows.Count - 1
            If Настр.СписокКаналов("Канал", i).Value = ChanalName_lbl.Text Then Настр.СписокКаналов("V_Карт", i).Value = True
        Next
        PLRs.PlaySound2("Vshick", "BG")
        ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контр.карт. ВКЛ")
    End Sub
    ''' <summary>
    ''' Gives the frame its idle look. The opacity comes from a percentage in ПрозрФЗ_CB, so "70"
    ''' gives 0.7. Text that is not a number makes Double.Parse throw.
    ''' </summary>
    Sub StopPictureControl()

        BackColor = Color.DarkGray
        ChanalName_lbl.BackColor = Color.Gray
        Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
        ЦветРамки(Color.White)
        ТолщинаРамки(1)
        СтартМе_Л.BringToFront()
    End Sub
    ''' <summary>
    ''' Threshold that ScreenShot compares with StaticFrameRaz. Until StartPictureControl sets it,
    ''' it is 0, so any counter value reaches it.
    ''' </summary>
    Dim RazDoSrabotki As Byte
    ''' <summary>
    ''' Time and topic used to name the screenshot files. The schedule tick stores the time as
    ''' HH:mm:ss.
    ''' </summary>
    Dim ВремяОтчёта As String
    Dim ТемаОтчёта As String
    ''' <summary>
    ''' Sets the alarm threshold. A day or night default is chosen by the colour of
    ''' Фест.ДеньНочь_кн, and if neither colour matches, the previous value stays. A numeric
    ''' СработокДоАварии for this channel overrides it, plus one at night: "3" at night gives 4. Only
    ''' whole values that fit a Byte (0–255) override, and the +1 stops at 255.
    ''' </summary>
    Sub StartPictureControl()

        Dim Порог As Byte
        ' Unlike the TryParse below, Byte.Parse throws on empty, negative or over-255 text in the
        ' day and night fields.
        If Фест.ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиДНЁМ_нисп.Text)
        If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue Then RazDoSrabotki = Byte.Parse(Настр.РазДоСработкиНОЧЬЮ_нисп.Text)
        For i = 0 To Настр.СписокКаналов.Rows.Count - 1
            ' Normalises the cell in every row, not only this channel's: Nothing becomes "" and
            ' all spaces are removed, so " 1 2 " is written back as "12".
            If Настр.СписокКаналов("СработокДоАварии", i).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", i).Value = ""
            Настр.СписокКаналов("СработокДоАварии", i).Value = Replace(Настр.СписокКаналов("СработокДоАварии", i).Value, " ", "")

            If Настр.СписокКаналов("Канал", i).Value = ChanalName_lbl.Text Then
                If Byte.TryParse(CStr(Настр.СписокКаналов("СработокДоАварии", i).Value), Порог) Then
                    RazDoSrabotki = Порог
                    If Фест.ДеньНочь_кн.ForeColor = Color.DodgerBlue AndAlso RazDoSrabotki < Byte.MaxValue Then RazDoSrabotki = RazDoSrabotki + 1
                End If
            End If
        Next

        ElClock_lbl.Visible = False
        ZamerzRaz_lbl.Text = ""
        ' Resetting the counter makes the threshold comparison start over for this session.
        StaticFrameRaz = 0
        BackColor = Color.DarkGray
        ' The form's Text becomes the channel name, which the schedule tick later matches against.
        Text = ChanalName_lbl.Text
        ТолщинаРамки(1)
        ЦветРамки(Color.White)
        ChanalName_lbl.BackColor = Color.Gray

        СтопМе_Л.BringToFront()
    End Sub

    ''' <summary>
    ''' AlarmOffList is one string of names each prefixed with "•". ЗвукОтключён keeps a name
    ''' from being added twice.
    ''' </summary>
    Private Sub AlarmOnOff_Л_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlarmOnOff_Л.Click
        ' The label text decides the current state. Any text containing "On" counts as on, and
        ' anything else switches the alarm back on.
        If AlarmOnOff_Л.Text.Contains("On") Then
            AlarmOnOff_Л.Text = "    Off"
            AlarmOnOff_Л.Image = My.Resources.AlarmOff
            If ЗвукОтключён(ChanalName_lbl.Text) = False Then Инспектис.AlarmOffList = Инспектис.AlarmOffList & "•" & ChanalName_lbl.Text
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВЫКЛючено")
        Else
            AlarmOnOff_Л.Text = "    On"
            AlarmOnOff_Л.Image = My.Resources.AlarmOn
            ВключитьЗвук(ChanalName_lbl.Text)
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Звуковое оповещение об аварии ВКЛючено")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub
    ''' <summary>
    ''' Hiding keeps the instance and its state, so the frame can be shown again later.
    ''' </summary>
    Private Sub HideFZ_lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideFZ_lbl.Click
        Hide()
        PLRs.PlaySound2("Vshick", "BG")
    End Sub
    ''' <summary>
    ''' The mode is read from the label text, and Fn control is then set for every grid row with
    ''' this channel's name. The Short loop index limits the grid to 32767 rows.
    ''' </summary>
    Private Sub FnOnOff_lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FnOnOff_lbl.Click
        Dim i As Short = 0
        If FnOnOff_lbl.Text.Contains("Off") Then
            FnOnOff_lbl.Text = "    On"
            For i = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", i).Value = ChanalName_lbl.Text Then
                    Настр.СписокКаналов("V_Fn", i).Value = True
                End If
            Next
            FnOnOff_lbl.Image = My.Resources.Fn_On
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контроль Fn данного канала ВКЛючен")
        Else
            FnOnOff_lbl.Text = "    Off"
            FnOnOff_lbl.Image = My.Resources.Fn_Off
            For i = 0 To Настр.СписокКаналов.Rows.Count - 1
                If Настр.СписокКаналов("Канал", i).Value = ChanalName_lbl.Text Then
                    Настр.СписокКаналов("V_Fn", i).Value = False
                End If
            Next
            ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "        " & ChanalName_lbl.Text & "    Контроль Fn данного канала ВЫКЛючен")
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub
    ''' <summary>
    ''' These three helpers pass fixed sound names to PLRs.PlaySound3 in background mode.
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
    ''' Plays SOUNDs\&lt;name&gt;.wav from the startup folder and silently does nothing if the file
    ''' is missing. "BG" returns at once, while "Wait" blocks the UI thread until the sound ends.
    ''' Any other mode plays nothing.
    ''' </summary>
    Public Sub PlaySound(ByVal SoundName As String, ByVal Sposob As String)

        Dim MySoundFilesDir As String = Application.StartupPath & "\SOUNDs\" & SoundName & ".wav"
        If IO.File.Exists(MySoundFilesDir) Then
            If Sposob = "BG" Then My.Computer.Audio.Play(MySoundFilesDir, AudioPlayMode.Background)
            If Sposob = "Wait" Then My.Computer.Audio.Play(MySoundFilesDir, AudioPlayMode.WaitToComplete)
        End If

    End Sub

    ''' <summary>
    ''' Shows the position as "Left_Top", for example "120_45", whenever the frame moves.
    ''' </summary>
    Private Sub ФотоКартКан_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ElClock_lbl.Text = Me.Left.ToString & "_" & Me.Top.ToString
    End Sub


    ''' <summary>
    ''' Below the threshold, only the frame's own bounds are captured. At or above it, the
    ''' configured zone is used. If several zone options are checked, the last one tested wins
    ''' (whole screen, then working area, then view). If none is checked, the empty rectangle makes
    ''' the Bitmap constructor throw, and the Catch logs the failure.
    ''' </summary>
    Public Sub ScreenShot(ByVal Прикреплять As Boolean)
        Dim ОбластьСнимка As Rectangle

        Dim ПапкаОтчётовСкриншот As String = (Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000"))
        If Not IO.Directory.Exists(ПапкаОтчётовСкриншот) Then
            IO.Directory.CreateDirectory(ПапкаОтчётовСкриншот)
        End If

        If StaticFrameRaz >= RazDoSrabotki Then
            If Настр.ZonaProsmotra_T4k.Checked = True Then ОбластьСнимка = Prosmotr.Bounds
            If Настр.ZonaWorking_T4k.Checked = True Then ОбластьСнимка = My.Computer.Screen.WorkingArea
            If Настр.ZonaWholeScreen_T4k.Checked = True Then ОбластьСнимка = My.Computer.Screen.Bounds
        Else
            ОбластьСнимка = Bounds
        End If

        ' Both objects start as Nothing so that the Finally block can dispose whichever of them
        ' was created.
        Dim bmp As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Try

            bmp = New Bitmap(ОбластьСнимка.Width, ОбластьСнимка.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

            g = Graphics.FromImage(bmp)

            ' Copies the screen region into the bitmap's top-left corner, one-to-one in size.
            g.CopyFromScreen(ОбластьСнимка.X, ОбластьСнимка.Y, 0, 0, ОбластьСнимка.Size, CopyPixelOperation.SourceCopy)

            ' Colons in the time are replaced because they are not allowed in file names, giving
            ' "HH-mm-ss    topic.png". Backslashes are then changed to the platform's directory
            ' separator.
            bmp.Save(Replace(ПапкаОтчётовСкриншот & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png", "\", IO.Path.DirectorySeparatorChar))

            If Прикреплять = True Then Фест.СкриныДляEmail.Add(ПапкаОтчётовСкриншот & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png")

        Catch ex As Exception
            ЗаписВотчётт(ВремяОтчёта & "        " & ChanalName_lbl.Text & "    Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
            ' Exit Sub inside Catch still runs the Finally block, but it skips the counter update
            ' and shutter sound below.
            Exit Sub
        Finally
            If g IsNot Nothing Then g.Dispose()
            If bmp IsNot Nothing Then bmp.Dispose()
        End Try


        Настр.KolvoSnyatuh_Lbl.Text = Настр.NumberPP - 10
        Настр.ScreenShot_кн.Image = My.Resources.Film22_16

        ' The shutter sound plays only when its option is on and it is not night. A DodgerBlue
        ' ДеньНочь_кн marks night, as in StartPictureControl.
        If Настр.FotoZatvorSnd_V.Checked = True And Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue Then PLRs.PlaySound2("Zatvor", "BG")

    End Sub

    ''' <summary>
    ''' For each row that has both times set and whose Канал equals this form's Text, the current
    ''' "HH:mm" is compared with Откл and then with Вкл. If both times are equal, the channel ends
    ''' up started. A timer firing several times within the matching minute repeats the action on
    ''' each tick.
    ''' </summary>
    Private Sub Расписание_Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim СтрокаРасписания, ВыполнятьВключение, ВыполнятьВыключение, ТекВремя As String
        ВыполнятьВключение = "" : ВыполнятьВыключение = "" : ТекВремя = ""
        ТекВремя = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00")

        For Индекс_nChnl As Short = 0 To Настр.СписокКаналов.Rows.Count - 1
            ' Empty cells and Nothing cells both compare equal to "" here, so rows without a
            ' complete schedule are skipped.
            If Настр.СписокКаналов("Вкл", Индекс_nChnl).Value <> "" And Настр.СписокКаналов("Откл", Индекс_nChnl).Value <> "" Then
                СтрокаРасписания = Настр.СписокКаналов("Канал", Индекс_nChnl).Value : ВыполнятьВключение = Настр.СписокКаналов("Вкл", Индекс_nChnl).Value : ВыполнятьВыключение = Настр.СписокКаналов("Откл", Индекс_nChnl).Value
                If Me.Text = СтрокаРасписания Then
                    If ТекВремя = ВыполнятьВыключение Then
                        ' A scheduled stop hides the frame and gives it a grey look, then logs the
                        ' time with seconds.
                        StopPictureControl()
                        Hide()
                        BackColor = Color.Gray
                        ChanalName_lbl.BackColor = BackColor
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & СтрокаРасписания & "    Контр.карт. ВЫКЛючен по расписанию")
                    End If
                    If ТекВремя = ВыполнятьВключение Then
                        StartPictureControl()
                        ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                        ЗаписВотчётт(ВремяОтчёта & "        " & СтрокаРасписания & "    Контр.карт. ВКЛючен по расписанию")
                    End If
                End If
            End If

        Next
    End Sub


    ''' <summary>
    ''' Buffers report lines that could not be written, so they go out together with the next
    ''' successful write.
    ''' </summary>
    Dim ReportMsg As String
    ''' <summary>
    ''' Appends to Отчёты\dd.MM.yyyy.txt, a file that sits beside the per-day screenshot folders
    ''' rather than inside them. The "00" year format is a minimum digit count, so a four-digit year
    ''' stays four digits.
    ''' </summary>
    Private Sub ЗаписВотчётт(ByVal Soobsh As String)
        Dim ПапкаОтчётов As String = (Application.StartupPath & "\" & "Отчёты\")
        Dim ПапкаФАйлотчёта As String
        If Not IO.Directory.Exists(ПапкаОтчётов) Then MkDir(ПапкаОтчётов)

        If ReportMsg = "" Then ReportMsg = Soobsh Else ReportMsg = ReportMsg & vbNewLine & Soobsh

        ПапкаФАйлотчёта = ПапкаОтчётов & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "00") & ".txt"


        ' File number 41 is fixed, so it is closed first in case it was left open. The empty Catch
        ' swallows write errors, and ReportMsg then keeps its lines for the next call.
        Try
            FileClose(41)
            FileOpen(41, ПапкаФАйлотчёта, OpenMode.Append)
            PrintLine(41, ReportMsg)
            FileClose(41)
            ReportMsg = ""
        Catch
        End Try
        FileClose(41)
    End Sub


    ''' <summary>
    ''' Close only hides the frame. The form and its settings stay in memory.
    ''' </summary>
    Private Sub Close_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_кн.Click
        Hide()
    End Sub
End Class
