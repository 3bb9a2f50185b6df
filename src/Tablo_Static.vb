' A small window that shows a label, which the user can drag with the mouse or nudge with the
' arrow keys, and whose position is saved to and read from Ст.ini. MouseDown stores the grab point
' in BarX/BarY, MouseMove shifts the form by the pointer's offset from that point, and MouseUp can
' push the form back inside its screen's working area. Load sizes the form to the label and places
' it from the options on the Настр form. Shown can start a timer that closes the window later, and
' a double-click or the close button closes it at once.
Option Strict Off
Public Class Tablo_Static
    Const WM_NCHITTEST As Integer = &H84
    Const HTCAPTION As Integer = 2
    ''' <summary>
    ''' These are untyped Object fields. They hold the pointer position inside the label at the
    ''' moment the left button was pressed.
    ''' </summary>
    Public BarX, BarY
    ''' <summary>
    ''' Every hit test on the form answers HTCAPTION, so dragging the form's own surface moves it as
    ''' if it were a title bar. Drags that start on Tablo_lbl are handled by the mouse events below.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_NCHITTEST Then
            m.Result = HTCAPTION
        Else : MyBase.WndProc(m)
        End If
    End Sub
    Private Sub Tablo_lbl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tablo_lbl.MouseDown
        Me.Focus() ' the frame's keys reach it after a click, also under Mono
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X 'при нажатии левой кнопки запоминаем координаты  
            BarY = e.Y
        End If
    End Sub
    Private Sub FZ_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tablo_lbl.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X and e.Y are label coordinates, and the label moves with the form, so e - Bar is
            ' the pointer's shift since the last move. Pressed at y=10 and now at y=15, the form
            ' moves down 5 and the pointer is back at y=10 in the label.
            Me.Top = Me.Top + e.Y - BarY 'при перемещении с нажатой левой кнопкой изменяем координаты формы  
            Me.Left = Me.Left + e.X - BarX
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tablo_lbl.MouseUp, MyBase.MouseUp
        ' Each edge is checked on its own, and each correction plays the sound, so a corner
        ' correction plays it twice.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
            If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
            ' Clamps to its screen's working area: with a height of 1040 and a banner of
            ' 41, Top stays at 999 or less.
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
        End If
    End Sub
    Private Sub Vshick()
        PLRs.PlaySound3("Vshick", "BG")
    End Sub
    Private Sub Tablo_Static_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = Tablo_lbl.Width
        Me.Height = Tablo_lbl.Height

        ' The three placement options are applied in this order, so if several are checked the
        ' last one wins. The screen-corner option subtracts twice the height, which leaves a gap
        ' one banner high above the bottom of the primary working area.
        If Настр.ScreenCorner_T4k.Checked = True Then
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width : Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height * 2
        End If
        If Настр.ProgCorner_T4k.Checked = True Then
            Me.Left = Фест.Left + 4 : Me.Top = Фест.Top + Фест.Height - Me.Height * 2 - 6
        End If
        If Настр.Пользовательские_T4k.Checked = True Then
            ' Option Strict Off lets the label text be converted to Integer here; text that is not
            ' a number throws.
            Me.Left = Настр.СтLeft_Л.Text : Me.Top = Настр.СтTop_Л.Text
        End If

        Me.BringToFront()
        Tablo_lbl.BringToFront()
        ' The extra 4 pushes the button past the label's right edge. TextChanged later places it
        ' again without that offset.
        Close_кн.Left = Tablo_lbl.Width - Close_кн.Width + 4 : Close_кн.BringToFront()
    End Sub

    Private Sub Tablo_lbl_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tablo_lbl.DoubleClick, MyBase.DoubleClick, Close_кн.Click
        ФЗ.Hide()
        If ФЗ.BackColor = Color.Red Then
            My.Computer.Audio.Stop() : ФЗ.BackColor = Color.Gray : ФЗ.Visible = False
        End If
        Фест.НазвКанала_Л.ForeColor = Color.LimeGreen
        Me.Close() : Me.Dispose()
    End Sub
    Private Sub Prosmotr_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each arrow key moves the form by one pixel. S saves the position, Q reloads it, and each
        ' of these plays a click.
        If e.KeyCode = Keys.Left Then Me.Left = Me.Left - 1 : Pic()
        If e.KeyCode = Keys.Right Then Me.Left = Me.Left + 1 : Pic()
        If e.KeyCode = Keys.Down Then Me.Top = Me.Top + 1 : Pic()
        If e.KeyCode = Keys.Up Then Me.Top = Me.Top - 1 : Pic()
        If e.KeyCode = Keys.S Then SaveNastr() : Pic()

        If e.KeyCode = Keys.Q Then NastrFromINI() : Pic()
    End Sub
    Private Sub SaveNastr()
        Dim route As String = Application.StartupPath & "\Настройки\Ст.ini"
        If My.Computer.FileSystem.FileExists(route) Then  'файл существует
            ' Deleting the file first and then appending leaves exactly the two lines written
            ' below. FileClose(111) releases the file number in case it is still open.
            Kill(route) 'если файл существует, то удаляем его, чтобы не было двух одинаковых строк
        End If
        FileClose(111)
        FileOpen(111, route, OpenMode.Append)  'создаем и открываем файл
        PrintLine(111, "СтTop=" & Me.Top.ToString) ' Пишем в только что созданный файл строку
        PrintLine(111, "СтLeft=" & Me.Left.ToString) ' Пишем в только что созданный файл строку
        Настр.СтTop_Л.Text = Me.Top.ToString
        Настр.СтLeft_Л.Text = Me.Left.ToString


        FileClose(111) ' закр. файл.
    End Sub

    Public Sub NastrFromINI()
        Dim route As String = Application.StartupPath & "\Настройки\Ст.ini"
        Dim массивстрока As String, arr(1) As String
        If Not My.Computer.FileSystem.FileExists(route) Then Exit Sub
        FileClose(222)
        FileOpen(222, route, OpenMode.Input) 'открываем файл
        While Not EOF(222)  'если файл не кончился, то
            массивстрока = LineInput(222) 'читаем следующую строку
            ' For a line such as "СтTop=120", arr(1) is "120", which sets Top to 120. Lines with
            ' any other prefix are skipped.
            arr = массивстрока.Split("="c)
            If массивстрока.StartsWith("СтTop=") Then
                Me.Top = arr(1)
                Настр.СтTop_Л.Text = arr(1)
            End If
            If массивстрока.StartsWith("СтLeft=") Then
                Me.Left = arr(1)
                Настр.СтLeft_Л.Text = arr(1)
            End If
        End While
        FileClose(222) 'закр. файл
    End Sub

    Private Sub Pic()
        PLRs.PlaySound2("Pic", "BG")
    End Sub

    Private Sub Tablo_lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tablo_lbl.TextChanged
        Close_кн.Left = Tablo_lbl.Width - Close_кн.Width
    End Sub

    Private Sub Tablo_Fn_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Настр.УбиратьБаннеры_V.Checked Then
            ' The setting is in seconds: "2.5" gives 2500 ms. Text that is not a number, or a
            ' value under 0.001, stops the timer, so the window stays open.
            If IsNumeric(Настр.УбиратьБаннерыЧерез_CB.Text) AndAlso CDbl(Настр.УбиратьБаннерыЧерез_CB.Text) * 1000 >= 1 Then
                СкрытьБаннерЧерез4с_тмр.Interval = CInt(CDbl(Настр.УбиратьБаннерыЧерез_CB.Text) * 1000)
                СкрытьБаннерЧерез4с_тмр.Start()
            Else : СкрытьБаннерЧерез4с_тмр.Stop()
            End If

        Else : СкрытьБаннерЧерез4с_тмр.Stop()
        End If
    End Sub

    Private Sub СкрытьБаннерЧерез4с_тмр_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СкрытьБаннерЧерез4с_тмр.Tick
        СкрытьБаннерЧерез4с_тмр.Stop()
        Me.Close()
    End Sub

    Private Sub Tablo_lbl_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tablo_lbl.BackColorChanged
        ' The form copies the label's background, so any area not covered by the label shows the
        ' same color.
        Me.BackColor = Tablo_lbl.BackColor
    End Sub
End Class
