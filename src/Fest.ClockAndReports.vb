' Each tick of the timer asks another window, through SendMessageA, for a status reply and a
' 1-based channel row. It then keeps a per-row miss counter in the "Fn" column of
' Настр.СписокКаналов. When the count reaches the threshold in Настр.СработокFnДоТревоги_CB, it
' raises alarms, report lines, screenshots and sounds. It reports recovery when the reply returns
' to 1 after two or more misses. Other handlers start live input playback through the libZPlay
' player, show or hide Инспектис from a label's mouse events, and pass a file chosen in a dialog
' to Открыть.
Imports ObviLin.libZPlay

Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to " Fn" when a channel's alarm fires; nothing in this file clears it.
    ''' </summary>
    Public Fnn As String

    ''' <summary>
    ''' Name of the channel that last got a preliminary report. While the polled channel still
    ''' matches it, further preliminary reports are skipped and the name label is not turned green.
    ''' </summary>
    Dim ChnnlName1sr As String

    ''' <summary>
    ''' Both fields are overwritten on every tick that reports: the first holds the hh:mm:ss stamp
    ''' put in front of each report line, the second the subject text of the latest photo-report
    ''' entry.
    ''' </summary>
    Public ВремяОтчёта, ТемаОтчёта As String

    ''' <summary>
    ''' Increments Oprosov on every tick and fetches both replies. It then takes one of three
    ''' branches: the V_Fn box cleared, a reply other than 1, or a reply of 1. Example with
    ''' threshold 3 on one row: misses take Fn from 0 to 1 (one preliminary report), then 2, then 3,
    ''' where the alarm fires. A later reply of 1 sees 3 and logs the restoration.
    ''' </summary>
    Private Sub Фн_Тмр_Tick(sender As Object, e As System.EventArgs) Handles Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Tick

        Oprosov = Oprosov + 1

        Dim hBehold As Integer
        Dim сканФн2 As Integer

        Dim ChnnlName As String = ""

        Dim НомерКанала2, НомерКанала1 As Integer

        НомерКанала1 = 1310
        НомерКанала2 = 1311

        ' The replies are used as they come. A reply other than 1 in hBehold counts as a miss, and
        ' сканФн2 is a 1-based row, so every grid access uses сканФн2 - 1. A reply of 0, or one
        ' past the row count, makes the lookup below throw.
        hBehold = SendMessageA(hBhWnd, WM_BHCMD, НомерКанала1, 0)
        сканФн2 = SendMessageA(hBhWnd, WM_BHCMD, НомерКанала2, 0)


        ' Only while the settings form is visible, repaints every row so the polled row is orange
        ' and all others use the Info color.
        If Настр.Visible Then
            Dim Строка As Integer
            For Строка = 0 To Настр.СписокКаналов.Rows.Count - 1    ' собств из настр
                If Строка = сканФн2 - 1 Then
                    Dim Столбец As Integer
                    For Столбец = 0 To Настр.СписокКаналов.ColumnCount - 1    ' собств из настр
                        Настр.СписокКаналов.Item(Столбец, Строка).Style.BackColor = Color.Orange
                    Next
                Else
                    Dim Столбец As Integer
                    For Столбец = 0 To Настр.СписокКаналов.ColumnCount - 1    ' собств из настр
                        Настр.СписокКаналов.Item(Столбец, Строка).Style.BackColor = Color.FromKnownColor(KnownColor.Info)
                    Next
                End If
            Next
            Настр.СписокКаналов.Refresh()
        End If

        ' A bad row index throws here. The Catch stops the timer, restores the button and icon,
        ' logs the event, shows the banner, plays two sounds and a modal message. It then returns,
        ' so nothing below runs with that row.
        Try
            ChnnlName = Настр.СписокКаналов.Item("Канал", сканФн2 - 1).Value
        Catch
            Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Stop()
            ControlFn_кн.BackgroundImage = My.Resources.BttnPad
            Me.Icon = My.Resources.Ico_32
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
            ЗаписВотчётт(ВремяОтчёта & "            Контроль Fn  ВЫКЛючен программно из-за неправильного номера канала")


            ' The banner is closed before its text changes and shown again afterwards, with its
            ' width copied from the label's width.
            Tablo_Fn.Close()
            Tablo_Fn.Tablo_lbl.Text = "Контроль Fn отключен (программно)"
            Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
            Tablo_Fn.Show()
            ' In a single-line If the statements joined by the colon are all conditional, so the
            ' banner is made topmost and raised only when ПЭсерфинг_V is checked.
            If Настр.ПЭсерфинг_V.Checked Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()

            PLRs.PlaySound("BadChNumber", "PT")
            PLRs.PlaySound("КонтрольFnОстановлен", "PT")

            MessageBox.Show("Номер канала  " & сканФн2.ToString & "  неправильный." & vbCr _
             & "Чтобы этой ошибки не возникало," & vbCr _
             & "между строками каналов в списке каналов программы Behold" & vbCr _
             & "не должно быть отключенных от контроля каналов (строк без птичек)." & vbCr _
             & "Контроль Fn отключен." & vbCr _
             & "Скорректируйте список каналов в программе Behold и перезапустите программу  " _
             & Me.ProductName & "." & vbCr & vbCr _
             & "Или потерян Behold.", Me.ProductName & ":  Проверка номера канала во избежание ошибки")
            Return
        End Try

        ' Rows whose V_Fn box is cleared are neither counted nor reported; only the name label at
        ' the end is updated.
        If Настр.СписокКаналов.Item("V_Fn", сканФн2 - 1).Value = False Then    ' в этой строке не нужно проверять Fn
        ElseIf hBehold <> 1 Then
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
            ' With an empty channel name the counter is left alone. Otherwise the cell text is
            ' parsed as Short and incremented once per missed poll. This parse sits outside the
            ' Try below, so a non-numeric cell throws out of the handler.
            If ChnnlName <> "" Then
                Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value = (Short.Parse(Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value) + 1).ToString
                Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.FromArgb(64, 64, 64)

                Dim НетFn As Short

                ' This Try has only an empty Finally, so a failed parse of the threshold text
                ' still leaves the handler with an exception.
                Try
                    НетFn = (Short.Parse(Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value))
                    ' The threshold is parsed from the combo text as Byte on every tick. With
                    ' threshold 3 this block runs at counts 3, 4, 5 and so on, repeating the
                    ' banner, report lines and sounds on each further miss.
                    If НетFn >= Byte.Parse(Настр.СработокFnДоТревоги_CB.Text) Then

                        Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.OrangeRed

                        Tablo_Fn.Close()
                        Tablo_Fn.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnnlName & "  НЕТ НЕСУЩЕЙ " & НетFn & " раз"
                        Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
                        ' НЕпоказывать_T4k only prevents showing the banner; its text and caption
                        ' are still updated. Focus goes back to Отчёт when that form is visible.
                        If Настр.НЕпоказывать_T4k.Checked = False Then
                            Tablo_Fn.Show()

                            If Настр.ПЭсерфинг_V.Checked Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()

                            If Отчёт.Visible = True Then Отчёт.Focus()
                        End If

                        Tablo_Fn.Text = ChnnlName & " Нет Fn"

                        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                        Cursor.Current = Cursors.Arrow

                        ' Every open form whose caption equals the channel name is cast to ФЗ and
                        ' gets a 2-pixel blue frame from its four age_ strips. age_RR is moved to
                        ' Width - 2 so the right strip stays inside the form. ПрозрФЗ_CB is read
                        ' as a percentage, so "80" gives opacity 0.8.
                        Dim Frm1 As Form
                        For Each Frm1 In Application.OpenForms
                            If Frm1.Text = ChnnlName Then

                                DirectCast(Frm1, ФЗ).ChanalName_lbl.BackColor = Color.DodgerBlue
                                DirectCast(Frm1, ФЗ).ChanalName_lbl.ForeColor = Color.White

                                DirectCast(Frm1, ФЗ).age_LL.BackColor = Color.DodgerBlue
                                DirectCast(Frm1, ФЗ).age_RR.BackColor = Color.DodgerBlue
                                DirectCast(Frm1, ФЗ).age_TT.BackColor = Color.DodgerBlue
                                DirectCast(Frm1, ФЗ).age_BB.BackColor = Color.DodgerBlue

                                DirectCast(Frm1, ФЗ).age_LL.Width = 2
                                DirectCast(Frm1, ФЗ).age_RR.Width = 2
                                DirectCast(Frm1, ФЗ).age_TT.Height = 2
                                DirectCast(Frm1, ФЗ).age_BB.Height = 2

                                DirectCast(Frm1, ФЗ).age_RR.Left = (DirectCast(Frm1, ФЗ).Width - 2)

                                Frm1.Opacity = Double.Parse(Настр.ПрозрФЗ_CB.Text) / 100
                                Frm1.WindowState = System.Windows.Forms.FormWindowState.Normal
                                Frm1.Show()
                                Frm1.TopMost = True
                                Frm1.BringToFront()

                            End If
                        Next Frm1

                        НазвКанала_Л.ForeColor = Color.Red

                        Fnn = " Fn"

                        ' Prosmotr is shown at opacity 0 during capture, then hidden and set back
                        ' to 1. Each frame from 1 to KadrovOt4eta_CB writes a numbered report line
                        ' and takes one screenshot. With 2 frames and a count of 3, the lines
                        ' start "1" and "2" and both end "нет Fn 3 раз". A frame count of 0 writes
                        ' nothing.
                        If Настр.FotoOt4et_V.Checked Then
                            If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Opacity = 0 : Prosmotr.Show()
                            Dim Кадр As Integer
                            For Кадр = 1 To Short.Parse(Настр.KadrovOt4eta_CB.Text)

                                ТемаОтчёта = Кадр.ToString & "    " & ChnnlName & "    " & "нет Fn " & НетFn & " раз"
                                ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                                Настр.ScreenShot(ChnnlName, НетFn)
                            Next
                            If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Hide() : Prosmotr.Opacity = 1
                        Else
                            ЗаписВотчётт(ВремяОтчёта & "        " & ChnnlName & "    " & "нет Fn " & НетFn & " раз")
                        End If

                        ' Plays nothing when ЗвукОтключён reports the channel muted. Otherwise it
                        ' plays the channel's own wav from the CHANNELs folder under the startup
                        ' path, or Sonar when that file is missing, followed by НетFn.
                        If ЗвукОтключён(ChnnlName) = False Then
                            If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChnnlName & ".wav") Then
                                PLRs.PlaySoundF(ChnnlName, "CHANNELs")
                            Else
                                PLRs.PlaySoundF("Sonar", "SOUNDs")
                            End If
                            PlaySound("НетFn", "BG")
                        End If


                    End If
                    ' Counts from 1 up to threshold - 1 are the preliminary stage. A report is
                    ' written only when the channel differs from ChnnlName1sr. With threshold 3,
                    ' count 1 logs "нет Fn предв" and count 2 on the same channel is skipped. A
                    ' preliminary report for another channel in between re-enables it.
                    If НетFn > 0 And НетFn < Byte.Parse(Настр.СработокFnДоТревоги_CB.Text) Then
                        Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.FromArgb(64, 64, 64)    ' цвет Fn

                        If ChnnlName = ChnnlName1sr Then
                        Else
                            If Настр.FotoOt4et_V.Checked Then
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Opacity = 0 : Prosmotr.Show()
                                ТемаОтчёта = "пр" & "    " & ChnnlName & "    " & "нет Fn предв"    ' " работает предварительно"
                                ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                                Настр.ScreenShot(ChnnlName, НетFn)
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Hide() : Prosmotr.Opacity = 1
                            Else
                                ЗаписВотчётт(ВремяОтчёта & "        " & ChnnlName _
                              & "    " & "нет Fn предв")    ' " работает предварительно"
                            End If
                            ChnnlName1sr = ChnnlName
                        End If
                    End If

                    If Short.Parse(Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value) = 0 Then
                        Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.FromKnownColor(KnownColor.Info)
                        If ChnnlName = ChnnlName1sr Then
                        Else
                            НазвКанала_Л.ForeColor = Color.LightGreen
                        End If

                    End If

                Finally


                End Try
            End If
        Else
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
            ' A reply of 1 after exactly one miss resets the cell to "0" quietly, with no recovery
            ' report. Parse errors in this check are swallowed.
            Try
                If Short.Parse(Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value.ToString) = CDbl("1") Then
                    Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value = "0"
                    Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.FromKnownColor(KnownColor.Info)    ' цвет Fn

                End If

            Catch ex As Exception

            End Try

            ' Two or more misses count as a real outage, so the recovery is announced. This parse
            ' is outside any Try, so a non-numeric cell throws here. The counter goes back to "0"
            ' only after the sounds.
            If Short.Parse(Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value) >= 2 Then

                ЗаписВотчётт(ВремяОтчёта & "        " & ChnnlName & "    " & "Fn восстановлена")
                Tablo_Fn.Close()
                Tablo_Fn.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnnlName & "  Fn восстановлена"
                Tablo_Fn.Tablo_lbl.BackColor = Color.SeaGreen
                Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
                If Настр.НЕпоказывать_T4k.Checked = False Then
                    Tablo_Fn.Show()
                    If Настр.ПЭсерфинг_V.Checked Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()
                    If Отчёт.Visible = True Then Отчёт.Focus()
                End If
                ' Either notification box queues the channel. The name is appended with a "/"
                ' separator and the counter is incremented, so recoveries of A then B give "A/B/"
                ' and 2.
                If Настр.СМСFnVosst_V.Checked = True Or Настр.EmFnVosst_V.Checked = True Then
                    СМСFnVosst = СМСFnVosst & ChnnlName & "/"
                    СМСFnVosstN = СМСFnVosstN + 1
                End If

                ' Undoes the alarm frame on matching ФЗ forms: 1-pixel white strips, age_RR at
                ' Width - 1, grey caption, and the form hidden.
                Dim Frm1 As Form
                For Each Frm1 In Application.OpenForms
                    If Frm1.Text = ChnnlName Then

                        DirectCast(Frm1, ФЗ).ChanalName_lbl.BackColor = Color.Gray
                        DirectCast(Frm1, ФЗ).ChanalName_lbl.ForeColor = Color.White

                        DirectCast(Frm1, ФЗ).age_LL.BackColor = Color.White
                        DirectCast(Frm1, ФЗ).age_RR.BackColor = Color.White
                        DirectCast(Frm1, ФЗ).age_TT.BackColor = Color.White
                        DirectCast(Frm1, ФЗ).age_BB.BackColor = Color.White

                        DirectCast(Frm1, ФЗ).age_LL.Width = 1
                        DirectCast(Frm1, ФЗ).age_RR.Width = 1
                        DirectCast(Frm1, ФЗ).age_TT.Height = 1
                        DirectCast(Frm1, ФЗ).age_BB.Height = 1

                        DirectCast(Frm1, ФЗ).age_RR.Left = (DirectCast(Frm1, ФЗ).Width - 1)

                        Frm1.Hide()
                    End If
                Next Frm1

                If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChnnlName & ".wav") Then
                    PLRs.PlaySoundF(ChnnlName, "CHANNELs")
                Else
                    PLRs.PlaySoundF("Sonar", "SOUNDs")
                End If
                PLRs.PlaySound("FnВосстановлена", "SOUNDs")


                Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Value = "0"
                Настр.СписокКаналов.Item("Fn", сканФн2 - 1).Style.ForeColor = Color.FromKnownColor(KnownColor.Info)    ' цвет Fn
            End If
        End If

        НазвКанала_Л.Text = ChnnlName.Replace("__", "   ")
    End Sub

    Public Sub PlayerSTART()

        Dim FilePath As String
        FilePath = "wavein://"

        player.Close()

        Try
            player.SetWaveInDevice(Настр.InDevice_LB.SelectedIndex)

        Catch
            ' A bad input index only shows this warning; execution continues to the output device
            ' setup.
            MsgBox("ОШИБКА в списке ВХОДных звуковых устройств." & vbNewLine & vbNewLine & _
                "Возможно, прежние настройки программы" & vbNewLine & _
                "не соответствуют комплектации оборудования данного компьютера." & vbNewLine & _
                "Например, в нём стало больше звуковых плат, чем было при прежних настройках." & vbNewLine & _
                "Необходимо перенастроить программу," & vbNewLine & _
                "или выберите в списке ВХОДное звуковое устройство, если оно не выбрано." & vbNewLine & vbNewLine & _
                 "При затруднениях обратитесь к производителю:" & vbNewLine & _
                 "support@vendor.example    или    8-900-000-00-00    Иван Петров.")
        End Try


        ' With no output device selected the index is -1, and the method returns without opening
        ' or starting anything.
        If Not Настр.OutDevice_LB.SelectedIndex >= 0 Then Return

        player.SetWaveOutDevice(Настр.OutDevice_LB.SelectedIndex)

        ' If opening fails, the player's error text is shown and playback is not started.
        If player.OpenFile(FilePath, TStreamFormat.sfAutodetect) = False Then
            MessageBox.Show(player.GetError, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        player.StartPlayback()
        player.SetPlayerVolume(36, 36)

    End Sub

    ''' <summary>
    ''' A single click hides and disables Инспектис and hides six of its labels. It then minimizes
    ''' the form and moves it to the bottom-right of the working area, 4 pixels above the bottom
    ''' edge. Example: working-area height 1040 and form height 200 give Top 836.
    ''' </summary>
    Private Sub ЭлКлк_Л_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ЭлКлк_Л.MouseClick
        With Инспектис

            .Visible = False    ' фокуснутая не сразу
            .Enabled = False

            .И4_Л.Visible = False
            .ИМ_Л.Visible = False
            .МТЛклк_Л.Visible = False
            .С4тсф_Л.Visible = False
            .С4мм_Л.Visible = False
            .С4com_Л.Visible = False


            .WindowState = System.Windows.Forms.FormWindowState.Minimized

            .Top = My.Computer.Screen.WorkingArea.Height - .Height - 4
            .Left = My.Computer.Screen.WorkingArea.Width - .Width
        End With

    End Sub

    ''' <summary>
    ''' While Инспектис is hidden, a double click shows it only when the clipboard text equals a
    ''' fixed string. It is then restored at the bottom-right with the three С4 labels visible, and
    ''' focus returns here. While it is visible, a double click hides it as the single click does,
    ''' without moving it.
    ''' </summary>
    Private Sub ЭлКлк_Л_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ЭлКлк_Л.MouseDoubleClick

        If Инспектис.Visible = False Then
            If My.Computer.Clipboard.GetText = "32465896ip" Then
                With Инспектис

                    .WindowState = System.Windows.Forms.FormWindowState.Normal

                    .Top = My.Computer.Screen.WorkingArea.Height - .Height - 4
                    .Left = My.Computer.Screen.WorkingArea.Width - .Width

                    .Visible = True
                    .С4тсф_Л.Visible = True
                    .С4мм_Л.Visible = True
                    .С4com_Л.Visible = True
                    Me.Focus()
                End With
            End If
        Else
            With Инспектис
                .Visible = False    ' при загрузке
                .Enabled = False
                .И4_Л.Visible = False
                .ИМ_Л.Visible = False
                .МТЛклк_Л.Visible = False
                .С4тсф_Л.Visible = False
                .С4мм_Л.Visible = False
                .С4com_Л.Visible = False
                .WindowState = System.Windows.Forms.FormWindowState.Minimized
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the label hides Инспектис in the same way as the Else branch of the double-click
    ''' handler.
    ''' </summary>
    Private Sub ЭлКлк_Л_MouseLeave(sender As Object, e As System.EventArgs) Handles ЭлКлк_Л.MouseLeave

        With Инспектис
            .Visible = False    ' при загрузке
            .Enabled = False
            .И4_Л.Visible = False
            .ИМ_Л.Visible = False
            .МТЛклк_Л.Visible = False
            .С4тсф_Л.Visible = False
            .С4мм_Л.Visible = False
            .С4com_Л.Visible = False
            .WindowState = System.Windows.Forms.FormWindowState.Minimized
        End With
    End Sub

    ''' <summary>
    ''' The dialog opens only when the Отчёты folder exists; otherwise a message is shown and
    ''' FileName stays empty. Multiselect is on, but only FileName, the first selection, is passed
    ''' to Открыть. Cancel also leaves it empty, so nothing opens.
    ''' </summary>
    Private Sub OpenOt4eti_кн_клк(sender As System.Object, e As System.EventArgs) Handles OpenOt4eti_кн.Click
        Dim folder As New OpenFileDialog

        PLRs.PlaySound2("Vshick", "BG")

        If System.IO.Directory.Exists(Application.StartupPath & "\Отчёты\") = True Then
            folder.InitialDirectory = Application.StartupPath & "\Отчёты\"
            folder.Multiselect = True
            folder.Title = "Файлы текстовых отчётов"
            folder.ShowDialog()
        Else
            MessageBox.Show("Папки отчётов  " & vbCr & Application.StartupPath & "\Отчёты\" & vbCr _
            & "не существует.", Me.ProductName & ":  Проверка существования каталога отчётов")
        End If
        If folder.FileName = "" Then
        Else
            Открыть(folder.FileName)
        End If

        folder.Dispose()
        Focus_Out()
    End Sub

    ''' <summary>
    ''' Stops all control through StopAll_кн_клк before browsing. The target folder is named from
    ''' today's two-digit day, two-digit month and four-digit year joined by dots, and only png
    ''' files are listed.
    ''' </summary>
    Private Sub ShowFOTOot4et_кн_клк(sender As System.Object, e As System.EventArgs) Handles ShowFOTOot4et_кн.Click
        Dim folder As New OpenFileDialog
        Dim open4etd As String

        PLRs.PlaySound2("Vshick", "BG")

        StopAll_кн_клк(sender, e)
        PLRs.PlaySound2("КонтрольОстановлен", "BG")

        open4etd = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")


        ' A missing folder only brings up a message. FileName then stays empty, so Открыть is
        ' skipped and the dialog is still disposed.
        If System.IO.Directory.Exists(open4etd) = True Then
            folder.InitialDirectory = open4etd
            folder.Multiselect = True
            folder.Filter = "Image Files|*.png"
            folder.Title = "Файлы фотоотчёта  (можно удалить ненужные)"
            folder.ShowDialog()
        Else
            MessageBox.Show("Папки фотоотчёта  " & vbCr & open4etd & vbCr _
            & "не существует." & vbCr _
            & "Возможно, снимков фотоотчёта на текущую дату ещё не было создано.", Me.ProductName & ":  Проверка существования каталога фотоотчёта")
        End If
        If folder.FileName = "" Then
        Else
            Открыть(folder.FileName)
        End If

        folder.Dispose()
        Focus_Out()
    End Sub

End Class
