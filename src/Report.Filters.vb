' Filters the rows of the report grid Tabl_Ot4et by channel and by event text, and handles row
' navigation, deletion and clearing from keys and buttons. Whenever either filter combo box
' changes, the channel filter first makes every row visible and hides non-matching channels, and
' the event filter then hides further rows, so the event filter must always run second. The
' current row index is saved in the shared StrN before filtering and restored afterwards to the
' nearest visible row at or below it. Most actions end by hiding the PickDate_Clndr calendar,
' playing a click through PLRs and calling Focus_Out.
Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to both the form's and the grid's KeyDown, so it runs for keys pressed on either.
    ''' Every key other than those on an empty grid ends by hiding the calendar and calling
    ''' Focus_Out.
    ''' </summary>
    Private Sub Tabl_Ot4et_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Tabl_Ot4et.KeyDown

        ' On an empty grid nothing runs, not even the calendar hide at the end.
        If Tabl_Ot4et.RowCount = 0 Then Exit Sub

        If e.KeyCode = Keys.Delete And Tabl_Ot4et.CurrentRow IsNot Nothing Then
            Tabl_Ot4et.Rows.RemoveAt(Tabl_Ot4et.CurrentRow.Index)
            PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        End If
        ' SID starts at 0, so if no row is visible, Home or End targets row 0, which is hidden;
        ' the grid then throws and the Try below swallows it, leaving the current cell unchanged.
        Dim SID, Y As Integer
        If e.KeyCode = Keys.Home Then
            ' Home moves to the first visible row, scanning from the top; for example, with rows 0
            ' and 1 hidden and row 2 shown, SID becomes 2.
            For Y = 0 To Tabl_Ot4et.RowCount - 1
                If Tabl_Ot4et("Событие", Y).Visible Then
                    SID = Y : Exit For
                End If
            Next
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", SID)
            Catch : End Try
            PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        End If
        If e.KeyCode = Keys.End Then
            ' End scans from the bottom up for the last visible row.
            For Y = Tabl_Ot4et.RowCount - 1 To 0 Step -1
                If Tabl_Ot4et("Событие", Y).Visible Then
                    SID = Y : Exit For
                End If
            Next
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", SID)
            Catch : End Try
            PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        End If
        PickDate_Clndr.Hide() : Focus_Out()
    End Sub
    ''' <summary>
    ''' Does the same as the Home key, but also clears the selection, so the current cell moves
    ''' without being highlighted.
    ''' </summary>
    Private Sub Home_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Home_кн.Click
        Dim SID As Integer
        For Y = 0 To Tabl_Ot4et.RowCount - 1
            If Tabl_Ot4et("Событие", Y).Visible Then
                SID = Y : Exit For
            End If
        Next
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", SID) : Catch : End Try
        Tabl_Ot4et.ClearSelection()
        PickDate_Clndr.Hide()
        PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        Focus_Out()
    End Sub
    ''' <summary>
    ''' Shares ToEnd with nothing else shown here, but keeps the End logic in one place for the
    ''' button.
    ''' </summary>
    Private Sub End_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles End_кн.Click
        ToEnd()
        PickDate_Clndr.Hide()
        PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        Focus_Out()
    End Sub
    ''' <summary>
    ''' Makes the last visible row current and clears the selection, with the same fallback to row 0
    ''' as the Home search when every row is hidden.
    ''' </summary>
    Private Sub ToEnd()
        Dim SID As Integer
        For Y = Tabl_Ot4et.RowCount - 1 To 0 Step -1
            If Tabl_Ot4et("Событие", Y).Visible Then
                SID = Y : Exit For
            End If
        Next
        Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", SID) : Catch : End Try
        Tabl_Ot4et.ClearSelection()
    End Sub
    ''' <summary>
    ''' Re-applies both filters when the channel changes, then puts the cursor back near where it
    ''' was.
    ''' </summary>
    Private Sub Kanal_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kanal_CB.SelectedIndexChanged
        Try
            ' Throws when there is no current cell; StrN then keeps the row index saved by an
            ' earlier call.
            StrN = Tabl_Ot4et.CurrentCell.RowIndex
        Catch
        End Try
        ВыборкаПоКАНАЛУ(sender, e)
        ВыборкаПоСОБЫТИЮ(sender, e)
        ' Walks down from the saved row until setting the current cell succeeds, which happens at
        ' the first visible row; for example, with StrN = 4 and rows 4 and 5 now hidden, the
        ' cursor lands on row 6. If nothing at or below StrN is visible, the cursor stays where
        ' the filtering left it.
        Dim ii As Short = 0
        For ii = StrN To Tabl_Ot4et.Rows.Count - 1
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", ii) : Catch : Continue For : End Try
            Exit For
        Next
        ' The refresh timer runs only while auto-refresh is ticked and the window is in the Normal
        ' state; any other combination stops it.
        If АвтоОбновлТаблОтчёта_V.Checked And Me.WindowState = FormWindowState.Normal Then
            ОбновлОтчёта_тмр.Start()
        Else : ОбновлОтчёта_тмр.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the channel handler: save the row, filter by channel, then filter by event,
    ''' restore the cursor and set the timer.
    ''' </summary>
    Private Sub Sobitie_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sobitie_CB.SelectedIndexChanged
        Try
            StrN = Tabl_Ot4et.CurrentCell.RowIndex
        Catch
        End Try
        ВыборкаПоКАНАЛУ(sender, e)
        ВыборкаПоСОБЫТИЮ(sender, e)
        Dim ii As Short = 0
        For ii = StrN To Tabl_Ot4et.Rows.Count - 1
            Try : Tabl_Ot4et.CurrentCell = Tabl_Ot4et("Событие", ii) : Catch : Continue For : End Try
            Exit For
        Next
        If АвтоОбновлТаблОтчёта_V.Checked And Me.WindowState = FormWindowState.Normal Then
            ОбновлОтчёта_тмр.Start()
        Else : ОбновлОтчёта_тмр.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Sets visibility from scratch for every row, which is what lets the event filter afterwards
    ''' only hide rows.
    ''' </summary>
    Private Sub ВыборкаПоКАНАЛУ(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        ' Shows every row and evens out row heights to match row 0. If reading row 0 fails, the
        ' height falls back to the header font size plus 9.
        If Kanal_CB.Text = "ВСЕ каналы" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    .Rows(I).Visible = True
                    Try
                        .Rows(I).Height = .Rows(0).Height
                    Catch ex As Exception
                        .Rows(I).Height = Tabl_Ot4et.RowHeadersDefaultCellStyle.Font.Size + 9
                    End Try
                Next
            End With
        ElseIf Kanal_CB.Text = "ТОЛЬКО каналы" Then
            ' Keeps only rows that have a channel; a Nothing value compares equal to "" under VB
            ' string comparison, so such rows are hidden too.
            For I = 0 To Tabl_Ot4et.Rows.Count - 1
                Tabl_Ot4et.Rows(I).Visible = True
                If Tabl_Ot4et("Канал", I).Value = "" Then
                    Tabl_Ot4et.Rows(I).Visible = False
                End If
            Next
        Else
            ' Any other item is treated as a channel name, and only rows whose Канал text equals
            ' it exactly stay visible.
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    .Rows(I).Visible = True
                    If .Item("Канал", I).Value <> Kanal_CB.Text Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        End If
    End Sub
    ''' <summary>
    ''' Only ever hides rows, never shows them, so it narrows whatever ВыборкаПоКАНАЛУ left visible.
    ''' The first matching branch wins, and Contains is a case-sensitive substring test on the
    ''' Событие text.
    ''' </summary>
    Private Sub ВыборкаПоСОБЫТИЮ(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        ' Leaves the channel result as it is.
        If Sobitie_CB.Text = "ВСЕ события" Then
        ElseIf Sobitie_CB.Text = "ТОЛЬКО события" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Keeps rows with an empty channel, the opposite of "ТОЛЬКО каналы".
                    If .Item("Канал", I).Value <> "" Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Исключить снимки фотоотчёта" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Hides both kinds of snapshot rows and keeps everything else.
                    If .Item("Событие", I).Value.ToString.Contains("Периодич.фотоотчёт") Or .Item("Событие", I).Value.ToString.Contains("Снимок вручную кнопкой") Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Замёрз КОНКРЕТНО" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Замёрз КОНКРЕТНО") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Замёрз КОНКРЕТНО  &  нет Fn" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Keeps a row that contains either text; it is hidden only when both are
                    ' absent.
                    If .Item("Событие", I).Value.ToString.Contains("Замёрз КОНКРЕТНО") = False And .Item("Событие", I).Value.ToString.Contains("нет Fn") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Все ЗАМЕРЗания" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Matches a shorter substring, so this also keeps the "Замёрз КОНКРЕТНО" rows.
                    If .Item("Событие", I).Value.ToString.Contains("Замёрз") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "нет Fn" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Rows reading "нет Fn предв" are hidden under this option.
                    If .Item("Событие", I).Value.ToString.Contains("нет Fn") = False Or .Item("Событие", I).Value.ToString.Contains("нет Fn предв") Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "нет Fn предв" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("нет Fn предв") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Все нет Fn" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("нет Fn") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text.Contains("ОТТАЯЛ") Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("ОТТАЯЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Программа ОТКРЫТА" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Программа ОТКРЫТА") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text.Contains("Программа ЗАКРЫТА") Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Keeps rows that contain either of two texts.
                    If .Item("Событие", I).Value.ToString.Contains("Программа ЗАКРЫТА") = False And .Item("Событие", I).Value.ToString.Contains("Пpoгрaммa ЗAКPЫTА") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контроль всех каналов  ЗАПУЩЕН" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Each of these paired tests keeps a row when either of its two event texts is
                    ' present.
                    If .Item("Событие", I).Value.ToString.Contains("Контроль КАРТИНОК всех каналов ЗАПУЩЕН") = False And .Item("Событие", I).Value.ToString.Contains("Контр.карт. ВКЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контроль всех каналов  ОСТАНОВЛЕН" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Контроль КАРТИНОК всех каналов ОСТАНОВЛЕН") = False And .Item("Событие", I).Value.ToString.Contains("Контр.карт. ВЫКЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контроль Fn  ВКЛючен" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Контроль Fn всех каналов ВКЛючен") = False And .Item("Событие", I).Value.ToString.Contains("Контроль Fn данного канала ВКЛючен") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контроль Fn  ВЫКЛючен" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Контроль Fn всех каналов ВЫКЛючен") = False And .Item("Событие", I).Value.ToString.Contains("Контроль Fn данного канала ВЫКЛючен") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контр.карт. ВКЛ" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Контр.карт. ВКЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Контр.карт. ВЫКЛ" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Контр.карт. ВЫКЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "ВКЛ-ВЫКЛ по расписанию" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("по расписанию") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Звуковое оповещение" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Звуковое оповещение") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Кнопка ОБНОВИТЬ" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("кнопкой ОБНОВИТЬ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Кнопка ОБНОВИТЬ" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("кнопкой ОБНОВИТЬ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Периодич.фотоотчёт" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Периодич.фотоотчёт") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Снимки вручную кнопкой" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Снимок вручную кнопкой") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text = "Все СНИМКИ" Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    ' Keeps a row if it holds any one of the four snapshot-related texts; it is
                    ' hidden only when all four are absent.
                    If .Item("Событие", I).Value.ToString.Contains("Периодич.фотоотчёт") = False And .Item("Событие", I).Value.ToString.Contains("Снимок вручную кнопкой") = False And .Item("Событие", I).Value.ToString.Contains("Замёрз КОНКРЕТНО") = False And .Item("Событие", I).Value.ToString.Contains("ОТТАЯЛ") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text.Contains("Нет ЗВУКА") Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Нет ЗВУКА") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        ElseIf Sobitie_CB.Text.Contains("Звук ВОССТАНОВЛЕН") Then
            With Tabl_Ot4et
                For I = 0 To .Rows.Count - 1
                    If .Item("Событие", I).Value.ToString.Contains("Звук ВОССТАНОВЛЕН") = False Then
                        .Rows(I).Visible = False
                    End If
                Next
            End With
        End If
        ' Runs after every event branch, including "ВСЕ события" and any text that matches no
        ' branch.
        PodkrasitStroki()
        PickDate_Clndr.Hide()
    End Sub
    ''' <summary>
    ''' Removes the current row unless it is the grid's last row, which is never removed here.
    ''' </summary>
    Private Sub DelString()
        If Tabl_Ot4et.CurrentRow.Index + 1 <> Tabl_Ot4et.Rows.Count Then
            Tabl_Ot4et.Rows.RemoveAt(Tabl_Ot4et.CurrentRow.Index)
            PickDate_Clndr.Hide()
            PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
            Focus_Out()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Removes blank rows and rows that have content in other columns but an empty Время and an
    ''' empty Канал, clearing their cells first.
    ''' </summary>
    Sub DelEmptySrings()
        Dim n As Integer, i As Integer
        Dim T As Boolean
        n = 0 : T = True
        ' The For bound is evaluated once, but rows are removed inside the loop, so the guard
        ' below stops the loop once i runs past the shrinking row count.
        For i = 0 To Tabl_Ot4et.RowCount - 1
            If i > Tabl_Ot4et.RowCount - 1 Then Exit For

            T = True
            ' T ends True only when every cell trims to empty.
            For n = 0 To Tabl_Ot4et.ColumnCount - 1
                T = True
                If Trim(Tabl_Ot4et.Item(n, i).Value) <> "" Then
                    T = False : Exit For
                End If
            Next
            ' Such a row has content elsewhere but no time and no channel; its cells are cleared
            ' and it is marked for removal. T is set again only after a cell write succeeds.
            If Not T And Trim(Tabl_Ot4et.Item("Время", i).Value) = "" And Trim(Tabl_Ot4et.Item("Канал", i).Value) = "" Then
                For n = 0 To Tabl_Ot4et.ColumnCount - 1
                    Try : Tabl_Ot4et.Item(n, i).Value = "" : T = True
                    Catch : End Try
                Next
            End If

            If T Then
                Try
                    ' Stepping i back makes the loop re-examine the row that moved into this
                    ' index; for example, after removing row 2 of 5, the next pass checks the old
                    ' row 3, now at index 2. If RemoveAt throws, the whole pass stops, and later
                    ' rows are left unchecked.
                    Tabl_Ot4et.Rows.RemoveAt(i) : i = i - 1
                Catch : Exit Sub
                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Empties the grid entirely; the filters are not re-applied.
    ''' </summary>
    Private Sub ClearTable_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTable_кн.Click
        Tabl_Ot4et.Rows.Clear() : Tabl_Ot4et.ClearSelection()
        PickDate_Clndr.Hide()
        PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        Focus_Out()
    End Sub
    ''' <summary>
    ''' Opens the date picker; the other actions in this file hide it again.
    ''' </summary>
    Private Sub AnotherDate_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnotherDate_кн.Click
        PickDate_Clndr.Show()
        PLRs.PlaySound2("Vshick", "BG") 'gray "click!"
        Focus_Out()
    End Sub
End Class
