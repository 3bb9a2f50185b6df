' Loads one day's event log file into the Tabl_Ot4et grid and filters it by channel and event. It
' also lets the user drag, resize and send this frameless report window to the tray. Every load
' path (Load, the Today button, a calendar pick, the refresh button) sets the shared Datta date
' string, refills the grid and then reapplies ВыборкаПоКАНАЛУ and ВыборкаПоСОБЫТИЮ, so the filters
' follow each fresh fill. LastN is shared by the full reader and the append reader and counts the
' file lines already turned into rows. The window's place and size, the two filter texts and two
' checkboxes round-trip through a key=value INI file that SaveNastrOt4eta writes and FromFormINI
' reads.
Option Explicit On

Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

#Region "VISIBLE ПАНЕЛИ"
    ''' <summary>
    ''' Ends a drag, since Moving is cleared on left-button release. When the screen-edge guard in
    ''' Настр is on, it pulls the form back inside the working area of the screen that holds it,
    ''' playing a sound for each corrected side. Right and bottom are checked last, so for a form
    ''' larger than the working area they set its final place. Example: working-area bottom 1080,
    ''' form height 300, Top 900: 900 &gt; 780, so Top becomes 780.
    ''' </summary>
    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            Moving = False

        End If


        '======================ЗАЩИТА ОТ ВЫХОДА ЗА ЭКРАН
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
            'ЗАЩИТА ОТ ВЫХОДА ЗА ЭКРАН СЛЕВА
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then
                Me.Left = wa.Left

                Vshick()
            End If


            'ЗАЩИТА ОТ ВЫХОДА ЗА ЭКРАН НАВЕРХУ
            If Me.Top < wa.Top Then
                Me.Top = wa.Top
                Vshick()
            End If

            'ЗАЩИТА ОТ ВЫХОДА ЗА ЭКРАН вниз
            If Me.Top > wa.Bottom - Me.Height Then
                Me.Top = wa.Bottom - Me.Height
                Vshick()
            End If

            'ЗАЩИТА ОТ ВЫХОДА ЗА ЭКРАН СПРАВА
            If Me.Left > wa.Right - Me.Width Then
                Me.Left = wa.Right - Me.Width
                Vshick()
            End If
        End If
    End Sub

    Private Sub Vshick()
        PLRs.PlaySound3("Vshick", "BG")
    End Sub

#Region "ИЗМЕНЕНИЕ РАЗМЕРА ФОРМЫ"
    ''' <summary>
    ''' The four age_* strips are the 1-pixel borders laid out by Рамка, and dragging one resizes
    ''' the form. For the top strip, the bottom edge NIZ is stored at press so the top can move
    ''' while the bottom stays put.
    ''' </summary>
    Private Sub age_TT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_TT.MouseDown
        NIZ = Me.Top + Me.Height
        If e.Button = MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub
    ''' <summary>
    ''' The strip is one pixel high, so the press lands at e.Y = 0 and BarY is 0. Dragging 5 pixels
    ''' up gives e.Y = -5, so Height grows by 5, and Top = NIZ - Height moves the top up by those 5
    ''' while the bottom stays at NIZ.
    ''' </summary>
    Private Sub age_TT_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_TT.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Height = Me.Height - e.Y - BarY
            Me.Top = NIZ - Me.Height
        End If
    End Sub

    '================== age_BB   =================
    Private Sub age_BB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_BB.MouseDown
        If e.Button = MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y

        End If
    End Sub
    ''' <summary>
    ''' Bottom strip: only Height changes and Top stays, so the bottom edge follows the pointer by
    ''' e.Y - BarY.
    ''' </summary>
    Private Sub age_BB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_BB.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Height = Me.Height + e.Y - BarY
        End If

    End Sub

    '================== age_LL   =================
    Private Sub age_LL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_LL.MouseDown
        ПРАВО = Me.Left + Me.Width
        If e.Button = MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y

        End If
    End Sub
    ''' <summary>
    ''' Mirror of the top strip on the x axis. ПРАВО, the right edge saved at press, stays fixed,
    ''' and Left is recomputed after the width changes.
    ''' </summary>
    Private Sub age_LL_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_LL.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Width = Me.Width - e.X - BarX
            Me.Left = ПРАВО - Me.Width
        End If
    End Sub

    '================== age_RR   =================
    Private Sub age_RR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_RR.MouseDown
        If e.Button = MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y

        End If
    End Sub

    ''' <summary>
    ''' Right strip: the width grows or shrinks by the pointer's offset from the press point, and
    ''' Left is untouched.
    ''' </summary>
    Private Sub age_RR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_RR.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Width = Me.Width + e.X - BarX
        End If
    End Sub
#End Region

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me_Resize()
    End Sub

    ''' <summary>
    ''' Keeps the border strips on the edges and stretches the grid down to just above Kanal_CB. The
    ''' height formula reduces to Kanal_CB.Top - Tabl_Ot4et.Top - 2. With the grid top at 40 and the
    ''' combo top at 400, the grid is 358 high.
    ''' </summary>
    Private Sub Me_Resize()
        'РАМКА
        Рамка()
        Tabl_Ot4et.Height = Me.Height - Tabl_Ot4et.Top - (Me.Height - Kanal_CB.Top) - 2
    End Sub

    ''' <summary>
    ''' Lays the four strips along the edges, each 1 pixel thick and as long as its side of the
    ''' form. They are then brought to the front so they sit above the grid and other controls and
    ''' receive the mouse at the edge.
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
    End Sub

    ''' <summary>
    ''' Sends the form to the tray: it passes the handle to ShowWindow, hides the form and shows
    ''' NotifyIconn. NotifyIconn_клк reverses these steps and hides the icon again.
    ''' </summary>
    Private Sub ToTray_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTray_кн.Click
        Focus_Out()
        PLRs.PlaySound("Vshick", "BG")
        ShowWindow(Me.Handle, 6)
        Me.Hide()
        NotifyIconn.Visible = True    'в трэй

    End Sub

    Private Sub NotifyIconn_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIconn.Click
        PLRs.PlaySound("Vshick", "BG")
        ShowWindow(Me.Handle, 9)
        Me.Show()
        Me.BringToFront()
        NotifyIconn.Visible = False

    End Sub

    ''' <summary>
    ''' The tray icon's tooltip copies the form caption on each hover, so a caption change shows up
    ''' there.
    ''' </summary>
    Private Sub NotifyIconn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIconn.MouseMove
        NotifyIconn.Text = Me.Text

    End Sub

    ''' <summary>
    ''' Unlike the tray button, this leaves the form shown and shows no tray icon.
    ''' </summary>
    Private Sub Svernut_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles Svernut_кн.Click
        Focus_Out()
        PLRs.PlaySound("Vshick", "BG")
        ShowWindow(Me.Handle, 6)
    End Sub

    ''' <summary>
    ''' Hides Duty_PB on the SCREENs form before closing this one.
    ''' </summary>
    Private Sub Off_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles Off_кн.Click
        PLRs.PlaySound("Vshick", "BG")
        SCREENs.Duty_PB.Visible = False
        Me.Close()
        Me.Dispose()
        Focus_Out()
    End Sub

    Private Sub Me_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
    End Sub

#End Region

    ''' <summary>
    ''' The order matters here. FromFormINI sets the Kanal_CB and Sobitie_CB texts before the grid
    ''' is filled for today and the two filters run, so the saved filters apply to the first view.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName & "  Отчёт"
        Datta = Now.Date.ToShortDateString
        FromFormINI()
        ВесьТХТвтаблицу(Datta)
        ВыборкаПоКАНАЛУ(sender, e)
        ВыборкаПоСОБЫТИЮ(sender, e)
        AnotherDate_Lbl.Text = "Сегодня" : AnotherDate_Lbl.ForeColor = Color.LimeGreen

        'УСТАНОВИТЬ ФОКУС НА ЯЧЕЙКУ ПОСЛЕДНЕГО СОБЫТИЯ
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", Tabl_Ot4et.RowCount - 1) : Catch : End Try
        ' Moving CurrentCell to the last row's Событие cell scrolls the grid to the newest event.
        ' The Try covers an empty grid, where row index -1 throws. ClearSelection then drops the
        ' highlight without moving the scroll position.
        Tabl_Ot4et.ClearSelection()
        PickDate_Clndr.Hide()

        ' This placeholder text is set after ВесьТХТвтаблицу has already decided whether the label
        ' is visible, and it does not change that visibility.
        NoOt4etFile_lbl.Text = "Отчёта на данную дату" & vbCrLf & "не существует"

        '========= ЧАСЫ =========
        ElClock_lbl.BringToFront()

        '======== КАРТИНКА и кн ЗАКРЫТЬ =========
        PB.Left = 1
        ' PB and Close_кн are placed at the grid's top-left, 2 pixels below its top edge, and
        ' brought in front of the grid.
        PB.Top = Tabl_Ot4et.Top + 2
        Close_кн.Top = PB.Top + 2

        PB.BringToFront()
        Close_кн.BringToFront()

        End_кн_клк(sender, e)
        Focus_Out()
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The auto-refresh timer runs only while АвтоОбновлТаблОтчёта_V is checked and the window
        ' is in Normal state. The same test runs again whenever the checkbox changes.
        If АвтоОбновлТаблОтчёта_V.Checked = True And Me.WindowState = FormWindowState.Normal Then
            ОбновлОтчёта_тмр.Start()
        Else : ОбновлОтчёта_тмр.Stop()
        End If

    End Sub

    Private Sub АвтоОбновлТаблОтчёта_V_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles АвтоОбновлТаблОтчёта_V.CheckedChanged
        If АвтоОбновлТаблОтчёта_V.Checked = True And Me.WindowState = FormWindowState.Normal Then
            ОбновлОтчёта_тмр.Start()
        Else : ОбновлОтчёта_тмр.Stop()
        End If
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ОбновлОтчёта_тмр.Stop()
    End Sub

    ''' <summary>
    ''' Runs the same fill-and-filter sequence as Load but does not reread the INI, so the filter
    ''' texts stay as the user left them.
    ''' </summary>
    Public Sub Today_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles Today_кн.Click    'Кнопка СЕГОДНЯ - открытие таблицы Отчёт за текущую дату
        Datta = Now.Date.ToShortDateString
        ВесьТХТвтаблицу(Datta)
        ВыборкаПоКАНАЛУ(sender, e)
        ВыборкаПоСОБЫТИЮ(sender, e)

        AnotherDate_Lbl.Text = "Сегодня" : AnotherDate_Lbl.ForeColor = Color.LimeGreen

        PickDate_Clndr.Hide()

        'УСТАНОВИТЬ ФОКУС НА ЯЧЕЙКУ ПОСЛЕДНЕГО СОБЫТИЯ
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", Tabl_Ot4et.RowCount - 1) : Catch : End Try
        Tabl_Ot4et.ClearSelection()

        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    Private Sub ОбновитьТаблицу_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles ОбновитьТаблицу_кн.Click
        Try    'ЗАПОМНИНАЮ НОМЕР СТРОКИ В ОТЧЁТЕ ПЕРЕД ОБНОВЛЕНИЕМ ДЛЯ ВОЗВРАТА В НЕЙ КУРСОРА
            ' CurrentCell is Nothing on an empty or unselected grid, and the Try then leaves StrN
            ' unchanged.
            StrN = Tabl_Ot4et.CurrentCell.RowIndex
        Catch
        End Try
        СкрытьНеконкретные_ЛКн.Text = "•"       'ОПОВЕШЕНИЕ В ЗАГОЛОВКЕ ТАБЛИЦЫ ОБ АКТИВ.ФИЛЬТРЕ
        СкрытьДействия_ЛКн.Text = "•"          'ОПОВЕШЕНИЕ В ЗАГОЛОВКЕ ТАБЛИЦЫ ОБ АКТИВ.ФИЛЬТРЕ

        FromFormINI()            'ПЕРЕЧИТЫВАНИЕ НАСТРОЕК ДЛЯ ОБНОВЛЕНИЯ ТАБЛИЦЫ ОТЧЁТА

        ' Resetting LastN and clearing the rows makes the append below reread the whole file of
        ' the date on show.
        LastN = 0
        Tabl_Ot4et.Rows.Clear()
        ДополнитьТаблицуОтчёта(Datta)

        ВыборкаПоКАНАЛУ(sender, e)   'Повторение выборки
        ВыборкаПоСОБЫТИЮ(sender, e)   'Повторение выборки

        PickDate_Clndr.Hide()

        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' The calendar choice becomes the shared Datta. The label reads "Сегодня" in green when the
    ''' pick equals today's short date string, and otherwise shows the date in orange-red.
    ''' </summary>
    Private Sub PickDate_Clndr_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles PickDate_Clndr.DateChanged   'Выбор даты в календаре
        Datta = PickDate_Clndr.SelectionStart.ToShortDateString
        ВесьТХТвтаблицу(Datta)
        ВыборкаПоКАНАЛУ(sender, e)
        ВыборкаПоСОБЫТИЮ(sender, e)
        If Datta = Now.Date.ToShortDateString Then
            AnotherDate_Lbl.Text = "Сегодня" : AnotherDate_Lbl.ForeColor = Color.LimeGreen
        Else : AnotherDate_Lbl.Text = Datta : AnotherDate_Lbl.ForeColor = Color.OrangeRed
        End If


        'УСТАНОВИТЬ ФОКУС НА ЯЧЕЙКУ ПОСЛЕДНЕГО СОБЫТИЯ
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", Tabl_Ot4et.RowCount - 1) : Catch : End Try
        Tabl_Ot4et.ClearSelection()

        PickDate_Clndr.Hide()

        Focus_Out()
    End Sub

#Region "INI - Настройки table_otchet"

    ''' <summary>
    ''' Reads the form's INI line by line through VB file number 31, which is closed first in case
    ''' it was left open. Each key sets one control or form property. The "True"/"False" values
    ''' written by the save handler convert back to Boolean implicitly. If a value fails to convert,
    ''' the exception ends the loop, so later lines are skipped and earlier ones stay applied. A
    ''' missing file shows a message and leaves the designer defaults.
    ''' </summary>
    Public Sub FromFormINI()
        Dim strings, ПУТЬ_ФАЙЛА_INI As String
        Dim SplitedIN() As String = New String(1) {}

        ПУТЬ_ФАЙЛА_INI = Application.StartupPath & "\Настройки\НастрОтчёта.ini"
        If Not System.IO.File.Exists(ПУТЬ_ФАЙЛА_INI) Then
            MessageBox.Show("Файла INI настроек формы отчёта" & vbCrLf & ПУТЬ_ФАЙЛА_INI & vbCrLf &
            "не существует." & vbCrLf & "Форма отчёта будет настроена по умолчанию.",
            Application.ProductName)
            Exit Sub
        End If
        Try
            FileClose(31)
            FileOpen(31, ПУТЬ_ФАЙЛА_INI, OpenMode.Input)
            While Not EOF(31)
                strings = LineInput(31)
                ' Splitting at the first "=" only keeps a value containing "=" whole. Keys not
                ' listed below are ignored, including the blank separator line.
                SplitedIN = strings.Split(New [Char]() {"="c}, 2)
                If strings.StartsWith("ТаблОтчётов Top=") Then
                    Me.Top = CInt(SplitedIN(1))
                    ' Mono centres a CenterScreen form after Load: the saved place must win.
                    Me.StartPosition = FormStartPosition.Manual

                ElseIf strings.StartsWith("ТаблОтчётов Left=") Then
                    Me.Left = CInt(SplitedIN(1))

                ElseIf strings.StartsWith("ТаблОтчётов Width=") Then
                    Me.Width = CInt(SplitedIN(1))

                ElseIf strings.StartsWith("ТаблОтчётов Height=") Then
                    Me.Height = CInt(SplitedIN(1))

                ElseIf strings.StartsWith("Канал=") Then
                    Kanal_CB.Text = SplitedIN(1)

                ElseIf strings.StartsWith("Событие=") Then
                    Sobitie_CB.Text = SplitedIN(1)

                ElseIf strings.StartsWith("Использовать быстрый просмотр=") Then
                    ИспБыстрПросмотр_V.Checked = SplitedIN(1)

                ElseIf strings.StartsWith("Автообновление отчёта=") Then
                    АвтоОбновлТаблОтчёта_V.Checked = SplitedIN(1)

                End If
            End While

        Catch
            FileClose(31)
        End Try
        FileClose(31)
    End Sub

    ''' <summary>
    ''' Writes the same keys FromFormINI reads, one per line, with a blank line between the window
    ''' group and the filter group, and checkbox states as True/False. Output mode replaces any
    ''' existing file. The file number comes from FreeFile, and on error the file is closed and a
    ''' message box is shown.
    ''' </summary>
    Private Sub SaveNastrOt4eta_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveNastrOt4eta_кн.Click
        Dim Soxr As Byte = FreeFile()

        PLRs.PlaySound2("Vshick", "BG")
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Настройки") Then
            IO.Directory.CreateDirectory(Trim(Application.StartupPath) & "\Настройки")
        End If

        Try
            FileOpen(Soxr, Application.StartupPath & "\Настройки\НастрОтчёта.ini", OpenMode.Output)
            PrintLine(Soxr, "ТаблОтчётов Top=" & Me.Top)
            PrintLine(Soxr, "ТаблОтчётов Left=" & Me.Left)
            PrintLine(Soxr, "ТаблОтчётов Width=" & Me.Width)
            PrintLine(Soxr, "ТаблОтчётов Height=" & Me.Height)
            PrintLine(Soxr, "")                                                 'ЗАПИСЬ ПУСТОЙ СТРОКИ В файл ТХТ
            PrintLine(Soxr, "Канал=" & Kanal_CB.Text)
            PrintLine(Soxr, "Событие=" & Sobitie_CB.Text)
            PrintLine(Soxr, "Использовать быстрый просмотр=" & ИспБыстрПросмотр_V.Checked)
            PrintLine(Soxr, "Автообновление отчёта=" & АвтоОбновлТаблОтчёта_V.Checked)
            FileClose(Soxr)
        Catch
            FileClose(Soxr)
            MsgBox("Ошибка сохранения настроек формы отчёта.", MsgBoxStyle.OkOnly, Me.ProductName)
        End Try

        PickDate_Clndr.Hide()
        Focus_Out()
    End Sub
#End Region

#Region "TXT -> table"
    ''' <summary>
    ''' Full reload of one day: it clears the grid, resets LastN and reads Отчёты\&lt;Datta&gt;.txt
    ''' beside the executable using the system default encoding. Datta is the culture's short date
    ''' string, so the file name follows that format. After the loop LastN holds the file's line
    ''' count, which ДополнитьТаблицуОтчёта uses as its starting line.
    ''' </summary>
    Public Sub ВесьТХТвтаблицу(ByVal Datta As String)
        Dim Soxr As Byte = FreeFile()

        Dim ФайлОтчёта As String = Application.StartupPath & "\Отчёты\" & Datta & ".txt"
        Tabl_Ot4et.Rows.Clear()
        LastN = 0

        DlitAvarii_lbl.Text = "00:00:00"
        NoOt4etFile_lbl.Text = ""
        NoOt4etFile_lbl.Visible = False

        Try
            ' With no file for the date, the message label is shown, and the picture box is hidden
            ' and its image cleared.
            If Not System.IO.File.Exists(ФайлОтчёта) Then
                NoOt4etFile_lbl.Text = "Отчёта на  " & Datta & vbCrLf & "не существует"
                NoOt4etFile_lbl.Visible = True
                PB.ImageLocation = ""
                PB.Visible = False
            Else
                Dim Строка_ТХТ, Строки_ТХТ() As String
                Строка_ТХТ = ""
                Строки_ТХТ = System.IO.File.ReadAllLines(ФайлОтчёта, System.Text.Encoding.Default)
                If LastN >= Строки_ТХТ.Length Then
                    Tabl_Ot4et.Rows.Clear()
                    LastN = 0    'ОБНУЛЕНИЕ СЧЕТЧИКА СЧИТАННЫХ ДЛЯ ПЕРЕЧИТЫВАНИЯ С 1-Й СТРОКИ
                End If
                For n As Integer = LastN To Строки_ТХТ.Length - 1
                    Строка_ТХТ = Строки_ТХТ(n)
                    Строка_ТХТ = Replace(Строка_ТХТ, "•", vbCr)
                    If Not Строка_ТХТ = "" Then    'ПРОПУСК пустых строк
                        ' Each nonblank line holds four fields separated by four spaces, filling
                        ' the grid's first four columns in order. A line with fewer than four
                        ' fields throws IndexOutOfRange, which the Catch below reports; rows added
                        ' before it remain.
                        Tabl_Ot4et.Rows.Add((Split(Строка_ТХТ, "    "))(0), (Split(Строка_ТХТ, "    "))(1), (Split(Строка_ТХТ, "    "))(2), (Split(Строка_ТХТ, "    "))(3))
                    End If
                Next
                LastN = Строки_ТХТ.Length
            End If

        Catch exep As Exception
            ' Errors go to the Tablo_Fn board, which is closed and reshown, sized to its label,
            ' and put on top when ПЭсерфинг_V is checked. The message is also copied into
            ' Настр.Табло_Em.
            Tablo_Fn.Close()
            Tablo_Fn.Tablo_lbl.Text = "ВесьТХТвтаблицу: " & exep.Message.ToString
            Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
            Tablo_Fn.Show()
            If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()
            Настр.Табло_Em.Text = "ВесьТХТвтаблицу: " & exep.Message
        End Try
    End Sub

    Private Sub ДополнитьТаблицуОтчёта(ByVal Datta As String)
        Dim Soxr As Byte = FreeFile()

        Dim ФайлОтчёта As String = Application.StartupPath & "\Отчёты\" & Datta & ".txt"

        DlitAvarii_lbl.Text = "00:00:00"
        NoOt4etFile_lbl.Text = ""
        NoOt4etFile_lbl.Visible = False

        Try
            If Not System.IO.File.Exists(ФайлОтчёта) Then
                NoOt4etFile_lbl.Text = "Отчёта на  " & Datta & vbCrLf & "не существует"
                NoOt4etFile_lbl.Visible = True
            Else
                Dim Строка_ТХТ, Строки_ТХТ() As String
                Строка_ТХТ = ""
                Строки_ТХТ = System.IO.File.ReadAllLines(ФайлОтчёта, System.Text.Encoding.Default)
                If LastN > Строки_ТХТ.Length Then
                    Tabl_Ot4et.Rows.Clear()
                    LastN = 0    'ОБНУЛЕНИЕ СЧЕТЧИКА СЧИТАННЫХ ДЛЯ ПЕРЕЧИТЫВАНИЯ С 1-Й СТРОКИ
                End If
                For n As Integer = LastN To Строки_ТХТ.Length - 1
                    Строка_ТХТ = Строки_ТХТ(n)
                    Строка_ТХТ = Replace(Строка_ТХТ, "•", vbCr)
                    If Not Строка_ТХТ = "" Then    'ПРОПУСК пустых строк
                        Tabl_Ot4et.Rows.Add((Split(Строка_ТХТ, "    "))(0), (Split(Строка_ТХТ, "    "))(1), (Split(Строка_ТХТ, "    "))(2), (Split(Строка_ТХТ, "    "))(3))
                    End If
                Next
                LastN = Строки_ТХТ.Length
            End If

        Catch exep As Exception
            NoOt4etFile_lbl.Text = "Ошибка обновления отчёта:" & vbCrLf & exep.Message
            NoOt4etFile_lbl.Visible = True
        End Try
    End Sub

#End Region

    ' The list is filled on MouseDown, before it opens: Mono raises no MouseClick for a ComboBox.
    Private Sub Kanal_CB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Kanal_CB.MouseDown
        ОбновлОтчёта_тмр.Stop()
        ' Opening either filter list stops the auto-refresh timer, and in this file only Me_Shown
        ' and the checkbox handler start it again. The list is rebuilt each time: two fixed
        ' choices, then each distinct nonempty Канал value from every grid row, in row order.
        Dim УжеВСписке As Boolean = False
        Kanal_CB.Items.Clear()
        Kanal_CB.Items.Add("ВСЕ каналы")
        Kanal_CB.Items.Add("ТОЛЬКО каналы")

        Dim KANAL As String
        For n As Integer = 0 To Tabl_Ot4et.Rows.Count - 1
            KANAL = Tabl_Ot4et("Канал", n).Value
            If Not KANAL = "" Then
                УжеВСписке = False
                ' The duplicate check also covers the two fixed items, so a channel named like one
                ' of them is not added twice.
                For Each s In Kanal_CB.Items
                    If s = KANAL Then УжеВСписке = True
                Next
                If Not УжеВСписке Then
                    Kanal_CB.Items.Add(KANAL)
                End If
            End If
        Next
        PickDate_Clndr.Hide()
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' The event list is fixed: unlike the channel list, none of its items come from the grid, so
    ''' its choices are the same whatever day is loaded.
    ''' </summary>
    Private Sub Sobitie_CB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Sobitie_CB.MouseDown
        ОбновлОтчёта_тмр.Stop()
        Dim УжеВСписке As Boolean = False
        Sobitie_CB.Items.Clear()
        Sobitie_CB.Items.Add("ВСЕ события")
        Sobitie_CB.Items.Add("ТОЛЬКО события")

        Sobitie_CB.Items.Add("Исключить снимки фотоотчёта")
        Sobitie_CB.Items.Add("Замёрз КОНКРЕТНО")
        Sobitie_CB.Items.Add("Замёрз КОНКРЕТНО  &  нет Fn")
        Sobitie_CB.Items.Add("Все ЗАМЕРЗания")
        Sobitie_CB.Items.Add("нет Fn")
        Sobitie_CB.Items.Add("нет Fn предв")
        Sobitie_CB.Items.Add("Все нет Fn")
        Sobitie_CB.Items.Add("ОТТАЯЛ")
        Sobitie_CB.Items.Add("Нет ЗВУКА")
        Sobitie_CB.Items.Add("Звук ВОССТАНОВЛЕН")
        Sobitie_CB.Items.Add("Программа ОТКРЫТА")
        Sobitie_CB.Items.Add("Программа ЗАКРЫТА")
        Sobitie_CB.Items.Add("Контроль всех каналов  ЗАПУЩЕН")
        Sobitie_CB.Items.Add("Контроль всех каналов  ОСТАНОВЛЕН")
        Sobitie_CB.Items.Add("Контроль Fn  ВКЛючен")
        Sobitie_CB.Items.Add("Контроль Fn  ВЫКЛючен")
        Sobitie_CB.Items.Add("Контр.карт. ВКЛ")
        Sobitie_CB.Items.Add("Контр.карт. ВЫКЛ")
        Sobitie_CB.Items.Add("ВКЛ-ВЫКЛ по расписанию")
        Sobitie_CB.Items.Add("Звуковое оповещение")
        Sobitie_CB.Items.Add("Кнопка ОБНОВИТЬ")
        Sobitie_CB.Items.Add("Периодич.фотоотчёт")
        Sobitie_CB.Items.Add("Снимки вручную кнопкой")
        Sobitie_CB.Items.Add("Все СНИМКИ")

        PickDate_Clndr.Hide()
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

End Class
