Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.IO
Partial Public Class Настр
    Inherits System.Windows.Forms.Form

#Region "====== СМС"

 Private Sub Transliter_USB_V_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Transliter_USB_V.MouseHover
        Onn("Если птичка установлена," & vbNewLine & "русские буквы отправляемого сообщения" & vbNewLine &
        "заменятся на соответствующие им английские." & vbNewLine & "Получателю сообщение придёт английскими буквами.")
    End Sub

    Private Sub Podskazki_V_MouseHover(sender As Object, e As EventArgs) Handles Podskazki_V.MouseHover
        Onn("Показывать / НЕ показывать   подсказки" & vbNewLine &
            "о назначении элементов формы программы" & vbNewLine & "при наведении на них курсором мышки.")
    End Sub

    Private Sub Port_CB_MouseHover(sender As Object, e As EventArgs) Handles Port_CB.MouseHover
        Onn("COM-порт, выбранный для отправки СМС." & vbNewLine &
            "Если порт подключен, поле порта ЗЕЛЁНОЕ." & vbNewLine & "Если порт НЕ подключен, - КРАСНОЕ.")
    End Sub

    Private Sub Onn(Podsk As String)
        ' Hints appear only while the hints checkbox is ticked.
        If Podskazki_V.Checked = True Then
            Tablo_USB.Text = Podsk
            Tablo_USB.ForeColor = Color.Orange
        End If
    End Sub

    Private Sub Off(ByVal sender As Object, ByVal e As EventArgs) Handles Port_CB.MouseLeave, Podskazki_V.MouseLeave, Transliter_USB_V.MouseLeave,
        MyEvents.MouseLeave, ClosePort_кн.MouseLeave, Connect_bttn.MouseLeave, RefreshPorts_bttn.MouseLeave
        ' With hints off, the hint box is left as it is, so any text already shown stays.
        If Podskazki_V.Checked = True Then
            Tablo_USB.Text = "" : Tablo_USB.ForeColor = Color.Gray
        End If
    End Sub

#End Region

    Private Sub Podskazki_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Podskazki_V.CheckedChanged
        If Podskazki_V.Checked = True Then
            Port_lbl.Visible = True : Potok_lbl.Visible = True
        Else
            Port_lbl.Visible = False : Potok_lbl.Visible = False
        End If
    End Sub

#Region "====== Проекты"

    Private Sub Шлюз_тчк_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Шлюз_тчк.CheckedChanged
        If Шлюз_тчк.Checked = True Then
            ' Ticking the gateway option closes the COM port through the same handler as the close
            ' button.
            ClosePort_кн_Click(sender, e)
            Проект_Л.Visible = True : Проект_ТБ.Visible = True
            КлючПроекта_Л.Visible = True : КлючПроекта_ТБ.Visible = True
            ТекущийБаланс_Л.Visible = True
            Баланс_Л.Visible = True : Руб_Л.Visible = True : СМСбаланс_V.Visible = True
        Else
            Проект_Л.Visible = False : Проект_ТБ.Visible = False
            КлючПроекта_Л.Visible = False
            КлючПроекта_ТБ.Visible = False : ТекущийБаланс_Л.Visible = False : Баланс_Л.Visible = False
            Руб_Л.Visible = False : СМСбаланс_V.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The pause between messages matters only for the modem, so its controls follow that option.
    ''' </summary>
    Private Sub Модем_тчк_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Модем_тчк.CheckedChanged
        ПаузаМеждуСМС_нисп.Visible = Модем_тчк.Checked : ПаузаМеждуСМС_lbl.Visible = Модем_тчк.Checked : ПаузаМеждуСМС_lbl2.Visible = Модем_тчк.Checked
    End Sub

    Private Sub ПB_лбл_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ПB_лбл.DoubleClick
        ' Double-clicking the label switches masking of the key field on and off.
        If ПВ_ТБ.PasswordChar = "•" Then
            ПВ_ТБ.PasswordChar = ""
        Else ПВ_ТБ.PasswordChar = "•"
        End If
    End Sub

    Private Sub http_сервер_ТБ_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ПВ_ТБ.TextChanged, http_сервер_ТБ.TextChanged
        ' The text and phone placeholders stay literal in this template. The key is appended
        ' exactly as typed.
        Full_http_ТБ.Text = http_сервер_ТБ.Text & "?text=ТекстСообщения&phone=НомерТелефона&key=" & ПВ_ТБ.Text
    End Sub

    Private Sub ВнешнийБраузер_V_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ВнешнийБраузер_V.CheckedChanged
        If ВнешнийБраузер_V.Checked Then
            Браузер_ТБ.Enabled = True : Browser_lbl.Enabled = True : Browserrrr_lbl.Enabled = True
            CMCpause_lbl.Enabled = True : CMCpause_CB.Enabled = True
        Else
            Браузер_ТБ.Enabled = False : Browser_lbl.Enabled = False : Browserrrr_lbl.Enabled = False
            CMCpause_lbl.Enabled = False : CMCpause_CB.Enabled = False
        End If
        Табло_СМС_http.Focus()
    End Sub

    Private Sub CMCpause_CB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CMCpause_CB.TextChanged
        Табло_СМС_http.Focus()
    End Sub

    Private Sub СМС_http_Click(ByVal sender As Object, ByVal e As EventArgs) Handles СМС_http.Click
        Табло_СМС_http.Focus()
    End Sub

#End Region

#Region "====== Убирать баннеры"

    Private Sub УбиратьБаннеры_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles УбиратьБаннеры_V.CheckedChanged
        If УбиратьБаннеры_V.Checked = True Then
            If IsNumeric(УбиратьБаннерыЧерез_CB.Text) = True AndAlso CDbl(УбиратьБаннерыЧерез_CB.Text) * 1000 >= 1 Then
                ' The seconds become milliseconds. For example, "4" gives 4000 ms. Both banner
                ' timers always get the same interval.
                Tablo_Fn.СкрытьБаннерЧерез4с_тмр.Interval = CInt(CDbl(УбиратьБаннерыЧерез_CB.Text) * 1000)
                Tablo_Static.СкрытьБаннерЧерез4с_тмр.Interval = CInt(CDbl(УбиратьБаннерыЧерез_CB.Text) * 1000)
                Tablo_Fn.СкрытьБаннерЧерез4с_тмр.Start()
                Tablo_Static.СкрытьБаннерЧерез4с_тмр.Start()
            Else : Tablo_Fn.СкрытьБаннерЧерез4с_тмр.Stop()
                Tablo_Static.СкрытьБаннерЧерез4с_тмр.Stop()
            End If
        Else : Tablo_Fn.СкрытьБаннерЧерез4с_тмр.Stop() : Tablo_Static.СкрытьБаннерЧерез4с_тмр.Stop()
        End If
        Focus_Out()
    End Sub

#End Region

#Region "====== Список каналов"

    ' ------------------обновляет беспощадно таблицу каналов при ошибке - ошибка - таблица реанимации не читается из-за смены версий ----
    Private Sub СписокКаналов_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles СписокКаналов.DataError
        СписокКаналов.ClearSelection()
        MessageBox.Show("Место ошибки - таблица списка каналов  " & Chr(34) & sender.name & Chr(34) & "." & vbNewLine &
                        "Причина ошибки - " & e.Exception.Message & "." & vbNewLine & vbNewLine &
                        "Возможно, ошибка считывания данных из таблицы -" & vbNewLine &
                        "списка каналов в окне настроек." & vbNewLine &
                        "Это возможно при переходе на новую версию" & vbNewLine &
                        "(с версии 0.0.0.36 и более ранних на версию выше 0.0.0.36) ." & vbNewLine & vbNewLine &
                        "Данные таблицы списка каналов будут обнулены." & vbNewLine &
                        "Настройте таблицу каналов в окне настроек" & vbNewLine &
                        "и сохранитесь кнопкой с дискеткой в том же окне.", Application.ProductName)
        ' A reset failure on one row shows a message and leaves the rows after it unchanged.
        For i = 0 To СписокКаналов.Rows.Count - 1
            Try
                СписокКаналов.Item("СработокДоАварии", i).Value = ""
                СписокКаналов.Item("Fn", i).Value = ""
                СписокКаналов.Item("Карт", i).Value = "" : СписокКаналов.Item("V_Fn", i).Value = False
                СписокКаналов.Item("V_Карт", i).Value = False : СписокКаналов.Item("Откл", i).Value = ""
                СписокКаналов.Item("Вкл", i).Value = ""
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & vbNewLine & "Ошибка обнуления данных таблицы списка каналов.", Application.ProductName)
                Exit For
            End Try
        Next
    End Sub

#End Region

    Private Sub ПрозрФЗ_CB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ПрозрФЗ_CB.TextChanged
        For Each run As Form In Application.OpenForms ' --------- прозрачность формы зума при изменении в комбо-боксе
            If run.Name = "ФЗ" Then
                ' The combo value is a percentage. For example, 80 gives an opacity of 0.8. Only
                ' open forms named "ФЗ" are changed.
                run.Opacity = Double.Parse(ПрозрФЗ_CB.Text) / 100
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replacing a comma with a point lets "1,5" and "1.5" both parse under the invariant culture.
    ''' That value gives 1500 ms. The Double result is rounded into the Integer interval.
    ''' </summary>
    Private Sub ИнтПереключКан_CB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ИнтПереключКан_CB.TextChanged
        Фест.ПереключКан_тмр.Interval = Double.Parse(Replace(ИнтПереключКан_CB.Text, ",", "."), Globalization.CultureInfo.InvariantCulture) * 1000
    End Sub

#Region "====== Мерелка кнопки экранов в начальный размер"

    Private Sub ОбновитьЭкраны_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ОбновитьЭкраны_кн.Click
        ' Parsing and writing the width back normalises the text. It throws unless the text is a
        ' whole number in Short range.
        TBscreen_W_TB.Text = CInt(Short.Parse(TBscreen_W_TB.Text))
        ' Height is kept at 4:3 of the width. For example, 201 / 4 * 3 = 150.75, which rounds to
        ' 151.
        TBscreen_H_TB.Text = Math.Round(Short.Parse(TBscreen_W_TB.Text) / 4 * 3)
        Фест.CreateScreens()
        SCREENs.РазмерыОкнаЭкранов()
        ФотоКартКан.НастрРамкиФотоКартКан()
        ФЗД.НастрРамкиЗамиранияФЗД()
        If ПоказыватьРамкуSCREENs_V.Checked = True Then SCREENs.Рамка()
        ' "Wait" blocks the UI until the sound ends. The +/- buttons use "BG" so repeated clicks
        ' are not held up.
        PlaySound("Vshick", "Wait")
        Табло_Экр.Focus()
    End Sub

    Private Sub РазмерЭкрУвелич_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles РазмерЭкрУвелич_кн.Click
        TBscreen_W_TB.Text = Short.Parse(TBscreen_W_TB.Text) + 1
        TBscreen_H_TB.Text = Math.Round(Short.Parse(TBscreen_W_TB.Text) / 4 * 3)
        Фест.CreateScreens()
        SCREENs.РазмерыОкнаЭкранов()
        ФотоКартКан.НастрРамкиФотоКартКан()
        ФЗД.НастрРамкиЗамиранияФЗД()
        If ПоказыватьРамкуSCREENs_V.Checked = True Then SCREENs.Рамка()
        PlaySound("Vshick", "BG")
        Табло_Экр.Focus()
    End Sub

    Private Sub РазмерЭкрУменьш_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles РазмерЭкрУменьш_кн.Click
        TBscreen_W_TB.Text = Short.Parse(TBscreen_W_TB.Text) - 1
        TBscreen_H_TB.Text = Math.Round(Short.Parse(TBscreen_W_TB.Text) / 4 * 3)
        Фест.CreateScreens()
        SCREENs.РазмерыОкнаЭкранов()
        ФотоКартКан.НастрРамкиФотоКартКан()
        ФЗД.НастрРамкиЗамиранияФЗД()
        If ПоказыватьРамкуSCREENs_V.Checked = True Then SCREENs.Рамка()
        PlaySound("Vshick", "BG")
        Табло_Экр.Focus()
    End Sub

    Private Sub ПоказыватьРамкуSCREENs_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ПоказыватьРамкуSCREENs_V.CheckedChanged
        ПоказатьСкрытьРамкуSCREENs()
    End Sub
    Sub ПоказатьСкрытьРамкуSCREENs()
        If ПоказыватьРамкуSCREENs_V.Checked = True Then
            SCREENs.age_TT.Visible = True : SCREENs.age_RR.Visible = True : SCREENs.age_BB.Visible = True : SCREENs.age_LL.Visible = True : SCREENs.Рамка()
        Else : SCREENs.age_TT.Visible = False : SCREENs.age_RR.Visible = False : SCREENs.age_BB.Visible = False : SCREENs.age_LL.Visible = False
        End If
        PlaySound("Vshick", "Wait")
    End Sub
    ''' <summary>
    ''' A missing file plays nothing and raises no error. Any Sposob other than "BG" or "Wait" also
    ''' plays nothing.
    ''' </summary>
    Public Sub PlaySound(SoundName As String, Sposob As String)
        Dim StartPath As String = Application.StartupPath & "\SOUNDs\" & SoundName & ".wav"
        If File.Exists(StartPath) Then
            If Sposob = "BG" Then My.Computer.Audio.Play(StartPath, AudioPlayMode.Background)
            If Sposob = "Wait" Then My.Computer.Audio.Play(StartPath, AudioPlayMode.WaitToComplete)
        End If
    End Sub
#End Region

    Private Sub ПУгориз_тчк_CheckedChanged(sender As Object, e As EventArgs) Handles ПУгориз_тчк.CheckedChanged
        ' The horizontal layout moves the button panel beside the clock on a 300×76 window. The
        ' vertical one puts it below on a 254×134 window.
        If ПУгориз_тчк.Checked = True Then
            Фест.ПанельЧАСОВ.Top = 2 : Фест.ЭлКлк_Л.Top = 27 : Фест.ЭлКлкSS_Л.Top = 39 : Фест.ПанельКН.Top = 4
            Фест.Width = 300 : Фест.Height = 76
        Else : Фест.ПанельЧАСОВ.Top = 2 : Фест.НазвКанала_Л.Top = 0 : Фест.ЭлКлк_Л.Top = 20 : Фест.ЭлКлкSS_Л.Top = 32 : Фест.ПанельКН.Top = 62
            Фест.Width = 254 : Фест.Height = 134
        End If
    End Sub

#Region "====== Глюк  в цветах"

    Private Sub УровеньСерого_нисп_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles УровеньСерого_нисп.SelectedIndexChanged
        УрRGB = Byte.Parse(УровеньСерого_нисп.Text)
        УровеньСерого_lbl.BackColor = Color.FromArgb(УрRGB, УрRGB, УрRGB)
        ГлюкРоссии_V.BackColor = УровеньСерого_lbl.BackColor
        ОттенокЧёрного_lbl.BackColor = УровеньСерого_lbl.BackColor
        ' While this option is ticked the clock colours are left alone. Otherwise the clock panel
        ' and both clock labels take the main form's background.
        If ГлюкРоссии_V.Checked = True Then
        Else Фест.ПанельЧАСОВ.BackColor = Фест.BackColor : Фест.ЭлКлк_Л.BackColor = Фест.BackColor : Фест.ЭлКлкSS_Л.BackColor = Фест.BackColor
        End If
    End Sub

    Private Sub ГлюкРоссии_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ГлюкРоссии_V.CheckedChanged
        ' Unticking resets the clock colours to the main form's background. Ticking changes
        ' nothing here.
        If ГлюкРоссии_V.Checked = True Then
        Else Фест.ПанельЧАСОВ.BackColor = Фест.BackColor : Фест.ЭлКлк_Л.BackColor = Фест.BackColor : Фест.ЭлКлкSS_Л.BackColor = Фест.BackColor
        End If
    End Sub

#End Region

#Region "====== Звуки"

    Private Sub SoundTest_PB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SoundTest_PB.Click
        Focus_Out()
        SoundTest_PB.Refresh()
        PlaySound("Pic", "Wait")
        Dim ProGress As Color
        ' The first row's sound colour decides the next state for every row. The cycle is
        ' LimeGreen to Info, Info to Moccasin, Moccasin to LimeGreen, and an uncoloured cell
        ' counts as LimeGreen so it moves to Info. This matches the per-cell cycle in CellClick.
        If СписокКаналов.Item("Звук", 0).Style.BackColor.Name = "0" Then
            ProGress = Color.FromKnownColor(KnownColor.Info)
        Else
            ' Color equality compares the known-colour identity as well as ARGB. Only cells
            ' coloured through these same constants match a Case.
            Select Case СписокКаналов.Item("Звук", 0).Style.BackColor
                Case Color.LimeGreen
                    ProGress = Color.FromKnownColor(KnownColor.Info)
                Case Color.FromKnownColor(KnownColor.Info)
                    ProGress = Color.FromKnownColor(KnownColor.Moccasin)
                Case Color.FromKnownColor(KnownColor.Moccasin)
                    ProGress = Color.LimeGreen
            End Select
        End If
        For i As Integer = 0 To СписокКаналов.Rows.Count - 1
            СписокКаналов.Item("Звук", i).Style.BackColor = ProGress
            ' Only Moccasin and LimeGreen change the image. Moving to Info keeps whatever image
            ' the cell already had.
            If ProGress = Color.FromKnownColor(KnownColor.Moccasin) Then СписокКаналов.Item("Звук", i).Value = My.Resources.SoundOff
            If ProGress = Color.LimeGreen Then СписокКаналов.Item("Звук", i).Value = My.Resources.SoundOn
        Next
        СписокКаналов.ClearSelection()
    End Sub

#End Region

    Private Sub Int_LR_CB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Int_LR_CB.SelectedIndexChanged
        Фест.LR_тмр.Interval = Double.Parse(Replace(Int_LR_CB.Text, ",", "."), Globalization.CultureInfo.InvariantCulture) * 1000
        ПодсчётИнтервалаИзмерУровнейLR()
    End Sub

    Private Sub Отчётов_CB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Отчётов_CB.SelectedIndexChanged
        ПодсчётИнтервалаИзмерУровнейLR()
    End Sub

    Private Sub ПодсчётИнтервалаИзмерУровнейLR()
        ' The total measurement time is the interval times the number of reports. For example, 0.5
        ' × 10 gives "5 с". Any text that fails to parse shows "????" and does not throw.
        Try : ИнтИзмерУр_ТБ.Text = (Double.Parse(Replace(Int_LR_CB.Text, ",", "."), Globalization.CultureInfo.InvariantCulture) * Double.Parse(Отчётов_CB.Text)).ToString & " с"
        Catch ex As Exception : ИнтИзмерУр_ТБ.Text = "????"
        End Try
    End Sub

#Region "====== Таблица каналов"

    Private Sub СписокКаналов_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles СписокКаналов.CellClick
        If СписокКаналов.Columns(СписокКаналов.CurrentCell.ColumnIndex).Name = "V_LR" Then
            ' Value is compared late-bound, so an empty cell counts as False and the first click
            ' turns it on.
            If СписокКаналов.Item("V_LR", СписокКаналов.CurrentRow.Index).Value = False Then
                СписокКаналов.Item("V_LR", СписокКаналов.CurrentRow.Index).Value = True
                СписокКаналов.Item("V_LR", СписокКаналов.CurrentRow.Index).Style.BackColor = Color.LimeGreen
            Else
                СписокКаналов.Item("V_LR", СписокКаналов.CurrentRow.Index).Value = False
                СписокКаналов.Item("V_LR", СписокКаналов.CurrentRow.Index).Style.BackColor = Color.FromKnownColor(KnownColor.Info)
            End If

            СписокКаналов.ClearSelection()
            СписокКаналов.ClearSelection()
        Else
            Try
                ' Any exception from this column check is ignored.
                If СписокКаналов.CurrentCell.ColumnIndex = 3 Then СписокКаналов.ClearSelection()
            Catch
            End Try
            If СписокКаналов.Columns(СписокКаналов.CurrentCell.ColumnIndex).Name = "Звук" Then
                For i As Integer = 0 To СписокКаналов.Rows.Count - 1
                    If i = СписокКаналов.CurrentCell.RowIndex Then
                        ' An uncoloured cell has Color.Empty, whose Name is "0". It is first set
                        ' to Info and then falls into the next test, so one click takes a new cell
                        ' straight to Moccasin with the sound-off image. Exit For stops the later
                        ' tests from moving the same cell again in this click.
                        If СписокКаналов.Item("Звук", i).Style.BackColor.Name = "0" Then СписокКаналов.Item("Звук", i).Style.BackColor = Color.FromKnownColor(KnownColor.Info)
                        If СписокКаналов.Item("Звук", i).Style.BackColor = Color.LimeGreen Then СписокКаналов.Item("Звук", i).Style.BackColor = Color.FromKnownColor(KnownColor.Info) : Exit For
                        If СписокКаналов.Item("Звук", i).Style.BackColor = Color.FromKnownColor(KnownColor.Info) Then СписокКаналов.Item("Звук", i).Style.BackColor = Color.FromKnownColor(KnownColor.Moccasin) : СписокКаналов.Item("Звук", i).Value = My.Resources.SoundOff : Exit For
                        If СписокКаналов.Item("Звук", i).Style.BackColor = Color.FromKnownColor(KnownColor.Moccasin) Then СписокКаналов.Item("Звук", i).Style.BackColor = Color.LimeGreen : СписокКаналов.Item("Звук", i).Value = My.Resources.SoundOn : Exit For
                    End If
                Next
            End If
            СписокКаналов.ClearSelection()
        End If
    End Sub

    Private Sub СписокКаналов_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles СписокКаналов.SelectionChanged
        ' Clicks on the toggle columns are left to CellClick, so toggling a flag does not switch
        ' the channel.
        If СписокКаналов.Columns(СписокКаналов.CurrentCell.ColumnIndex).Name = "V_LR" Or СписокКаналов.Columns(СписокКаналов.CurrentCell.ColumnIndex).Name = "Звук" Or
            СписокКаналов.Columns(СписокКаналов.CurrentCell.ColumnIndex).Name = "V_SMS" Then
        Else
            Dim SwRes As Integer, Промежуточная_ПроНаз As Integer = СписокКаналов.CurrentCell.RowIndex, Set_Pro As Integer
            ' This stops a row index past the last row from reaching the channel command.
            If Промежуточная_ПроНаз > СписокКаналов.RowCount - 1 Then Exit Sub
            ' When an instance name is given, the window title becomes "BeholdTV." followed by
            ' that name. Otherwise the default title is used.
            If Inst_CB.Text <> "" Then hBhWnd = FindWindow(WIN_CLASS, "BeholdTV." & Inst_CB.Text) Else hBhWnd = FindWindow(WIN_CLASS, APP_NAME)

            ' The channel sent is the row index plus one, so row 0 selects channel 1.
            Set_Pro = 1225 : SwRes = SendMessageA(hBhWnd, WM_BHCMD, Set_Pro, Промежуточная_ПроНаз + 1)
            ' All cells except the toggle columns go back to Info, then the current row is painted
            ' orange. The toggle columns keep the colours that show their state.
            For qqw As Integer = 0 To СписокКаналов.RowCount - 1
                For rer As Integer = 0 To СписокКаналов.ColumnCount - 1
                    If _
                            СписокКаналов.Columns(СписокКаналов.Item(rer, qqw).ColumnIndex).Name <> "V_Карт" And
                            СписокКаналов.Columns(СписокКаналов.Item(rer, qqw).ColumnIndex).Name <> "V_LR" And
                            СписокКаналов.Columns(СписокКаналов.Item(rer, qqw).ColumnIndex).Name <> "V_Fn" And
                            СписокКаналов.Columns(СписокКаналов.Item(rer, qqw).ColumnIndex).Name <> "Звук" Then
                        СписокКаналов.Item(rer, qqw).Style.BackColor = Color.FromKnownColor(KnownColor.Info)
                    End If
                Next
            Next
            СписокКаналов.Item("N", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("Канал", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("LL", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("RR", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("Fn", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("СработокДоАварии", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("Карт", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("Откл", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
                СписокКаналов.Item("Вкл", Промежуточная_ПроНаз).Style.BackColor = Color.Orange
            СписокКаналов.ClearSelection()
        End If
    End Sub

#End Region

#Region "====== Индикаторы в окне настроек"

    Private Sub InDevice_LB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles InDevice_LB.SelectedIndexChanged
        Фест.PlayerSTART() : Focus_Out()
    End Sub

    Private Sub OutDevice_LB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OutDevice_LB.SelectedIndexChanged
        Фест.PlayerSTART() : Focus_Out()
    End Sub

#End Region

End Class
