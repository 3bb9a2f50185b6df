Public NotInheritable Class About

    '---- перемещение формы за PictureBox
    Private Moving As Boolean = False
    ''' <summary>
    ''' These are in the coordinates of whichever control got the press, not of the screen.
    ''' </summary>
    Private MouseDownX As Integer
    Private MouseDownY As Integer

    ''' <summary>
    ''' The form, the picture and both text labels share these handlers, so any of them can drag the
    ''' borderless window. Only the left button starts a drag.
    ''' </summary>
    Private Sub Опрогр_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, AboutPicture_PB.MouseDown, НазваниеПрограммы_lbl.MouseDown, Описание_lbl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Опрогр_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, AboutPicture_PB.MouseUp, НазваниеПрограммы_lbl.MouseUp, Описание_lbl.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = False
        End If
        ' The window is kept on screen only when the mouse is released, not while dragging. With
        ' Width 598 on a 1920 px wide working area, Left is capped at 1322.
        If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then Me.Left = wa.Left
            If Me.Top < wa.Top Then Me.Top = wa.Top
            If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height
            If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width
        End If
    End Sub

    ''' <summary>
    ''' The form moves together with the control under the cursor, so the offset from the press
    ''' point is the distance still to travel. For example, press at X=10 and move to X=15: the form
    ''' shifts 5 px right, and the cursor is back at X=10 within the control.
    ''' </summary>
    Private Sub Опрогр_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, AboutPicture_PB.MouseMove, НазваниеПрограммы_lbl.MouseMove, Описание_lbl.MouseMove
        If Moving Then
            Dim newtop As New Point
            newtop.X = Me.Location.X + (e.X - MouseDownX)
            newtop.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = newtop
        End If
    End Sub
    '--- конец перемещения

    Private Sub Опрогр_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Опрогр_Resize()
    End Sub

    Private Sub Опрогр_Resize()
        Рамка()
    End Sub

    Private Sub Рамка()
        '********************* РАМКА-----начало
        age_LL.Left = 0
        age_LL.Top = 0
        age_LL.Height = Me.Height
        age_LL.Width = 1
        '----------------------------------------
        age_RR.Left = Me.Width - age_RR.Width
        age_RR.Top = 0
        age_RR.Height = Me.Height
        age_RR.Width = 1
        '-----------------------------------------
        age_TT.Left = 0
        age_TT.Top = 0
        age_TT.Width = Me.Width
        age_TT.Height = 1
        '-----------------------------------------
        age_BB.Left = 0
        age_BB.Top = Me.Height - age_BB.Height
        age_BB.Width = Me.Width
        age_BB.Height = 1
        ' These bring the 1 px border strips above the full-size picture and labels, which would
        ' otherwise cover them.
        age_TT.BringToFront()
        age_RR.BringToFront()
        age_BB.BringToFront()
        age_LL.BringToFront()
        '********************* РАМКА-----конец
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Заголовок формы
        Dim sTitle As String

        ' Получение заголовка приложения
        If My.Application.Info.Title <> "" Then
            ' An empty title falls back to the assembly name.
            sTitle = My.Application.Info.Title
        Else
            ' Если заголовок приложения не определён, то используется
            ' название исполняемой сборки
            sTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Форматирование заголовка окна
        Me.Text = String.Format("О программе {0}", sTitle)
        Заполняем_Регистрацию_и_Версию()
    End Sub

    Private Sub AboutProg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Focus_Out()
    End Sub


    Public Sub Заполняем_Регистрацию_и_Версию()
        НазваниеПрограммы_lbl.Text = Application.ProductName
        ' The copy counts as registered only when both checks hold. Anything else shows the
        ' unregistered text and the DEMO version.
        If ЧДть = "Пуст" And VNKомli = "Пpзргcтp" Then
            Рли_Л.Text = "Программа зарегистрирована на  " & vbNewLine & Плзтл
            Рли_Л.ForeColor = Color.Silver
            Vers_lbl.Text = "Версия  " & Me.ProductVersion
        Else
            Рли_Л.Text = Replace("•П•р•о•г•р•а•м•м•а• •H•Е• •з•а•р•е•г•и•с•т•р•и•р•о•в•а•н•а•.•" & vbNewLine & _
"•Д•л•я• •о•т•п•р•а•в•к•и• •з•а•я•в•к•и• •н•а• •р•е•г•и•с•т•р•а•ц•и•ю•" & vbNewLine & _
"•н•ж•м•и•т•е• •э•т•у• •н•а•д•п•и•с•ь•" & vbNewLine & _
"•(•п•р•о•г•р•а•м•м•а• •д•о•л•ж•н•а• •б•ы•т•ь• •о•п•л•а•ч•е•н•а•).", "•", "")

            Рли_Л.ForeColor = Color.Tomato
            Vers_lbl.Text = "Версия  " & Me.ProductVersion & "  DЕMО"
        End If
    End Sub


    Private Sub Рли_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Рли_Л.Click
        Registr_Frm.Show()
        ' This passes the current registration text to the registration form.
        Registr_Frm.Статус_Л.Text = Рли_Л.Text
        Focus_Out()
    End Sub

    Private Sub Рли_Л_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Рли_Л.MouseEnter
        Рли_Л.ForeColor = Color.Orange
    End Sub

    Private Sub Рли_Л_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Рли_Л.MouseLeave
        ' This restores the colour that was set for the current registration state, after the
        ' hover colour was applied.
        If Рли_Л.Text = "Peгистрaция пpoгрaммы" Or Рли_Л.Text.StartsWith("Программа HЕ") Then
            Рли_Л.ForeColor = Color.Tomato
        Else
            Рли_Л.ForeColor = Color.Silver
        End If
    End Sub

    Private Sub SiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SiteLink.LinkClicked
        PLRs.PlaySound2("Vshick", "BG")

        Try
            ' Смена цвета посещённой ссылки
            SiteLink.LinkVisited = True

            ' Запуск обозревателя для перехода по ссылке
            Открыть("http://www.product-site.example")
        Catch ex As Exception
            ' Выведение ошибки, если что-то пошло не так
            MessageBox.Show("Невозможно открыть указанную ссылку.", Me.ProductName)
        End Try
        Focus_Out()
    End Sub

    Private Sub SiteLink_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SiteLink.MouseEnter
        SiteLink.LinkColor = Color.Orange
    End Sub

    Private Sub SiteLink_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SiteLink.MouseLeave
        SiteLink.LinkColor = Color.DodgerBlue
    End Sub

    Private Sub Email_Lbl_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Email_Lbl.MouseEnter
        Email_Lbl.ForeColor = Color.Orange
    End Sub

    Private Sub Email_Lbl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Email_Lbl.MouseLeave
        Email_Lbl.ForeColor = Color.DodgerBlue
    End Sub

    Private Sub Phone_Lbl_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Phone_Lbl.MouseEnter

    End Sub

    Private Sub Phone_Lbl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Phone_Lbl.MouseLeave

    End Sub

    Private Sub Email_Lbl_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Lbl.Click
        PLRs.PlaySound2("Vshick", "BG")
        ' Копирование адреса электронной почты производителя в буфер обмена
        My.Computer.Clipboard.SetText(Trim(Email_Lbl.Text))
        MessageBox.Show("Адрес электронной почты производителя программы" & Chr(13) & Trim(Email_Lbl.Text) & Chr(13) & "cкопирован в буфер обмена.", Me.ProductName)
        Focus_Out()
    End Sub

    Private Sub Phone_Lbl_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Phone_Lbl.Click
    End Sub

    Private Sub Описание_lbl_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Описание_lbl.Click
        Focus_Out()
    End Sub

    Private Sub OK_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_кн.Click
        Me.Close()
        ' Dispose also releases the form when it was shown modally, because Close alone only hides
        ' it then.
        Me.Dispose()
    End Sub

    Private Sub Закрыть_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Закрыть_кн.Click
        Me.Close()
    End Sub

    Private Sub Focus_Out()
        Vers_lbl.Focus()
    End Sub

End Class
