' A borderless viewer window that shows one image dropped onto it and saves its placement in an
' INI file under the startup folder. Left-dragging on the form, the picture or its labels moves
' the window. Four one-pixel edge strips laid out by Рамка resize it, and Resize keeps the picture
' the same size as the form. Load restores position, size, border style and picture size mode from
' the INI file, and the S key writes them back. Double-click and the keyboard change the mode,
' placement and visibility, and moves that end outside the working area are clamped when the
' option on Настр is checked.
Imports System.Management

Public Class Prosmotr

#Region "Berernsya za Ramku"
    'Перемещение формы
    Private Moving As Boolean = False
    ''' <summary>
    ''' Press point in the coordinates of the control that received the press. MouseMove measures
    ''' offsets from it, so the grabbed point stays under the cursor.
    ''' </summary>
    Private MouseDownX As Integer
    Private MouseDownY As Integer

    ''' <summary>
    ''' One handler is shared by the form and three child controls. A press on a child records
    ''' coordinates relative to that child, and the later moves come from the same control, so they
    ''' use the same origin.
    ''' </summary>
    Private Sub Prosmotr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, PictBox_PB.MouseDown, СнимкаНет_lbl.MouseDown, Подсказки_lbl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Prosmotr_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, PictBox_PB.MouseUp, СнимкаНет_lbl.MouseUp, Подсказки_lbl.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = False
        End If

        'Защита от выхода за границы экрана
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            ' Clamps to its screen's working area. This check runs on every button
            ' release, not only on a left-button drag.
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            ' The order is left, top, bottom, then right, so when the form is larger than the
            ' working area the later checks win. For example, with a working area from 0 to 1040
            ' and a height of 1100, Top is first set to 0 and then to -60.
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

    Private Sub Prosmotr_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, PictBox_PB.MouseMove, СнимкаНет_lbl.MouseMove, Подсказки_lbl.MouseMove
        If Moving Then
            Dim newLocation As Point
            newLocation = Me.Location
            ' Pressing at (10,20) and moving to (15,18) shifts the form by +5,-2. The control
            ' moves with the form, so the next event again reads about (10,20).
            newLocation.X += (e.X - MouseDownX)
            newLocation.Y += (e.Y - MouseDownY)
            Me.Location = newLocation
        End If
    End Sub

    ''' <summary>
    ''' Press point on an edge strip. The strips are 1 px thick, so the coordinate across the strip
    ''' is 0 at the press.
    ''' </summary>
    Public BarX
    Public BarY
    ''' <summary>
    ''' Screen Y of the bottom edge, taken when the top strip is pressed and held fixed while
    ''' dragging.
    ''' </summary>
    Private NIZ As Int16
    Private Sub age_TT_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_TT.MouseDown
        NIZ = Me.Top + Me.Height
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub
    Private Sub age_TT_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_TT.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Subtracts both e.Y and BarY, where BarY is 0 on the 1-px strip. Example: Top 100 and
            ' Height 300 give NIZ 400; dragging 10 px above the strip gives e.Y = -10, so Height
            ' becomes 310 and Top 90, and the bottom stays at 400.
            Me.Height = Me.Height - e.Y - BarY
            Me.Top = NIZ - Me.Height
        End If
    End Sub

    Private Sub age_BB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_BB.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub
    Private Sub age_BB_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_BB.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only the bottom edge moves, because Top is untouched; Height 300 dragged to e.Y = 5
            ' becomes 305.
            Me.Height = Me.Height + e.Y - BarY
        End If
    End Sub

    ''' <summary>
    ''' Right edge, taken when the left strip is pressed, so that Left = ПРАВО - Width keeps it
    ''' fixed. Example: Left 200 and Width 400 give 600; with e.X = -20, Width becomes 420 and Left
    ''' 180.
    ''' </summary>
    Private ПРАВО As Int16
    Private Sub age_LL_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_LL.MouseDown
        ПРАВО = Me.Left + Me.Width
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub
    Private Sub age_LL_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_LL.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Width = Me.Width - e.X - BarX
            Me.Left = ПРАВО - Me.Width
        End If
    End Sub

    Private Sub age_RR_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_RR.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub
    Private Sub age_RR_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles age_RR.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Widens by the cursor offset past the strip; Left stays, so only the right edge
            ' moves.
            Me.Width = Me.Width + e.X - BarX
        End If
    End Sub

    Private Sub Prosmotr_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Prosmotr_Resize()
    End Sub
    Private Sub Prosmotr_Resize()
        Рамка()
        PictBox_PB.Width = Me.Width
        PictBox_PB.Height = Me.Height
    End Sub

    ''' <summary>
    ''' Lays each strip along one full side of the form, one pixel thick. The picture box spans the
    ''' whole form and is brought to front on Load, so the strips must be raised again here or they
    ''' stop receiving the mouse.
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
#End Region

    ''' <summary>
    ''' Settings are read first, then the picture stays hidden until a file is dropped, Space or F1
    ''' is pressed, or NotifyIcon1_MouseClick runs.
    ''' </summary>
    Private Sub Prosmotr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        NastrFromINI()

        PictBox_PB.Visible = False
        PictBox_PB.BringToFront()

        Режим_lbl.Text = PictBox_PB.SizeMode.ToString
        Режим_lbl.Visible = True
        Режим_lbl.BringToFront()
        Режим_lbl.Left = Me.Width \ 2 - Режим_lbl.Width \ 2
    End Sub

    Private Sub Prosmotr_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ТСтмр.МтлКлк_Тмр.Interval = 8000   'Грубая установка для запрета таймера курсора
        Режим_lbl.Left = Me.Width \ 2 - Режим_lbl.Width \ 2
    End Sub

    Private Sub Close_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_кн.Click
        Close()
    End Sub

    Private Sub Prosmotr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ТСтмр.МтлКлк_Тмр.Interval = 2000    'Восстановление таймера курсора
    End Sub

    Private Sub NastrFromINI()
        Dim Путь As String = Application.StartupPath & "\Настройки\Prosmotr.ini"
        Dim Строка As String
        Dim РазбСтрока(1) As String
        Dim Высота As Short
        Dim Ширина As Short

        If My.Computer.FileSystem.FileExists(Путь) = False Then
            Exit Sub
        End If

        ' File number 19 is closed first so the number is free before opening.
        FileClose(19)
        FileOpen(19, Путь, OpenMode.Input)

        While Not (EOF(19))
            Строка = LineInput(19)
            РазбСтрока = Строка.Split("="c)

            ' Each line is split at "=" and only the piece after the first "=" is used. The string
            ' is converted implicitly to the numeric property, so a non-numeric value throws.
            If Строка.StartsWith("ProsmotrTop=") Then
                Me.Top = РазбСтрока(1)
            End If
            If Строка.StartsWith("ProsmotrLeft=") Then
                Me.Left = РазбСтрока(1)
            End If
            If Строка.StartsWith("Ширина формы=") Then
                Me.Width = РазбСтрока(1)
            End If
            If Строка.StartsWith("Высота формы=") Then
                Me.Height = РазбСтрока(1)
            End If

            Ширина = Me.Width       'Обрезаю лишние пиксели при перемещении формы
            Высота = Me.Height      'Ширина и высота сбрасывается при перемещении
            ' The snapshot and restore around this check run for every line, not only the style
            ' line.
            If Строка.StartsWith("Стиль формы=") Then
                Me.FormBorderStyle = РазбСтрока(1)
            End If
            Me.Width = Ширина
            Me.Height = Высота

            If Строка.StartsWith("Стиль картинки=") Then
                PictBox_PB.SizeMode = РазбСтрока(1)

                ' The string value is compared to integers 0 to 4, which follow PictureBoxSizeMode
                ' numbering: Normal, StretchImage, AutoSize, CenterImage, Zoom.
                Select Case РазбСтрока(1)
                    Case 0
                        Me.Text = "  Normal"
                    Case 1
                        Me.Text = "  Stretch"
                    Case 2
                        Me.Text = "  AutoSize"
                    Case 3
                        Me.Text = "  Center"
                    Case 4
                        Me.Text = "  Zoom"
                End Select
            End If
            Режим_lbl.Text = Trim(Me.Text)

            Режим_lbl.Visible = True
            Режим_lbl.BringToFront()
        End While

        FileClose(19)
        Режим_lbl.Left = Me.Width \ 2 - Режим_lbl.Width \ 2
    End Sub

    ''' <summary>
    ''' Deletes the file and then appends, so the result holds exactly the six keys that
    ''' NastrFromINI looks for.
    ''' </summary>
    Private Sub SaveNastr()
        Dim Путь As String = Application.StartupPath & "\Настройки\Prosmotr.ini"

        If My.Computer.FileSystem.FileExists(Путь) = True Then Kill(Путь) 'Сносим старый конфиг

        FileClose(1)
        FileOpen(1, Путь, OpenMode.Append)

        PrintLine(1, "ProsmotrTop=" & Me.Top.ToString)
        PrintLine(1, "ProsmotrLeft=" & Me.Left.ToString)
        PrintLine(1, "Ширина формы=" & Me.Width.ToString)
        PrintLine(1, "Высота формы=" & Me.Height.ToString)
        ' The enums are written as their numbers, which NastrFromINI assigns back on load.
        PrintLine(1, "Стиль формы=" & Me.FormBorderStyle)
        PrintLine(1, "Стиль картинки=" & PictBox_PB.SizeMode)

        FileClose(1)
    End Sub

    ''' <summary>
    ''' Cycles AutoSize to Center, Center to Normal, Normal to Stretch, Stretch to Zoom, and Zoom
    ''' back to Center. AutoSize is only ever left, so after the first double-click four modes
    ''' rotate.
    ''' </summary>
    Private Sub PictBox_PB_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictBox_PB.MouseDoubleClick
        If PictBox_PB.SizeMode = 2 Then
            PictBox_PB.SizeMode = 3
            Vshick()
        ElseIf PictBox_PB.SizeMode = 3 Then
            PictBox_PB.SizeMode = 0
            Vshick()
        ElseIf PictBox_PB.SizeMode = 0 Then
            PictBox_PB.SizeMode = 1
            Vshick()
        ElseIf PictBox_PB.SizeMode = 1 Then
            PictBox_PB.SizeMode = 4
            Vshick()
        ElseIf PictBox_PB.SizeMode = 4 Then
            PictBox_PB.SizeMode = 3
            Vshick()
        End If

        ' The caption, trimmed, also becomes the mode label's text.
        Select Case PictBox_PB.SizeMode
            Case 0 : Me.Text = "  Normal"
            Case 1 : Me.Text = "  Stretch"
            Case 2 : Me.Text = "  AutoSize" 'Этот режим только, для PictureBox и вконпных (дорожка, кнопки) форм
            Case 3 : Me.Text = "  Center"
            Case 4 : Me.Text = "  Zoom"
        End Select

        Режим_lbl.Text = Trim(Me.Text)
        Режим_lbl.Visible = True
        Режим_lbl.BringToFront()

        ' The strips are raised again so the picture box does not cover them.
        age_TT.BringToFront()
        age_RR.BringToFront()
        age_BB.BringToFront()
        age_LL.BringToFront()
    End Sub

    Private Sub Prosmotr_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only file lists are accepted, as a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy Else e.Effect = DragDropEffects.None
    End Sub
    Private Sub Prosmotr_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim MyFiles() As String
        MyFiles = e.Data.GetData(DataFormats.FileDrop, True)
        Dim File1 As String = ""
        ' Only the first dropped path is kept.
        For Each Str As String In MyFiles
            File1 = Str : Exit For
        Next
        PictBox_PB.ImageLocation = File1
        ' A dropped image always starts in Stretch, whatever mode was loaded.
        PictBox_PB.SizeMode = 1
        PictBox_PB.Visible = True
        Pic()
        ' Clipboard errors are swallowed.
        Try : My.Computer.Clipboard.Clear() : Catch ex As Exception : End Try
    End Sub

    Private Sub Prosmotr_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The plain-arrow lines below test only KeyCode, so they also run with Ctrl held. Net
        ' effect: Ctrl+Left leaves Left unchanged and narrows by 1, pulling the right edge in;
        ' Ctrl+Right widens to the right; Ctrl+Up and Ctrl+Down move only the bottom edge.
        If e.Control = True And e.KeyCode = Keys.Left Then Width -= 1 : Left += 1
        If e.Control = True And e.KeyCode = Keys.Right Then Width += 1 : Left -= 1
        If e.Control = True And e.KeyCode = Keys.Up Then Height -= 1 : Top += 1
        If e.Control = True And e.KeyCode = Keys.Down Then Height += 1 : Top -= 1

        If e.KeyCode = Keys.Left Then Left -= 1 : Pic()
        If e.KeyCode = Keys.Right Then Left += 1 : Pic()
        If e.KeyCode = Keys.Down Then Top += 1 : Pic()
        If e.KeyCode = Keys.Up Then Top -= 1 : Pic()
        ' The same clamp as on mouse release, with a different sound, runs after every key press.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then
                Me.Left = wa.Left
                Pock()
            End If
            If Me.Top < wa.Top Then
                Me.Top = wa.Top
                Pock()
            End If
            If Me.Top > wa.Bottom - Me.Height Then
                Me.Top = wa.Bottom - Me.Height
                Pock()
            End If
            If Me.Left > wa.Right - Me.Width Then
                Me.Left = wa.Right - Me.Width
                Pock()
            End If
        End If

        ' Exit Sub keeps the later key checks from running for this key.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.F1 Then PictBox_PB.Visible = Not (PictBox_PB.Visible) : Vshick() : Exit Sub
        ' Q reloads the saved settings, dropping unsaved moves and mode changes.
        If e.KeyCode = Keys.Q Then NastrFromINI() : Pic() : Exit Sub
        If e.KeyCode = Keys.S Then SaveNastr() : Pic()
        If e.KeyCode = Keys.X Then Pic() : Close()
    End Sub

    ''' <summary>
    ''' The three sound helpers pass a sound name and "BG" to PLRs.PlaySound3.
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
    ''' Has no Handles clause; shows the form and reveals the picture.
    ''' </summary>
    Public Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Show()
        PictBox_PB.Visible = True
    End Sub
    Private Sub Режим_lbl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Режим_lbl.MouseClick
        Режим_lbl.Text = ""
        Режим_lbl.Visible = False
    End Sub
    ''' <summary>
    ''' Re-centres the label whenever its text changes; a form width of 400 and a label width of 80
    ''' give Left 160.
    ''' </summary>
    Private Sub Режим_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Режим_lbl.TextChanged
        Режим_lbl.Left = Me.Width \ 2 - Режим_lbl.Width \ 2
    End Sub

    ''' <summary>
    ''' Once an image finishes loading, the strips are raised above it and the mode label is cleared
    ''' and hidden.
    ''' </summary>
    Private Sub PictBox_PB_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictBox_PB.LoadCompleted
        age_TT.BringToFront()
        age_RR.BringToFront()
        age_BB.BringToFront()
        age_LL.BringToFront()

        Режим_lbl.Text = ""
        Режим_lbl.Visible = False
    End Sub
End Class
