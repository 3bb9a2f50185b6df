' Colours the rows of the Tabl_Ot4et event grid by the text in their "Событие" column, and handles
' the report form's buttons and clock. PodkrasitStroki walks the rows and paints each cell of a
' row with one background and foreground pair, chosen by the first substring test that matches.
' VseStroki and the VseStroki_кн click handler both finish by calling it, so the colours are
' applied again whenever rows are reloaded or unhidden. The row index StrN is shared state: the
' click handler saves the current row there, and both routines use it to put the current cell back
' near that row. Several buttons only pass their sender and arguments on to handlers of Фест and
' then call Focus_Out.
Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row gets at most one colour pair from the outer If/ElseIf chain. Texts that match none
    ''' of the outer tests go to a nested chain, and a few of those can then be recoloured by a
    ''' later block for message-sending results.
    ''' </summary>
    Private Sub PodkrasitStroki()
        ' The Catch is empty, so any exception ends the whole pass without a message and leaves
        ' the rows after the failing one with their old colours. For example, a Nothing in a
        ' "Событие" cell makes Value.ToString throw.
        Try
            Dim i, Столбец As Integer
            With Tabl_Ot4et
                ' Each test reads the cell again through Tabl_Ot4et("Событие", i). The first
                ' condition that matches decides the colour, so the order of the branches matters
                ' wherever one text contains another.
                For i = 0 To Tabl_Ot4et.Rows.Count - 1
                    If Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль КАРТИНОК всех каналов ЗАПУЩЕН") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            ' Every branch uses the same one-line loop, which sets BackColor and
                            ' ForeColor on each column's cell of row i. The colon joins the
                            ' statements, so Next ends the column loop on this line.
                            .Item(Столбец, i).Style.BackColor = Color.Green : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль КАРТИНОК всех каналов ОСТАНОВЛЕН") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Все формы контроля каналов перезапущены кнопкой ОБНОВИТЬ") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль Fn всех каналов ВКЛючен") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.Green : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль Fn всех каналов ВЫКЛючен") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value = "Программа ОТКРЫТА" Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.LightGoldenrodYellow : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Программа ЗАКРЫТА") Or _
                           Tabl_Ot4et("Событие", i).Value.ToString.Contains("Пpoгрaммa ЗAКPЫTА") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            ' The condition above accepts either of two spellings of the closing
                            ' message, and both are painted dark red.
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Звуковое оповещение об аварии ВЫКЛючено") Or _
                           Tabl_Ot4et("Событие", i).Value.ToString.Contains("Звуковое оповещение ВСЕХ каналов ВЫКЛючено") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Звуковое оповещение об аварии ВКЛючено") Or _
                           Tabl_Ot4et("Событие", i).Value.ToString.Contains("Звуковое оповещение ВСЕХ каналов ВКЛючено") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.Green : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль Fn данного канала ВЫКЛючен") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контроль Fn данного канала ВКЛючен") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.Green : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Замёрз ") And Not _
                           Tabl_Ot4et("Событие", i).Value.ToString.Contains("КОНКРЕТНО") Then
                        ' The test above matches "Замёрз " with its trailing space but not texts
                        ' containing "КОНКРЕТНО". Those texts fall through to the next branch and
                        ' are painted OrangeRed instead of SandyBrown.
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.SandyBrown : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                    ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Замёрз КОНКРЕТНО") Then
                        For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                            .Item(Столбец, i).Style.BackColor = Color.OrangeRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                    Else
                        If Tabl_Ot4et("Событие", i).Value.ToString.Contains("ОТТАЯЛ") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.Aquamarine : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Нет ЗВУКА") Then
                            Dim s3 As String
                            ' The number is pulled out of the text by deleting the marker words
                            ' and the channel letters. For example, "Нет ЗВУКА L 3 раз" becomes
                            ' "3" after the replacements and Trim.
                            s3 = Replace(Tabl_Ot4et("Событие", i).Value.ToString, "Нет ЗВУКА", "")
                            s3 = Replace(s3, "раз", "")
                            s3 = Replace(s3, "L", "")
                            s3 = Replace(s3, "R", "")
                            s3 = Trim(s3)
                            ' The string s3 is compared with a Short, so VB converts it to a
                            ' number first. With 3 lost sounds and a setting of 2, the row is
                            ' painted Tomato; below the setting, it is painted light orange. Text
                            ' that cannot be converted, either here or in the settings box, throws
                            ' and ends the pass through the outer Catch.
                            If s3 >= Short.Parse(Настр.РазПоЗвукуДНЁМ_нисп.Text) Then
                                For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                    .Item(Столбец, i).Style.BackColor = Color.Tomato : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            Else
                                For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                    .Item(Столбец, i).Style.BackColor = Color.FromArgb(255, 192, 128) : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            End If
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Звук ВОССТАНОВЛЕН") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.FromArgb(192, 255, 192) : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Кн.тригера серфинга") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.DimGray : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Кн.тригера Behold") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.DimGray : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("нет Fn предв") Then
                            ' "нет Fn предв" has to be tested before "нет Fn", because every text
                            ' with the longer phrase also contains the shorter one and would
                            ' otherwise be painted OrangeRed.
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.SandyBrown : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("нет Fn") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.OrangeRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Fn восстановлена") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.Aquamarine : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Снимок вручную") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.LightBlue : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Периодич.фотоотчёт") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.LightBlue : .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Пpoбный пeриoд paбoты пpoгpaммы зaкoнчился") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.OrangeRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контр.карт. ВКЛ") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.Green : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Контр.карт. ВЫКЛ") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.DarkRed : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Режим НОЧЬ") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.FromArgb(64, 64, 64) : .Item(Столбец, i).Style.ForeColor = Color.DodgerBlue : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("Режим ДЕНЬ") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.FromArgb(64, 64, 64) : .Item(Столбец, i).Style.ForeColor = Color.White : Next
                            Continue For
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("не может быть воспроизведён") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = Color.FromArgb(72, 72, 72)
                                .Item(Столбец, i).Style.ForeColor = Color.Gainsboro : Next
                            Continue For
                        ElseIf (Tabl_Ot4et("Событие", i).Value.ToString.Contains("Замёрзли ") And _
                                Tabl_Ot4et("Событие", i).Value.ToString.Contains("отправлено ")) Or _
                               (Tabl_Ot4et("Событие", i).Value.ToString.Contains("Оттаяли") And _
                                Tabl_Ot4et("Событие", i).Value.ToString.Contains("отправлено ")) Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                ' The row gets the grid's default row background rather than a
                                ' fixed colour, so these sent-message notices look like ordinary
                                ' rows.
                                .Item(Столбец, i).Style.BackColor = .RowsDefaultCellStyle.BackColor
                                .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                            Continue For
                        End If
                        ' This block runs only for inner texts that matched no branch, or that
                        ' matched one without Continue For. Sent messages keep the default
                        ' background with black text, and failed ones keep it with dark red text.
                        If Tabl_Ot4et("Событие", i).Value.ToString.Contains("СМС отправлено") Or _
                            Tabl_Ot4et("Событие", i).Value.ToString.Contains("E-mail отправлено") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = .RowsDefaultCellStyle.BackColor
                                .Item(Столбец, i).Style.ForeColor = Color.Black : Next
                        ElseIf Tabl_Ot4et("Событие", i).Value.ToString.Contains("СМС НЕ отправлено") Or _
                            Tabl_Ot4et("Событие", i).Value.ToString.Contains("E-mail НЕ отправлено") Then
                            For Столбец = 0 To Tabl_Ot4et.ColumnCount - 1
                                .Item(Столбец, i).Style.BackColor = .RowsDefaultCellStyle.BackColor
                                .Item(Столбец, i).Style.ForeColor = Color.DarkRed : Next
                        End If
                    End If
                Next
            End With
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The saved row index lets the selection go back to about the same place after the rows are
    ''' reloaded and recoloured.
    ''' </summary>
    Private Sub VseStroki_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles VseStroki_кн.Click
        Try
            ' Reading CurrentCell.RowIndex throws when there is no current cell. The Try then
            ' leaves StrN with its previous value.
            StrN = Tabl_Ot4et.CurrentCell.RowIndex : Catch : End Try
        ВесьТХТвтаблицу(Datta) : PodkrasitStroki()
        СкрытьНеконкретные_ЛКн.Text = "•"
        СкрытьДействия_ЛКн.Text = "•"
        ' Starting at StrN, the loop tries each row in turn and keeps the first one whose
        ' "Событие" cell can become the current cell. A row that refuses, such as a hidden one,
        ' throws and is skipped. If StrN is past the last row, the loop does not run and nothing
        ' is selected.
        For BckSort As Short = StrN To Tabl_Ot4et.Rows.Count - 1
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et.Item("Событие", BckSort) : Catch : Continue For : End Try
            Exit For
        Next
        ' The date picker is hidden and a sound is played after the selection is restored, and
        ' Focus_Out is called last.
        PickDate_Clndr.Hide() : PLRs.PlaySound2("Vshick", "BG")
        Call Focus_Out()
    End Sub
    ''' <summary>
    ''' Makes every row visible again at header height, puts the current cell back on row StrN or on
    ''' the last row, and then repaints the colours.
    ''' </summary>
    Public Sub VseStroki()
        For i = 0 To Tabl_Ot4et.Rows.Count - 1
            ' The row height is set both before and after Visible is switched on, so each row ends
            ' up exactly as tall as the column header row.
            Tabl_Ot4et.Rows(i).Height = Tabl_Ot4et.ColumnHeadersHeight
            Tabl_Ot4et.Rows(i).Visible = True
            Tabl_Ot4et.Rows(i).Height = Tabl_Ot4et.ColumnHeadersHeight
        Next
        ' If row StrN does not exist or cannot be selected, the Catch selects the last row
        ' instead. With no rows at all, nothing is selected.
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et.Item("Событие", StrN) : Catch
            If Tabl_Ot4et.Rows.Count > 0 Then Tabl_Ot4et.CurrentCell = Tabl_Ot4et.Item("Событие", Tabl_Ot4et.Rows.Count - 1)
        End Try
        ' Colouring comes after the rows are made visible, so the colours are applied to the rows
        ' as they are now shown.
        PodkrasitStroki()
    End Sub
    ''' <summary>
    ''' The handler body is empty, so resizing the grid does nothing in this form.
    ''' </summary>
    Private Sub Tabl_Ot4et_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabl_Ot4et.SizeChanged
    End Sub
    Private Sub ElClock_Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElClock_Tmr.Tick
        ' "00" pads each part to two digits, so 9 h 5 min 3 s shows as "09:05:03". All parts come
        ' from one reading of Now.
        Dim t As Date = Now
        ElClock_lbl.Text = Format(t.Hour, "00") & ":" & Format(t.Minute, "00") & ":" & Format(t.Second, "00")
        ' The date uses the same reading t as the clock, so time and date always come from the
        ' same moment. Day and month are padded to two digits and the year to four, separated by
        ' dots.
        TodayDate_Lbl.Text = Format(t.Day, "00") & "." & Format(t.Month, "00") & "." & Format(t.Year, "0000")
    End Sub
    ''' <summary>
    ''' The click is handed on to Фест's handler with the same sender and event arguments, and then
    ''' Focus_Out runs.
    ''' </summary>
    Private Sub TreyTrigger_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreyTrigger_кн.Click
        Фест.TreyTrigger_кн_клк(sender, e)
        Focus_Out()
    End Sub
    Private Sub ShowProsmotrForm_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowProsmotrForm_кн.Click
        ' Opacity is set to 1 before Show, and TopMost keeps the Prosmotr form above other windows
        ' once it is shown.
        Prosmotr.Opacity = 1 : Prosmotr.Show() : Prosmotr.BringToFront() : Prosmotr.TopMost = True
        Call Focus_Out()
        Фест.WindowState = FormWindowState.Minimized : Настр.FotoOt4et_Tmr.Stop()
        Call Фест.StopAll_кн_клк(sender, e) : Фест.StopAllFn() : PLRs.PlaySound3("КонтрольОстановлен", "BG")
        Call Focus_Out()
    End Sub
    ''' <summary>
    ''' The click is handed on to Фест's handler of the same name, and then Focus_Out runs.
    ''' </summary>
    Private Sub ПоказатьСкрытьФЗД_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles ПоказатьСкрытьФЗД_кн.Click
        Фест.ПоказатьСкрытьФЗД_кн_клк(sender, e)
        Call Focus_Out()
    End Sub
End Class
