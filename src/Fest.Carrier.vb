' Checks, on each Fn_тмр tick, whether the channel that the window hBhWnd reports as current still
' has its carrier (Fn), using SendMessageA commands and the channel grid Настр.СписокКаналов as
' shared state. The grid row picked by the reply holds that channel's flags (V_Fn, V_Карт, V_LR,
' Звук) and its Fn cell. The Fn cell is a loss counter kept across passes: below the threshold it
' raises a preliminary warning, at the threshold an alarm, and when the carrier returns after an
' alarm a restoration report. Each outcome writes to the report log, the Tablo_Fn banner, the
' SCREENs highlights and sounds. The tick ends by stopping Fn_тмр and, depending on flags,
' starting the picture test, LR_тмр or ПереключКан_тмр; once the last row is current, СМСув runs.
Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returning early without stopping Fn_тмр, as the wait branch for ЖдатьFnЦиклов does, lets the
    ''' next tick repeat the check on the same channel; every other path stops the timer.
    ''' </summary>
    Private Sub Fn_тмр_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fn_тмр.Tick
        Dim ChnlNumActive As Integer
        Dim ChnlFnA, Nm, K, NmFn4k, i2, ChnlNumActiv2, WPARAM, ChnlNumActiv As Integer
        Dim СчётFn As Short

        ChnlNumActive = 1311
        ' The reply is used as a 1-based row number: every grid lookup below uses ChnlNB - 1. A
        ' number outside the rows is caught by the channel-name check below.
        ChnlNB = SendMessageA(hBhWnd, WM_BHCMD, ChnlNumActive, 0)
        ' A row whose Вкл cell has OrangeRed text is skipped: the wait counter is cleared, Fn_тмр
        ' stops and command 1227 is sent with no carrier query. The bounds test runs first, so
        ' AndAlso never indexes a missing row.
        If ChnlNB >= 1 AndAlso ChnlNB <= Настр.СписокКаналов.Rows.Count AndAlso Настр.СписокКаналов.Item("Вкл", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.OrangeRed Then
            НетFn = 0
            Fn_тмр.Stop()
            WPARAM = 1227
            ChnlNumActiv = SendMessageA(hBhWnd, WM_BHCMD, WPARAM, 0)  'whSetOwnerApp
            ' The same visibility test is repeated at the end of the handler, which this path also
            ' reaches.
            If Pause_grey_bttn.Visible Then ПереключКан_тмр.Start()
        Else
            ' Paints the current row orange and every other row with the Info colour, so only one
            ' row stands out; the flag columns V_Карт, V_LR, V_Fn and Звук keep their own colours.
            ' Nothing is repainted while the settings form is hidden.
            If Настр.Visible = True Then
                For Nm = 0 To Настр.СписокКаналов.Rows.Count - 1  'перебираем строки
                    If Nm = ChnlNB - 1 Then
                        For NmFn4k = 0 To Настр.СписокКаналов.ColumnCount - 1  'перебираем столбцы
                            If Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_Карт" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_LR" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_Fn" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "Звук" Then
                                Настр.СписокКаналов.Item(NmFn4k, Nm).Style.BackColor = System.Drawing.Color.Orange
                            End If
                        Next
                    Else
                        For NmFn4k = 0 To Настр.СписокКаналов.ColumnCount - 1 'перебираем столбцы
                            If Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_Карт" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_LR" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "V_Fn" And Настр.СписокКаналов.Columns(Настр.СписокКаналов.Item(NmFn4k, Nm).ColumnIndex).Name <> "Звук" Then
                                Настр.СписокКаналов.Item(NmFn4k, Nm).Style.BackColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.Info)
                            End If
                        Next
                    End If
                Next
                Настр.СписокКаналов.Refresh()
            End If

            ' Reading the name doubles as the range check on ChnlNB: an index outside the grid
            ' throws. The handler then leaves carrier control stopped, because Fn_тмр is stopped
            ' and ПереключКан_тмр is not restarted before Exit Sub.
            Try  'проверка имени канала
                ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value  ' чтоб проверить номер канала
            Catch ex As Exception
                ' Fn_тмр is stopped before the modal message box, because MessageBox.Show keeps
                ' pumping messages and further ticks would otherwise re-enter this handler while
                ' the box is open.
                Fn_тмр.Stop()
                ControlFn_кн.BackgroundImage = My.Resources.BttnPad
                Icon = My.Resources.Ico_32
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "            Контроль Fn  ВЫКЛючен программно из-за неправильного номера канала")
                Tablo_Fn.Close()
                Tablo_Fn.Tablo_lbl.Text = "Контроль Fn отключен (программно)"
                Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
                Tablo_Fn.Show()
                If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()
                PLRs.PlaySound("BadChNumber", "PT")
                PLRs.PlaySound("КонтрольFnОстановлен", "PT")
                MessageBox.Show("Номер канала  " & ChnlNB.ToString & "  неправильный." & Chr(13) & _
                        "Чтобы этой ошибки не возникало," & Chr(13) & _
                            "между строками каналов в списке каналов программы Behold" & Chr(13) & _
                                "не должно быть отключенных от контроля каналов (строк без птичек)." & Chr(13) & _
                                    "Контроль Fn отключен." & Chr(13) & _
                                        "Скорректируйте список каналов в программе Behold и перезапустите программу  " & ProductName & "." & Chr(13) & Chr(13) & "Или потерян Behold.", ProductName & ":  Проверка номера канала во избежание ошибки")
                Exit Sub
            End Try
            ' Only when row 1 is current, every open ФЗ form whose caption matches a channel name
            ' has its Fn image and picture indicator synced with that row's V_Fn and V_Карт flags.
            If ChnlNB = 1 Then
                For K = 0 To Настр.СписокКаналов.Rows.Count - 1
                    For Each ТекуОкно As Form In Application.OpenForms 'проверяем закрытие ФЗ
                        If ТекуОкно.Name = "ФЗ" And ТекуОкно.Text = Настр.СписокКаналов.Item("Канал", K).Value Then
                            If Настр.СписокКаналов.Item("V_Fn", K).Value = True Then CType(ТекуОкно, ФЗ).FnOnOff_lbl.Image = My.Resources.Fn_On
                            If Настр.СписокКаналов.Item("V_Fn", K).Value = False Then CType(ТекуОкно, ФЗ).FnOnOff_lbl.Image = My.Resources.Fn_Off
                            If Настр.СписокКаналов.Item("V_Карт", K).Value = True Then CType(ТекуОкно, ФЗ).СтопМе_Л.BringToFront()
                            If Настр.СписокКаналов.Item("V_Карт", K).Value = False Then CType(ТекуОкно, ФЗ).СтартМе_Л.BringToFront()
                        End If
                    Next
                Next
            End If
            ' With V_Fn cleared, the carrier query is skipped and control falls through to the
            ' picture test below.
            If Настр.СписокКаналов.Item("V_Fn", ChnlNB - 1).Value = False Then
            Else
                i2 = 1310   '// Get fieldnoise
                ChnlFnA = SendMessageA(hBhWnd, WM_BHCMD, i2, 0)
                ' Any reply other than 1 counts as a lost carrier.
                If ChnlFnA <> 1 Then   '//если 0 или 2 - FN пропало
                    НетFn = НетFn + 1   'увеличиваем счетчик ожидания FN
                    LR_тмр.Stop()
                    ' НетFn counts consecutive failing ticks on this channel. Example: with
                    ' ЖдатьFnЦиклов_нсп at 3, ticks one and two exit here with Fn_тмр still
                    ' running, and the third goes on to record a loss. The text must parse as a
                    ' Byte, or this line throws.
                    If НетFn < Byte.Parse(Настр.ЖдатьFnЦиклов_нсп.Text) Then Exit Sub   '// ждём, пока FN не пропадёт ЖдатьFnЦиклов раз
                    ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                    ' A row with an empty name skips counting and alarms and only reaches the
                    ' timer handling at Try0.
                    If ChnlName = "" Then GoTo Try0
                    Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value = (Short.Parse(CStr(Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value)) + 1).ToString
                    Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)  'цвет с зеленого на серый
                    ' The Fn cell was just incremented. A value from 1 up to the threshold minus 1
                    ' gives a preliminary warning, and the threshold or more gives the alarm.
                    ' Example: with a threshold of 3, losses on three visits give preliminary,
                    ' preliminary, alarm. The visits need not be consecutive, because counts below
                    ' the threshold are not cleared when the carrier returns. Every later loss
                    ' raises the alarm again with the higher count.
                    Try
                        СчётFn = Short.Parse(CStr(Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value))
                        If СчётFn >= Byte.Parse(Настр.СработокFnДоТревоги_CB.Text) Then 'СчётFn - счетчик Fn
                            Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.OrangeRed
                            Tablo_Fn.Close()
                            ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
                            Tablo_Fn.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  НЕТ НЕСУЩЕЙ " & СчётFn.ToString & " раз"
                            Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
                            If Not Настр.НЕпоказывать_T4k.Checked Then
                                Tablo_Fn.Show()  'покажет табло Fn
                                If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()
                                If Отчёт.Visible Then Отчёт.Focus() 'чтоб если он скрыт то выпадал, а если виден, то чтоб фокус был на нем
                            End If
                            Tablo_Fn.Text = ChnlName & " Нет Fn"
                            ' Brings the main window out of the minimized or maximized state so
                            ' the alarm is visible.
                            WindowState = FormWindowState.Normal
                            Cursor.Current = Cursors.Arrow   'убираем курсор загрузки если долго не могли Fn вернуть
                            ' PictureBoxes are matched by Name and Labels by Text. The exact type
                            ' name is compared, so controls of derived types are not highlighted.
                            For Each Contr In SCREENs.Controls
                                If Contr.GetType.ToString = "System.Windows.Forms.PictureBox" And Contr.Name = ChnlName Then
                                    Contr.BackColor = Drawing.Color.DodgerBlue
                                End If
                                If Contr.GetType.ToString = "System.Windows.Forms.Label" And Contr.text = ChnlName Then  'подсвечиваем имя канала
                                    Contr.BackColor = Drawing.Color.DodgerBlue
                                    Contr.foreColor = Drawing.Color.White
                                End If
                            Next
                            НазвКанала_Л.ForeColor = System.Drawing.Color.Red
                            Fnn = " Fn"    'при тревоге Fn при кадре в Отчёт пишется картинка
                            If Настр.FotoOt4et_V.Checked = True Then
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Opacity = 0 : Prosmotr.Show()
                                ' Each frame writes one log line and one screenshot; with
                                ' KadrovOt4eta_CB at 3, the lines are numbered 1, 2 and 3.
                                ' Prosmotr is shown fully transparent around the shots and set
                                ' back to opacity 1 afterwards.
                                For Nm = 1 To Int16.Parse(Настр.KadrovOt4eta_CB.Text)
                                    ТемаОтчёта = Nm.ToString & "    " & ChnlName & "    нет Fn " & СчётFn.ToString & " раз"
                                    ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                                    If Настр.Прикр_Конкр_Fn_V.Checked = True Then ScreenShot(True) Else ScreenShot(False) 'если просто Fn
                                Next
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Hide() : Prosmotr.Opacity = 1
                            Else
                                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & ChnlName & "    нет Fn " & СчётFn.ToString & " раз")
                            End If
                            ' The channel's own WAV in CHANNELs is preferred, with Sonar as the
                            ' fallback, followed by the НетFn sound. All of them are skipped when
                            ' ЗвукОтключён returns True for the channel.
                            If Not ЗвукОтключён(ChnlName) Then
                                If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChnlName & ".wav") Then
                                    PLRs.PlaySoundF(ChnlName, "CHANNELs")
                                Else
                                    PLRs.PlaySoundF("Sonar", "SOUNDs")
                                End If
                                PlaySound("НетFn", "BG")
                            End If
                        End If
                        '///проверка предварительной НЕТ Несущей
                        If СчётFn > 0 And СчётFn < Byte.Parse(Настр.СработокFnДоТревоги_CB.Text) Then
                            ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value   'имя канала по номеру
                            Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)  'цвет с зеленого на серый
                            ' ChnnlName1sr holds the last channel that got a preliminary report.
                            ' That channel is logged and highlighted again only after another
                            ' channel has had a preliminary report. Exit Try goes straight on to
                            ' Try0.
                            If ChnlName = ChnnlName1sr Then Exit Try  'проверяем если повторяется сраб.несущей перед отключением -выход
                            If Настр.FotoOt4et_V.Checked = True Then
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Opacity = 0 : Prosmotr.Show()
                                ТемаОтчёта = "пр    " & ChnlName & "    нет Fn предв"
                                If Настр.Прикр_Предв_Fn_V.Checked = True Then
                                    ScreenShot(True) 'с прикреплением
                                Else
                                    ScreenShot(False)
                                End If
                                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)  'пишем отчёт в лог
                                If Настр.ZonaProsmotra_T4k.Checked Then Prosmotr.Hide() : Prosmotr.Opacity = 1
                            Else
                                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & ChnlName & "    нет Fn предв")  'пишем отчёт в лог
                            End If
                            ChnnlName1sr = ChnlName 'запоминаем имя канала чтобы не повторялись сообщения если будет сраб несущей еще раз
                            For Each Contr In SCREENs.Controls
                                If Contr.GetType.ToString = "System.Windows.Forms.PictureBox" And Contr.Name = ChnlName Then
                                    Contr.BackColor = Drawing.Color.DarkOrange
                                End If
                                If Contr.GetType.ToString = "System.Windows.Forms.Label" And (Contr.text = ChnlName) Then 'подсвечиваем имя канала
                                    Contr.BackColor = Drawing.Color.DarkOrange : Contr.foreColor = Drawing.Color.Black
                                End If
                            Next
                        End If
                        ' Sets the channel title back to light green when the counter reads zero,
                        ' unless this channel is the one held in ChnnlName1sr.
                        If Short.Parse(CStr(Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value)) = 0 Then
                            Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
                            If ChnlName = ChnnlName1sr Then Exit Try  'проверяем если повторяется сраб.несущей перед отключением -выход
                            НазвКанала_Л.ForeColor = System.Drawing.Color.LightGreen
                        End If
                    Finally
                    End Try
' Try0 is reached after the Try block, or directly when the channel name is empty. The
' ПереключКан_тмр started here is always stopped again further down and is restarted only by the
' final visibility test, which the V_LR jump skips.
Try0:               Fn_тмр.Stop()
                    If Pause_grey_bttn.Visible Then ПереключКан_тмр.Start()

                Else    '////>>>> если Fn появилась
                    НетFn = 0  '//сброс передвижки табло
                    ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                    ' Only a channel that reached the alarm threshold gets a restoration report
                    ' and has its counter reset to "0". A counter below the threshold is kept, so
                    ' earlier losses still count toward the next alarm.
                    If Short.Parse(CStr(Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value)) >= Short.Parse(Настр.СработокFnДоТревоги_CB.Text) Then
                        ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
                        ТемаОтчёта = "В    " & ChnlName & "    Fn восстановлена"
                        If Настр.Прикр_Восст_Fn_V.Checked = True Then
                            ScreenShot(True) 'с прикреплением
                        Else
                            ScreenShot(False)
                        End If
                        ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта) 'пишем отчёт в лог
                        Tablo_Fn.Close()
                        Tablo_Fn.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  Fn восстановлена"
                        Tablo_Fn.Tablo_lbl.BackColor = Color.SeaGreen
                        Tablo_Fn.Width = Tablo_Fn.Tablo_lbl.Width
                        If Not Настр.НЕпоказывать_T4k.Checked Then
                            Tablo_Fn.Show()
                            If Настр.ПЭсерфинг_V.Checked = True Then Tablo_Fn.TopMost = True : Tablo_Fn.BringToFront()
                            If Отчёт.Visible = True Then Отчёт.Focus()  'чтоб если он скрыт то выпадал, а если виден, то чтоб фокус был на нем
                        End If
                        ' Restored names are collected for СМСув when СМСFnVosst_V or EmFnVosst_V
                        ' is checked: restoring A and then B gives "A/B/" and a count of 2.
                        If Настр.СМСFnVosst_V.Checked = True Or Настр.EmFnVosst_V.Checked = True Then СМСFnVosst = СМСFnVosst & ChnlName & "/" : СМСFnVosstN = СМСFnVosstN + 1
                        For Each Contr In SCREENs.Controls
                            If Contr.GetType.ToString = "System.Windows.Forms.PictureBox" And Contr.Name = ChnlName Then
                                Contr.BackColor = Drawing.Color.FromArgb(255, 48, 48, 48)  'гасим подсветку экрана-возвращаем обычный фон
                            End If
                            If Contr.GetType.ToString = "System.Windows.Forms.Label" And Contr.text = ChnlName Then  'гасим подсветку названия канала
                                Contr.BackColor = Drawing.Color.FromArgb(255, 48, 48, 48)
                                Contr.ForeColor = Drawing.Color.Gainsboro
                                Contr.AutoSize = True
                            End If
                        Next
                        If System.IO.File.Exists(Application.StartupPath & "\CHANNELs\" & ChnlName & ".wav") Then
                            PLRs.PlaySoundF(ChnlName, "CHANNELs")
                        Else
                            PLRs.PlaySoundF("Sonar", "SOUNDs")
                        End If
                        PLRs.PlaySound("FnВосстановлена", "SOUNDs")
                        Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value = "0"    '  сбрасываем счетчик
                        Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)

                    End If
                End If
            End If
            НетFn = 0
            ПереключКан_тмр.Stop()
            Fn_тмр.Stop()  '//узнаем изменяется ли карта на этом канале
            ' The picture test runs only for rows with V_Карт set and a loss counter of zero, so a
            ' channel with any recorded carrier loss is not tested.
            If Настр.СписокКаналов.Item("V_Карт", ChnlNB - 1).Value = False Or Настр.СписокКаналов.Item("Fn", ChnlNB - 1).Value > 0 Then
            Else
                '//Стоп проверка показывает изменяется ли карта на канале
                '// и записывает в Настр 16 бит а затем вычисляет тест- полученное значение с настр.
                ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
                For Each ТекуОкно As Form In Application.OpenForms  'перебираем формы ФЗ
                    ' Only the first open form whose caption equals the channel name runs
                    ' ТестКартинки, with the 1-based row number; that form is cast to ФЗ.
                    If ТекуОкно.Text = ChnlName Then CType(ТекуОкно, ФЗ).ТестКартинки(CShort(ChnlNB)) : Exit For
                Next

                ' With V_LR set, LR_тмр is started, and the jump to СМС skips the bar resize,
                ' command 1227 and the final restart of ПереключКан_тмр.
                If Настр.СписокКаналов.Item("V_LR", ChnlNB - 1).Value = True Then LR_тмр.Start() : GoTo СМС
            End If
            ' Each closure bar takes the height of the opposite side's bar: the left one copies
            ' the right bar, and the right one copies the left bar.
            LR_S4_Zakr_L_PB.Height = LR_S4_R_PB.Height : LR_S4_Zakr_R_PB.Height = LR_S4_L_PB.Height
            WPARAM = 1227
            ChnlNumActiv2 = SendMessageA(hBhWnd, WM_BHCMD, WPARAM, 0)  'whSetOwnerApp
        End If
        ' Reached by every path except the V_LR jump and the early exits. The СМС label that
        ' follows calls СМСув once ChnlNB reaches the row count, for example row 5 of 5.
        If Pause_grey_bttn.Visible Then ПереключКан_тмр.Start()

СМС:    If ChnlNB >= Настр.СписокКаналов.Rows.Count Then СМСув()
    End Sub


End Class
