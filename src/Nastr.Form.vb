' A borderless settings window that the user can drag by its body, which fills the audio device
' lists and prepares settings when it loads. Dragging works in two ways: WndProc treats the form's
' own surface as a caption, while the shared mouse handlers move the form when a drag starts on
' the listed child controls. Those handlers share the Moving flag and the press offset between
' MouseDown, MouseMove and MouseUp. On load, device names are listed first, then INI settings are
' read before the channel table is rebuilt, and after that the dependent handlers and ТС refreshes
' run. Delete removes rows from the Tabl_СМС and Tabl_EM grids, and several handlers raise TopMost
' when the form is shown, made visible or hovered, then drop it on deactivation.
Imports System
Imports System.Array
Imports System.Text                   'работа с текстом
Imports System.Management
Imports System.IO

Imports System.Threading

Imports NAudio
Imports NAudio.Wave
Imports NAudio.CoreAudioApi


Partial Public Class Настр
    Inherits System.Windows.Forms.Form

    Private WithEvents ПаузаМеждуСМС_lbl2 As System.Windows.Forms.Label
    Private WithEvents Label54 As System.Windows.Forms.Label

    'Переносим форму
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Returning 2 (HTCAPTION) for the hit-test message makes Windows treat a press anywhere on
        ' the form's own surface as a press on its title bar, so the form drags without a border.
        ' Child controls get their own hit tests, which is why the mouse handlers below cover
        ' them.
        Const WM_NCHITTEST As Integer = &H84
        If m.Msg = WM_NCHITTEST Then
            m.Result = New IntPtr(2)
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Remembers where the left button went down inside the pressed control, and Form_MouseMove
    ''' measures movement against this point.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tabb.MouseDown, MyBase.MouseDown, Табло_СМС_eeee.MouseDown, Табло_Em.MouseDown, СМС.MouseDown, Email.MouseDown, Каналы.MouseDown, Фотоотчёт.MouseDown, ОбщНастр.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tabb.MouseMove, MyBase.MouseMove, Табло_СМС_eeee.MouseMove, Табло_Em.MouseMove, СМС.MouseMove, Email.MouseMove, Каналы.MouseMove, Фотоотчёт.MouseMove, ОбщНастр.MouseMove
        If Moving Then
            Dim newPos As New Point
            ' The control moves together with the form, so the cursor's offset from the press
            ' point is the distance still to travel. For example, pressed at X=100 and moved to
            ' X=110, the form shifts 10 pixels right and the cursor is back at X=100 relative to
            ' it.
            newPos.X = Me.Location.X + (e.X - MouseDownX)
            newPos.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = newPos
        End If
    End Sub
    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tabb.MouseUp, MyBase.MouseUp, Табло_СМС_eeee.MouseUp, Табло_Em.MouseUp, СМС.MouseUp, Email.MouseUp, Каналы.MouseUp, Фотоотчёт.MouseUp, ОбщНастр.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Moving = False
        End If
        ' Runs on every button-up and pulls the form back inside the working area of the screen it
        ' is on, playing a sound for each edge corrected. For example, with a right edge of 1920
        ' and a width of 800, Left 1500 becomes 1120. The bottom and right checks run last, so a
        ' form larger than the area ends up aligned to the bottom or right.
        If ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Me.Left < wa.Left Then : Me.Left = wa.Left : Vshick() : End If
            If Me.Top < wa.Top Then : Me.Top = wa.Top : Vshick() : End If
            If Me.Top > wa.Bottom - Me.Height Then : Me.Top = wa.Bottom - Me.Height : Vshick() : End If
            If Me.Left > wa.Right - Me.Width Then : Me.Left = wa.Right - Me.Width : Vshick() : End If
        End If
    End Sub
    Private Sub Vshick()
        PlaySound("Vshick", "BG")
    End Sub

    'Вешаем обработчики клавиш
    Private Sub NastrD_HotKeys(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'Нажатие УДАЛИТЬ на ф-ме Настойки+вкладка_Табло: удаление строки из таблицы
        If e.KeyCode = 46 Then
            ' Key code 46 is Delete. Each grid keeps a trailing service row, found when Index + 1
            ' equals Rows.Count, and deleting it is refused with a warning. The Exit Sub also
            ' skips the check on the second grid.
            If Tabl_СМС.Focused = True Then
                If Tabl_СМС.CurrentRow.Index + 1 = Tabl_СМС.Rows.Count Then
                    Табло_СМС_eeee.Text = "Последнюю (служебную) строку таблицы удалять нельзя."
                    Табло_СМС_eeee.ForeColor = Color.OrangeRed
                    PLRs.PlaySound2("Pock", "BG")
                    Exit Sub
                Else
                    Tabl_СМС.Rows.RemoveAt(Tabl_СМС.CurrentRow.Index)
                End If
                ' The success text appears only while the label still shows the orange refusal
                ' warning, so it replaces that warning; otherwise a deletion leaves the label
                ' unchanged.
                If Табло_СМС_eeee.ForeColor = Color.OrangeRed Then
                    Табло_СМС_eeee.Text = "Строка успешно удалена"
                    Табло_СМС_eeee.ForeColor = Color.LimeGreen
                    PLRs.PlaySound2("Vshick", "BG")
                End If
            End If
            ' The same rules apply to the email grid, and only the focused grid loses a row.
            If Tabl_EM.Focused = True Then
                If Tabl_EM.CurrentRow.Index + 1 = Tabl_EM.Rows.Count Then
                    Табло_Em.Text = "Последнюю (служебную) строку таблицы удалять нельзя."
                    Табло_Em.ForeColor = Color.OrangeRed
                    PLRs.PlaySound2("Pock", "BG")
                    Exit Sub
                Else
                    Tabl_EM.Rows.RemoveAt(Tabl_EM.CurrentRow.Index)
                End If
                If Табло_Em.ForeColor = Color.OrangeRed Then
                    Табло_Em.Text = "Строка успешно удалена"
                    Табло_Em.ForeColor = Color.LimeGreen
                    PLRs.PlaySound2("Vshick", "BG")
                End If
            End If
        End If
    End Sub

    'ЗАГРУЗКА настроек формы Настройки - вызывается один раз при запуске программы
    Public Sub Nastr_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Впихиваем в >>> старую версия вх/вых устройств => NAudio
        ПолучаемНазванияВХОДныхЗвукУстройств()
        ПолучаемНазванияВЫХОДныхЗвукУстройств()

        'Если это Виртуалка, то не показываем...
        If My.Computer.Name.Contains("MOUNT") = True Then
            ' Hides the About form's site link and contact labels when the computer name contains
            ' the case-sensitive text MOUNT.
            About.SiteLink.Visible = False
            About.Sait_Lbl.Visible = False
            About.Email_Lbl.Visible = False
        End If

        NastrFromINI() 'грузим настройки из ини-файла

        'ТОЛЬКО ЗДЕСЬ - '->: СНАЧАЛА Грузим Настройки, потом заполняем таблицу каналов. Потом делаем ревизию
        RefreshChnlsFromBehold_INI_кн_клк(sender, e)


        'ПУТЬ к папке отчёты
        Dim ПутьОтчёты As String = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        '^ Если папки нет, то создадим...
        If Not System.IO.Directory.Exists(ПутьОтчёты) Then
            ' The folder name is the current date as day.month.year, with day and month padded to
            ' two digits and a four-digit year, so day 5 of month 3 gives 05.03. followed by the
            ' year. CreateDirectory also creates the Отчёты folder if it is missing.
            System.IO.Directory.CreateDirectory(ПутьОтчёты)
        End If
        Коэф_НСп_SelectedIndexChanged(sender, e)
        СторонаКВ_кб_SelectedIndexChanged(sender, e)

        'Обновляем список Каналов в табюлляции "Каналы"
        ТС.ОбновитьСписокКаналов()
        ТС.ОбновитьСМС()
        ТС.ОбновитьEM()
        'Обновили Список вех. сообщ-ий для ТЕЛ-НО тчк для панели "Отчёт"

        Табло_Общ.Text = ""
        Tablo_USB.Text = ""
        Табло_Кан.Text = ""
        Табло_Экр.Text = ""

        ''От-клЮЧИТЬ ХОТКИИ для элементов Формы Настроек
        Focus_Out()
    End Sub

    'Заново получаем названия звуковых устройств
    Private Sub ОбновитьВХустрва_кн_Click(ByVal sender As System.Object, e As System.EventArgs) Handles ОбновитьВХустрва_кн.Click
        'Впихиваем в >>> новая версия вх/вых устройств => NAudio
        ПолучаемНазванияВХОДныхЗвукУстройств()

        ' Each refresh button rebuilds only its own list, then calls Focus_Out as Load does after
        ' setup.
        PlaySound("Vshick", "Wait")
        Focus_Out()
    End Sub
    Private Sub ОбновитьВЫХустрва_кн_Click(ByVal sender As System.Object, e As System.EventArgs) Handles ОбновитьВЫХустрва_кн.Click
        'Впихиваем в >>> новая версия вх/вых устройств => NAudio
        ПолучаемНазванияВЫХОДныхЗвукУстройств()

        PlaySound("Vshick", "Wait")
        Focus_Out()
    End Sub

    Private Sub ПолучаемНазванияВХОДныхЗвукУстройств() 'NAudio - работает лучше
        ' The list is cleared and filled in device-number order, so an item's position in
        ' InDevice_LB equals its WaveIn device number. A sound plays for each device, and nothing
        ' is added when the count is zero.
        Dim Кол As Integer = WaveIn.DeviceCount
        Dim i As Integer = 0
        InDevice_LB.Items.Clear()
        While (i < Кол)
            Dim caps As WaveInCapabilities = WaveIn.GetCapabilities(i)
            InDevice_LB.Items.Add(caps.ProductName)
            PlaySound("Pic", "Wait")
            ' Advances i by one; the loop ends once i reaches the count read before the loop
            ' started.
            Math.Max(System.Threading.Interlocked.Increment(i), i - 1)
        End While
    End Sub

    Private Sub ПолучаемНазванияВЫХОДныхЗвукУстройств() 'NAudio - работает лучше
        ' Uses the same scheme for playback devices, so a position in OutDevice_LB equals the
        ' WaveOut device number.
        Dim Кол As Integer = WaveOut.DeviceCount
        Dim i As Integer = 0
        OutDevice_LB.Items.Clear()
        While (i < Кол)
            Dim caps As WaveOutCapabilities = WaveOut.GetCapabilities(i)
            OutDevice_LB.Items.Add(caps.ProductName)
            PlaySound("Pock", "Wait")
            Math.Max(System.Threading.Interlocked.Increment(i), i - 1)
        End While
        'END NAudio
    End Sub

    Private Sub УстрваIN(ByVal Устрво As String)
        'МОЖНО было = MMDeviceCollection 
        Dim deviceEnum As New MMDeviceEnumerator
        ' Enumerates active endpoints in both directions, so either a capture or a playback device
        ' may match and be added to this list.
        Dim MMDevices = deviceEnum.EnumerateAudioEndPoints(DataFlow.All, DeviceState.Active)
        For i As Integer = 0 To MMDevices.Count - 1
            Dim Stroka01 As String = MMDevices(i).ToString
            Dim Props As String = ""
            Dim Значение As String = ""
            Try
                ' Reads up to 31 properties into Значение. An index past the device's property
                ' count throws, and the empty Catch ends reading for that device without stopping
                ' the search.
                For a As Integer = 0 To 30
                    Props = a.ToString & "    " & MMDevices(i).Properties(a).Key.propertyId.ToString & "  =  " & MMDevices(i).Properties(a).Value.ToString
                    Значение = Значение & vbNewLine & Props
                Next
            Catch ex As Exception
            End Try
            ' Adds only the first endpoint whose text contains Устрво, matched case-sensitively,
            ' and then stops.
            If Stroka01.Contains(Устрво) = True Then 'Проверяем входные и выходные устройства
                InDevice_LB.Items.Add(Stroka01)
                PlaySound("Pic", "Wait")
                Exit For
            End If
        Next
    End Sub

    Private Sub УстрваOUT(ByVal Устрво As String)
        'МОЖНО было = MMDeviceCollection 
        Dim deviceEnum As New MMDeviceEnumerator
        Dim MMDevices = deviceEnum.EnumerateAudioEndPoints(DataFlow.All, DeviceState.Active)

        For i As Integer = 0 To MMDevices.Count - 1
            Dim Stroka01 As String
            Stroka01 = MMDevices(i).ToString
            ' Unlike УстрваIN, this trims the endpoint text before matching and adding, and reads
            ' no properties.
            Stroka01 = Trim(Stroka01)
            If Stroka01.Contains(Устрво) = True Then 'Проверяем входные и выходные устройства
                OutDevice_LB.Items.Add(Stroka01)
                PlaySound("Pic", "Wait")
                Exit For
            End If
        Next
    End Sub

    'Событие При Откр-ии 'Настройки': Shown()
    Private Sub Nastr_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Runs after the first display: puts the form on top and reruns Шлюз_тчк_CheckedChanged
        ' with the state that Load read from the INI file.
        Me.BringToFront() : TopMost = True

        'Сделать иной ЗАПРОС-БАРД:
        Шлюз_тчк_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Becoming visible or being hovered raises the form above others again, and Настр_Deactivate
    ''' clears TopMost when another window is activated, so the two handlers alternate.
    ''' </summary>
    Private Sub Настр_VisibleChanged(sender As Object, e As System.EventArgs) Handles MyBase.VisibleChanged, MyBase.MouseHover
        If Me.Visible = True Then : Me.BringToFront() : TopMost = True : End If
    End Sub
    Private Sub Настр_Deactivate(sender As Object, e As System.EventArgs) Handles MyBase.Deactivate
        TopMost = False 'Чтоб форма Настроек disabled не висела у них сверху...
    End Sub

End Class
