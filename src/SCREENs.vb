' Shows a grid of picture-box "screens" in a window that stays behind other windows. On load it
' restores its position and border styles from Screens.ini under the startup folder and sizes
' itself from the column, row and tile values on the Настр form. Keys Q, S, X and Z reload, save,
' close or hide it to the tray. Shared mouse-drag state moves the window, and when the matching
' option is checked on Настр, the window is kept inside its screen's working area. Each move or
' resize also places open ФЗ forms over the picture box whose name matches their caption.
Imports System.IO

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Public Class SCREENs
    Private Sub SCREENs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call NastrFromINI()
        Me.SendToBack()
        Настр.ПоказатьСкрытьРамкуSCREENs()
    End Sub
    Private Sub SCREENs_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.SendToBack()
    End Sub
    ''' <summary>
    ''' Reads key=value lines but applies only Top, Left, the form style and the tile border style.
    ''' The window size is not read here; РазмерыОкнаЭкранов at the end recomputes it from Настр.
    ''' </summary>
    Public Sub NastrFromINI()
        Dim FilePath As String = Application.StartupPath & "\Настройки\Screens.ini"
        If My.Computer.FileSystem.FileExists(FilePath) = False Then Exit Sub
        Dim sr As New StreamReader(FilePath, System.Text.Encoding.Default)
        Dim s_line As String
        Dim element(1) As String
        Do
            s_line = sr.ReadLine
            ' ReadLine returns Nothing at end of file, and VB treats Nothing as equal to "". So a
            ' blank line also stops reading, and any lines after it are ignored.
            If s_line = "" Then
                Exit Do
            Else
                ' element(1) is the text after the first "=". It is converted by late binding to a
                ' number or enum value, so non-numeric text raises an exception.
                element = s_line.Split("=")
                If s_line.StartsWith("Screens Top=") = True Then
                    Me.Top = element(1)
                    ' Mono centres a CenterScreen form after Load: the saved place must win.
                    Me.StartPosition = FormStartPosition.Manual
                ElseIf s_line.StartsWith("Screens Left=") = True Then
                    Me.Left = element(1)
                ElseIf s_line.StartsWith("Стиль формы") = True Then
                    ' SaveNastr writes the style enum as its number, and this assignment turns
                    ' that number back into the style.
                    Me.FormBorderStyle = element(1)
                ElseIf s_line.StartsWith("Стиль экранчиков") = True Then
                    Me.Duty_PB.BorderStyle = element(1)
                    ' Only PictureBox controls sitting directly on the form get the style. The
                    ' match is by exact type name, so derived types and controls inside containers
                    ' are skipped.
                    Dim o
                    For Each o In Me.Controls
                        If o.GetType.ToString = "System.Windows.Forms.PictureBox" Then
                            o.BorderStyle = element(1)
                        End If
                    Next
                End If
            End If
        Loop
        sr.Close()
        Call РазмерыОкнаЭкранов()
    End Sub
    ''' <summary>
    ''' The window is the tile grid plus 4 pixels, e.g. 3 columns of width 160 gives 3*160+4 = 484.
    ''' Text that is not a number or is outside the Int16 range makes Parse throw.
    ''' </summary>
    Public Sub РазмерыОкнаЭкранов()
        Dim Horiz, Vert, W, H As Int16
        Horiz = Int16.Parse(Настр.Horiz_CB.Text)
        Vert = Int16.Parse(Настр.Vert_CB.Text)
        W = Int16.Parse(Настр.TBscreen_W_TB.Text)
        H = Int16.Parse(Настр.TBscreen_H_TB.Text)
        Me.Width = (Horiz * W) + 4
        Me.Height = (Vert * H) + 4
    End Sub
    ''' <summary>
    ''' Lays four one-pixel controls along the current edges as a border, so it must run after any
    ''' size change. BringToFront keeps the tiles from covering them.
    ''' </summary>
    Sub Рамка()
        age_LL.Left = 0
        age_LL.Top = 0
        age_LL.Height = Me.Height
        age_LL.Width = 1

        age_RR.Left = Me.Width - 1
        age_RR.Top = 0
        age_RR.Height = Me.Height
        age_RR.Width = 1

        age_TT.Left = 0
        age_TT.Top = 0
        age_TT.Width = Me.Width
        age_TT.Height = 1

        age_BB.Left = 0
        age_BB.Top = Me.Height - 1
        age_BB.Width = Me.Width
        age_BB.Height = 1

        age_TT.BringToFront()
        age_RR.BringToFront()
        age_BB.BringToFront()
        age_LL.BringToFront()
    End Sub
    Private Sub SCREENs_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' Deleting the file first makes Append write a fresh file holding exactly these six lines in
    ''' this order. NastrFromINI reads the same key names back.
    ''' </summary>
    Private Sub SaveNastr()
        Dim MyFileNumber As Byte = FreeFile()
        Dim FilePath As String = Application.StartupPath & "\Настройки\Screens.ini"
        If My.Computer.FileSystem.FileExists(FilePath) Then Kill(FilePath)
        FileOpen(MyFileNumber, FilePath, OpenMode.Append)
        PrintLine(MyFileNumber, "Screens Top=" & Me.Top)
        PrintLine(MyFileNumber, "Screens Left=" & Me.Left)
        PrintLine(MyFileNumber, "Screens Width=" & Me.Width)
        PrintLine(MyFileNumber, "Screens Height=" & Me.Height)
        PrintLine(MyFileNumber, "Стиль формы=" & Me.FormBorderStyle)
        PrintLine(MyFileNumber, "Стиль экранчиков=" & Me.Duty_PB.BorderStyle)
        FileClose(MyFileNumber)
    End Sub
    Private Sub PictBox_PB_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub PictBox_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Me_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Public Sub Me_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
    End Sub
    Private Sub SCREENs_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Q reloads the saved settings, rebuilds the tiles through Фест.CreateScreens, then
        ' recomputes the window size for the rebuilt grid.
        If e.KeyCode = Keys.Q Then
            Call Vshick()
            Call NastrFromINI()
            Фест.CreateScreens()
            РазмерыОкнаЭкранов()
            Exit Sub
        ElseIf e.KeyCode = Keys.S Then 'если нажата S то
            Call SaveNastr()
            Call Pic()
            Return
        ElseIf e.KeyCode = Keys.X Then     'если нажата X то
            Call Pic()
            Me.Dispose()
            Return
        ElseIf e.KeyCode = Keys.Z Then 'если нажата Z то Сворачиваем в трей, а значек открытия не прячем
            Vshick()
            Me.Hide()
            NotifyIcon1.Visible = True
        End If
    End Sub
    Private Sub Pic()
        My.Computer.Audio.Play(Application.StartupPath & "\SOUNDs\Pic.wav", AudioPlayMode.Background)
    End Sub
    Private Sub Vshick()
        My.Computer.Audio.Play(Application.StartupPath & "\SOUNDs\Vshick.wav", AudioPlayMode.Background)
    End Sub
    Public Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        Me.Show()
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Moving is shared by the form's and the picture boxes' drag handlers. The MouseDown
    ''' coordinates are the grab point, relative to whichever control received the press.
    ''' </summary>
    Dim Moving As Boolean = False
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    'для перемещения без рамки
    Private Sub SCREENs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Me.Focus() ' the frame's keys reach it after a click, also under Mono
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    'для перемещения без рамки
    Private Sub SCREENs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Moving Then
            Dim tmp As New Point
            ' The window shifts by the pointer's distance from the grab point. E.g. grabbed at X
            ' 10 with the pointer now at 15, the window moves 5 pixels right. The pointer then
            ' sits at 10 again relative to the window, so drift does not add up.
            tmp.X = Me.Location.X + (e.X - MouseDownX)
            tmp.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = tmp
        End If
    End Sub
    'для перемещения без рамки
    Private Sub SCREENs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then Moving = False
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left
            If Me.Top < wa.Top Then Me.Top = wa.Top
            ' Clamps to its screen's working area; e.g. height 1040 and window 700 gives a
            ' maximum Top of 340. The bottom and right checks come last and win over the zero
            ' checks.
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic as the form handlers. The coordinates are relative to the picture box, which
    ''' moves with the form, so the differences stay correct.
    ''' </summary>
    Private Sub PictBox_PB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    Private Sub PictBox_PB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Moving Then
            Dim tmp As New Point
            tmp.X = Me.Location.X + (e.X - MouseDownX)
            tmp.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = tmp
        End If
    End Sub
    Private Sub PictBox_PB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then Moving = False
        ' Same clamping as SCREENs_MouseUp, applied when a drag started on a picture box ends.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left
            If Me.Top < wa.Top Then Me.Top = wa.Top
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width
        End If
    End Sub
    Private Sub SCREENs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.SendToBack()
    End Sub
    Private Sub SCREENs_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        Call ОбнулитьВыделениеЭкрановSCREENsЛейблами()
        Me.SendToBack()
    End Sub
    ''' <summary>
    ''' Every Label except НазвКанала_lbl gets that label's font and colours. It is then centred at
    ''' the bottom of the PictureBox with the same Name, 2 pixels above its lower edge. E.g. a box
    ''' at Left 160 and width 160 with a label of width 60 gives Left 160+80-30 = 210.
    ''' </summary>
    Sub ОбнулитьВыделениеЭкрановSCREENsЛейблами()
        For Each с In Me.Controls
            If с.GetType.ToString = "System.Windows.Forms.Label" And с.Name <> "НазвКанала_lbl" Then
                CType(с, Label).Font = НазвКанала_lbl.Font
                CType(с, Label).BackColor = НазвКанала_lbl.BackColor
                CType(с, Label).ForeColor = НазвКанала_lbl.ForeColor

                For Each PB In Me.Controls
                    If PB.GetType.ToString = "System.Windows.Forms.PictureBox" And PB.Name = с.Name Then
                        CType(с, Label).Left = PB.Left + PB.Width \ 2 - (с.Width \ 2)
                        CType(с, Label).Top = PB.top + PB.height - с.height - 2
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Hover, enter and leave all push the window behind others, as Load, Shown and Click do.
    ''' </summary>
    Private Sub SCREENs_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover, Me.MouseEnter, Me.MouseLeave
        Me.SendToBack()
    End Sub
    Private Sub SCREENs_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged, Me.Resize
        ' Each open ФЗ form is sized to one tile and moved over the PictureBox whose Name equals
        ' the form's caption, so it follows the grid. Only the first matching box is used.
        For Each f As Form In Application.OpenForms
            If f.Name = "ФЗ" Then
                CType(f, ФЗ).Width = Настр.TBscreen_W_TB.Text
                CType(f, ФЗ).Height = Настр.TBscreen_H_TB.Text
                For Each PP In Me.Controls
                    If PP.GetType.ToString = "System.Windows.Forms.PictureBox" And PP.Name = f.Text Then
                        CType(f, ФЗ).Top = Me.Top + PP.top
                        CType(f, ФЗ).Left = Me.Left + PP.left
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Double-clicking hides Duty_PB and unchecks НаПЭ_V on the Отчёт form.
    ''' </summary>
    Private Sub Duty_PB_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Duty_PB.MouseDoubleClick
        Отчёт.НаПЭ_V.Checked = False
        Duty_PB.Visible = False
    End Sub
End Class
