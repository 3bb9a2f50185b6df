' Drives the report form's grid of logged events. Selecting rows shows the matching PNG snapshot,
' and selecting several rows shows the time between the first and last selected events. Every
' selection change calls ПоказатьСнимок, which builds the snapshot path from the current row's
' cells and the chosen date. It hands that path to the Prosmotr viewer, the small PB preview and,
' when НаПЭ_V is checked, SCREENs.Duty_PB. Two link handlers hide rows of routine or non-specific
' events, then move the current cell to the nearest visible row at or below the saved one. A timer
' reloads today's table when today's report file is rewritten, and other handlers toggle the
' preview size and which controls sit in front.
Imports System.IO

Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on mouse-up in the grid and on clicks of the duration label and button. It recomputes
    ''' the duration first, then picks which overlay to show, then, for a click in column 2, toggles
    ''' the emphasis of the SCREENs label named after the row's channel.
    ''' </summary>
    Private Sub Tabl_Ot4et_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tabl_Ot4et.MouseUp, DlitAvarii_lbl.Click, DlitAvarii_кн.Click

        If Tabl_Ot4et.RowCount = 0 Then Exit Sub

        DlitAvarii()  'Вставка Высчитывания длительности аварий
        '
        If Tabl_Ot4et.SelectedCells.Count <= 1 Then 'И если выделено Более/одна ячейка, то
            ' With one cell or none selected there is no span to measure, so the clock goes in
            ' front; two or more cells show the duration label.
            ElClock_lbl.BringToFront() 'Покажем Стрелки Часов
        Else
            DlitAvarii_lbl.BringToFront() 'Покажем Время Дл. Аварий
        End If

        ' The Catch is empty, so a missing current row or a failed lookup just skips the label
        ' toggle, and the lines after End Try still run.
        Try

            If Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Value <> "" And Tabl_Ot4et.CurrentCell.ColumnIndex = 2 Then
                '  Мeняем Bид Haдпиcи в СКРИН, если Bыделeн || (БЫЛ)шeлчoк | в Колонке "Канал"
                '     Ищем Hадпиcь в Cкрине

                For Each eHazBand As Object In SCREENs.Controls 'и Teкcт Hадпиcи cтaнeт Большe или MeHЬШe
                    ' Labels and pictures on SCREENs share the channel's name, so matching both
                    ' the type and the name picks the channel label; Exit For stops after the
                    ' first match.
                    If eHazBand.GetType().ToString = "System.Windows.Forms.Label" And eHazBand.Name = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Value Then

                        ' A font size of 10 or less counts as the normal state: it grows to 18 and
                        ' takes the grid cell's colours. Any larger size is reset to
                        ' НазвКанала_lbl's font and colours, so repeated clicks alternate.
                        If eHazBand.Font.Size <= 10 Then
                            eHazBand.Font = New Font(SCREENs.НазвКанала_lbl.Font.FontFamily, 18)
                            eHazBand.BackColor = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Style.BackColor
                            eHazBand.ForeColor = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Style.ForeColor
                            '       ,СMeCТИМ Hадпиcь
                            For Each PicNextToBand_p As Object In SCREENs.Controls
                                If PicNextToBand_p.GetType().ToString = "System.Windows.Forms.PictureBox" And PicNextToBand_p.Name = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Value Then

                                    ' Centres the label on the same-named PictureBox and puts its
                                    ' bottom 2 px above the picture's bottom. For example, a
                                    ' picture at Left 100 and Width 200 with a label Width of 60
                                    ' gives Left 100 + 100 − 30 = 170. This runs after the font is
                                    ' set, so it uses the label's current size.
                                    eHazBand.Left = PicNextToBand_p.Left + (PicNextToBand_p.Width \ 2) - (eHazBand.Width \ 2)
                                    eHazBand.Top = PicNextToBand_p.top + PicNextToBand_p.height - eHazBand.height - 2
                                End If
                            Next
                        Else
                            eHazBand.Font = SCREENs.НазвКанала_lbl.Font
                            eHazBand.BackColor = SCREENs.НазвКанала_lbl.BackColor
                            eHazBand.ForeColor = SCREENs.НазвКанала_lbl.ForeColor
                            For Each PicNextToBand_p As Object In SCREENs.Controls
                                If PicNextToBand_p.GetType().ToString = "System.Windows.Forms.PictureBox" And PicNextToBand_p.Name = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentRow.Index).Value Then

                                    eHazBand.Left = PicNextToBand_p.Left + (PicNextToBand_p.Width \ 2) - (eHazBand.Width \ 2)
                                    eHazBand.Top = PicNextToBand_p.top + PicNextToBand_p.height - eHazBand.height - 2
                                End If
                            Next
                        End If

                        Exit For
                    End If
                Next

            End If
        Catch ex As Exception

        End Try

        ' Keeps the preview and its close button above the overlays just brought forward, then
        ' returns focus to the grid.
        PB.BringToFront()
        Close_кн.BringToFront()
        Focus_Out()

    End Sub

    ''' <summary>
    ''' Measures the span between the first and last selected rows, by row index, in the Событие
    ''' column. It reads each row's Время cell and writes the result as hh:mm:ss to DlitAvarii_lbl.
    ''' </summary>
    Private Sub DlitAvarii()
        'Вставка Высчитывания длительности аварий
        Dim Строка, ПереврIndx As Integer
        Dim DTTM_ДригИндекс As DateTime
        Dim DifHour, DifMin, DifSec As Long

        Dim DTTM_СтартИндекс As DateTime
        ' Scans from the top for the first row whose Событие cell is selected. A Время value that
        ' Date.Parse rejects shows "--:--:--" and ends the method.
        For Строка = 0 To Tabl_Ot4et.Rows.Count - 1
            Try
                If Tabl_Ot4et("Событие", Строка).Selected Then
                    DTTM_СтартИндекс = Date.Parse(Tabl_Ot4et("Время", Строка).Value)
                    Tabl_Ot4et("Время", Строка).Selected = Not Tabl_Ot4et("Время", Строка).Selected
                    Exit For
                End If
            Catch ex As Exception
                DlitAvarii_lbl.Text = "--:--:--"
                Return
            End Try
        Next

        ' Scans from the bottom for the last selected row. With one selected row both scans hit
        ' the same row, and the result is 00:00:00. If no Событие cell is selected, both dates
        ' keep their default value, which also gives 00:00:00.
        For ПереврIndx = Tabl_Ot4et.Rows.Count - 1 To 0 Step -1
            Try
                If Tabl_Ot4et("Событие", ПереврIndx).Selected Then
                    DTTM_ДригИндекс = Date.Parse(Tabl_Ot4et("Время", ПереврIndx).Value)
                    Tabl_Ot4et("Время", ПереврIndx).Selected = Not Tabl_Ot4et("Время", ПереврIndx).Selected
                    Exit For
                End If
            Catch ex As Exception
                DlitAvarii_lbl.Text = "--:--:--"
                Return
            End Try
        Next

        ' DateDiff with Hour, Minute and Second returns whole units of the full span, so each
        ' count includes the larger units. Math.Abs makes the order of the two rows irrelevant.
        DifHour = DateDiff(DateInterval.Hour, DTTM_ДригИндекс, DTTM_СтартИндекс)
        DifMin = DateDiff(DateInterval.Minute, DTTM_ДригИндекс, DTTM_СтартИндекс)
        DifSec = DateDiff(DateInterval.Second, DTTM_ДригИндекс, DTTM_СтартИндекс)

        DifHour = Math.Abs(DifHour)
        DifMin = Math.Abs(DifMin)
        DifSec = Math.Abs(DifSec)

        ' Removes the larger units. For a span of 1 h 30 min 15 s the counts are 1, 90 and 5415,
        ' giving 90 − 60 = 30 minutes and 5415 − 3600 − 1800 = 15 seconds. DifMin must be reduced
        ' before DifSec uses it.
        DifMin = DifMin - (DifHour * 60)
        DifSec = DifSec - (DifHour * 3600) - (DifMin * 60)

        ' Format "00" pads to two digits but never truncates, so 123 hours prints as "123".
        DlitAvarii_lbl.Text = Format(DifHour, "00") & ":" & Format(DifMin, "00") & ":" & Format(DifSec, "00")

    End Sub

    ''' <summary>
    ''' Every selection change reloads the snapshot, so both arrow keys and clicks update the
    ''' preview.
    ''' </summary>
    Private Sub Tabl_Ot4et_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabl_Ot4et.SelectionChanged
        'Выведем Pic отчёта в Small Pict_Box в зависимости от Выделенного/той Строки(Ячейки) Таблицы
        ПоказатьСнимок()

    End Sub

    ''' <summary>
    ''' Builds the snapshot file path from the current row and the date shown in AnotherDate_Lbl,
    ''' then loads it into whichever viewers are enabled.
    ''' </summary>
    Private Sub ПоказатьСнимок()

        If Tabl_Ot4et.RowCount = 0 Then Exit Sub

        Dim dirr, kanalN, SobytieN, ДаДатаСн As String
        Dim ПапкаКупир, ДатаПапки As String
        ДаДатаСн = ""
        ДатаПапки = ""
        kanalN = ""
        ПапкаКупир = ""
        SobytieN = ""
        dirr = ""

        ' "Сегодня" stands for today, formatted as the current culture's short date; any other
        ' text is used as the folder name as it is.
        If AnotherDate_Lbl.Text = "Сегодня" Then
            ДаДатаСн = Date.Today.ToShortDateString
        Else
            ДаДатаСн = AnotherDate_Lbl.Text
        End If

        Try
            ДатаПапки = Replace(Tabl_Ot4et(0, Tabl_Ot4et.CurrentCell.RowIndex).Value, ":", "-")
            kanalN = Tabl_Ot4et(1, Tabl_Ot4et.CurrentCell.RowIndex).Value
            ПапкаКупир = Tabl_Ot4et("Канал", Tabl_Ot4et.CurrentCell.RowIndex).Value
            SobytieN = Tabl_Ot4et("Событие", Tabl_Ot4et.CurrentCell.RowIndex).Value
            ' The path is StartupPath\Отчёты\<date>\ followed by column 0, column 1, Канал and
            ' Событие joined by four spaces, plus ".png". Colons in column 0 become hyphens
            ' because Windows file names cannot hold ':', so "12:30:05" becomes "12-30-05".
            dirr = Application.StartupPath & "\Отчёты\" & ДаДатаСн & "\" & ДатаПапки & "    " & kanalN & "    " & ПапкаКупир & "    " & SobytieN & ".png"

            ' Prosmotr gets the path and title even when the file is missing. Only the Visible
            ' settings depend on File.Exists, and a missing file leaves them all as they were.
            Prosmotr.PictBox_PB.ImageLocation = dirr
            Prosmotr.Text = ДатаПапки & "    " & kanalN & "    " & ПапкаКупир & "    " & SobytieN
            If System.IO.File.Exists(dirr) Then
                Prosmotr.PictBox_PB.Visible = True
                ' Duty_PB and the small PB are filled only while their check boxes are on; the
                ' check-box handlers call this method again after being switched on.
                If НаПЭ_V.Checked Then
                    SCREENs.Duty_PB.ImageLocation = dirr
                End If
                If ИспБыстрПросмотр_V.Checked Then
                    PB.ImageLocation = dirr
                    PB.Visible = True
                End If


            End If
        Catch ex As Exception
            ' Reached when there is no current cell or a cell read fails; both previews are
            ' hidden.
            Prosmotr.PictBox_PB.Visible = False
            PB.Visible = False
        End Try

        Prosmotr.Close_кн.BringToFront()

        If Tabl_Ot4et.SelectedCells.Count <= 1 Then 'И если выделено Более/одна ячейка, то
            ElClock_lbl.BringToFront() 'Покажем Стрелки Часов
        End If

        PB.BringToFront()
        Close_кн.BringToFront()

    End Sub

    Private Sub NoOt4etFile_Lbl_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoOt4etFile_lbl.Click
        NoOt4etFile_lbl.Text = ""
        NoOt4etFile_lbl.Visible = False
    End Sub

    ''' <summary>
    ''' Hides rows whose event text contains "Замёрз" but not "КОНКРЕТНО", or contains "нет Fn
    ''' предв". It then restores a current cell near the one the user had.
    ''' </summary>
    Private Sub СкрытьНеконкретные_ЛКн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СкрытьНеконкретные_ЛКн.Click
        Dim i As Integer
        Dim iR As Short
        'Обозначается(при условии) тем, что в DataGridView.Rows[x].Cells["Название Столбца"].Value.ToString() - контроллируется  СОДЕРЖИТ_ЛИ_В_СЕБЕ... 
        Try : StrN = Tabl_Ot4et.CurrentCell.RowIndex
        Catch : End Try

        With Tabl_Ot4et
            For i = 0 To .Rows.Count - 1
                ' VB's And binds tighter than Or, so the test reads (Замёрз And Not КОНКРЕТНО) Or
                ' "нет Fn предв". Contains is case-sensitive and ordinal, so each phrase must
                ' match exactly.
                If .Item("Событие", i).Value.ToString.Contains("Замёрз") And Not .Item("Событие", i).Value.ToString.Contains("КОНКРЕТНО") Or .Item("Событие", i).Value.ToString.Contains("нет Fn предв") Then
                    .Rows(i).Visible = False
                End If
            Next
        End With

        ' Setting CurrentCell to a cell in a hidden row throws, so the loop walks down from the
        ' saved row StrN and stops at the first visible one. If none is visible, the loop ends
        ' without a change.
        For iR = StrN To Tabl_Ot4et.Rows.Count - 1
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et.Item("Событие", iR) : Catch : Continue For : End Try
            Exit For
        Next

        СкрытьНеконкретные_ЛКн.Text = ""
        ' Clearing the link text removes the "•" that the timer sets when it reloads the table.
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the handler above, but hides service messages. These are program
    ''' start and stop, mass checks of pictures and Fn, playback errors, failed SMS and e-mail,
    ''' sound alerts and "Контр.карт." entries.
    ''' </summary>
    Private Sub СкрытьДействия_ЛКн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СкрытьДействия_ЛКн.Click
        Dim i As Integer
        Dim iR As Short
        'Обозначается(при условии) тем, что в DataGridView.Rows[x].Cells["Название Столбца"].Value.ToString() - контроллируется  СОДЕРЖИТ_ЛИ_В_СЕБЕ... 
        Try : StrN = Tabl_Ot4et.CurrentCell.RowIndex
        Catch : End Try

        With Tabl_Ot4et
            For i = 0 To .Rows.Count - 1
                ' Each of the 11 phrases is a separate case-sensitive Contains test, and any one
                ' match hides the row.
                If .Item("Событие", i).Value.ToString.Contains("Программа ОТКРЫТА") Or .Item("Событие", i).Value.ToString.Contains("Программа ЗАКРЫТА") Or .Item("Событие", i).Value.ToString.Contains("Контроль КАРТИНОК всех каналов") Or .Item("Событие", i).Value.ToString.Contains("Контроль Fn всех каналов") Or .Item("Событие", i).Value.ToString.Contains("Контроль Fn данного канала") Or .Item("Событие", i).Value.ToString.Contains("не может быть воспроизведён") Or .Item("Событие", i).Value.ToString.Contains("СМС НЕ отправлено") Or .Item("Событие", i).Value.ToString.Contains("E-mail НЕ отправлено") Or .Item("Событие", i).Value.ToString.Contains("Звуковое оповещение") Or .Item("Событие", i).Value.ToString.Contains("Пpoгрaммa ЗAКPЫTА пo причинe") Or .Item("Событие", i).Value.ToString.Contains("Контр.карт.") Then
                    .Rows(i).Visible = False
                End If
            Next
        End With

        ' Runs the same visible-row search as the handler above.
        For iR = StrN To Tabl_Ot4et.Rows.Count - 1
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et.Item("Событие", iR) : Catch : Continue For : End Try
            Exit For
        Next

        СкрытьДействия_ЛКн.Text = ""
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()

    End Sub

    ''' <summary>
    ''' Returns keyboard focus to the grid after button clicks, so arrow keys keep moving through
    ''' rows.
    ''' </summary>
    Sub Focus_Out()
        Tabl_Ot4et.Focus()

    End Sub

    ''' <summary>
    ''' Polls today's report file and reloads the table only when its last-write time changes.
    ''' </summary>
    Private Sub ОбновлОтчёта_тмр_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОбновлОтчёта_тмр.Tick

        ' Обновляет Cводну таблицу ОТЧЁТА после Перезаписи Ф-Т-С в 00:00 Нового Дня

        If File.Exists(Application.StartupPath & "\Отчёты\" & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "00") & ".txt") Then

            ' The file name is day.month.year.txt with a two-digit day and month; Format with "00"
            ' leaves the four-digit year whole.
            Dim fi = New FileInfo(Application.StartupPath & "\Отчёты\" & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "00") & ".txt")
            ' ВремяПерез is empty until the first tick that finds the file, so that tick only
            ' records the time. After that, each change triggers one reload, because the new time
            ' is stored right after the comparison.
            If (fi.LastWriteTime.ToString <> ВремяПерез) And (ВремяПерез <> "") Then
                СкрытьНеконкретные_ЛКн.Text = "•"
                СкрытьДействия_ЛКн.Text = "•"
                ' Resets the markers on both hide links and sets the calendar to today. It then
                ' reloads the table and reapplies the channel and event filters in that order.
                ' Finally it marks the date label as today in green and calls ToEnd.
                Datta = Now.Date.ToShortDateString
                PickDate_Clndr.SetDate(CDate(Datta))

                ДополнитьТаблицуОтчёта(Datta)
                ВыборкаПоКАНАЛУ(sender, e)
                ВыборкаПоСОБЫТИЮ(sender, e)

                AnotherDate_Lbl.Text = "Сегодня"
                AnotherDate_Lbl.ForeColor = Color.LimeGreen

                ToEnd()
            End If
            ВремяПерез = fi.LastWriteTime.ToString
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the preview toggles it between small and large.
    ''' </summary>
    Private Sub PB_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB.MouseDoubleClick

        БОЛЬШмал_снимок()

    End Sub

    Private Sub Tabl_Ot4et_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabl_Ot4et.CellDoubleClick

        ' Only a double-click in the Событие column toggles the preview size.
        If Tabl_Ot4et.CurrentCell.ColumnIndex = Tabl_Ot4et.Columns.Item("Событие").Index Then БОЛЬШмал_снимок()

    End Sub

    Private Sub БОЛЬШмал_снимок()

        ' A preview narrower than the form minus 2 px grows to form width − 2 with a 4:3 height,
        ' so a form 802 wide gives 800 × 600. Otherwise it returns to 186 × 140 at the same
        ' top-left.
        If PB.Width < Me.Width - 2 Then
            PB.Width = Me.Width - 2
            PB.Height = (PB.Width \ 4) * 3
            ' Setting Width and Height fires PB_Resize, which places the close button with a 2 px
            ' margin. These lines run after it, so the large view ends with a 3 px margin and the
            ' button 4 px below the top.
            Close_кн.Top = PB.Top + 4
            Close_кн.Left = PB.Left + PB.Width - Close_кн.Width - 3
        Else
            PB.Width = 186
            PB.Height = 140
            Close_кн.Top = PB.Top + 2
            Close_кн.Left = PB.Left + PB.Width - Close_кн.Width - 2
        End If


    End Sub

    Private Sub PB_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.Resize

        ' Keeps the close button at the preview's top-right corner whenever the preview changes
        ' size.
        Close_кн.Left = PB.Left + PB.Width - Close_кн.Width - 2

        Close_кн.BringToFront()

    End Sub

    Private Sub Close_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_кн.Click

        ' Only hides the preview; its size and image stay for the next time it is shown.
        PB.Visible = False

    End Sub

    Private Sub PB_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.VisibleChanged

        ' Keeps the close button above the preview whenever the preview is shown or hidden.
        Close_кн.BringToFront()

    End Sub

    Private Sub НаПЭ_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles НаПЭ_кн.Click

        НаПЭ_V.Checked = Not НаПЭ_V.Checked
        ' The button only flips the check box, so the real work happens in НаПЭ_V_CheckedChanged.
        Focus_Out()

    End Sub

    Private Sub НаПЭ_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles НаПЭ_V.CheckedChanged

        ' On check, Duty_PB covers the whole SCREENs form and comes forward, and open forms named
        ' "ФЗ" are hidden. ПоказатьСнимок runs after Checked is true, so the snapshot reaches
        ' Duty_PB; SCREENs then goes behind other windows.
        If НаПЭ_V.Checked Then
            SCREENs.Duty_PB.Top = 0
            SCREENs.Duty_PB.Left = 0
            SCREENs.Duty_PB.Width = SCREENs.Width
            SCREENs.Duty_PB.Height = SCREENs.Height
            SCREENs.Duty_PB.Visible = True

            SCREENs.Duty_PB.BringToFront()

            Настр.ПоказатьСкрытьРамкуSCREENs()

            For Each of_Forms As Form In Application.OpenForms
                If of_Forms.Name = "ФЗ" Then CType(of_Forms, ФЗ).Visible = False
            Next

            ПоказатьСнимок()

            SCREENs.SendToBack()
        Else
            ' Unchecking only hides Duty_PB; its bounds and image stay.
            SCREENs.Duty_PB.Visible = False
        End If

        Focus_Out()

    End Sub

    Private Sub ИспБыстрПросмотр_V_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ИспБыстрПросмотр_V.CheckedChanged

        ' The preview follows the check box. On check, it loads the current row's snapshot at once
        ' instead of waiting for the next selection change.
        PB.Visible = ИспБыстрПросмотр_V.Checked
        If PB.Visible = True Then ПоказатьСнимок()

    End Sub

End Class
