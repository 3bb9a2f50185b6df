' Sends e-mail notices to the checked rows of the recipient grid, and keeps the settings page's
' status labels, grids and serial-port list up to date. Send_Em checks each row and the SMTP
' settings, then sends one MailMessage per recipient with the queued screenshots from
' Фест.СкриныДляEmail attached. It colours each row by the result, writes report lines through
' ЗаписВотчётт, and clears the screenshot list once the loop ends. RefreshPorts sends AT+CGMM to
' each serial port to fill Port_CB; marker files in the НеопрашиваемыеПорты folder are both a skip
' list and a trace of probes that did not finish, and ShowGLports draws one button per numbered
' marker.
Imports System
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Math
Imports System.Net.Mail
Imports System.Xml.XPath
Imports System.Windows.Forms


Partial Public Class Настр
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the same subject and text to each checked grid row in turn. ТемаEM is flattened first,
    ''' so every report line built from it is a single line; for example "Alarm" + CRLF + "Hall"
    ''' becomes "Alarm•Hall". One failing recipient does not stop the others, but a missing SMTP
    ''' setting ends the loop early.
    ''' </summary>
    Public Sub Send_Em(ТемаEM As String, ТекстEM As String)
        СброситьЦветаEM()
        Табло_Em.Text = ""
        Табло_Em.ForeColor = Color.LightGreen
        Табло_Em.Visible = True
        Табло_Em.Refresh()
        ТемаEM = Replace(ТемаEM, "            ", " ")
        ' A two-line subject stays on one line, in the letter and in every report line below.
        ТемаEM = Replace(Replace(Replace(ТемаEM, vbCrLf, "•"), vbCr, "•"), vbLf, "•")
        ' ВремяЛога is taken once, so every report line from this call shows the same hh:mm:ss.
        Dim ОтКогоАдрес As String, Кому As String, Тема As String, Текст As String, ВремяЛога As String
        ВремяЛога = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
        ' The upper bound Count - 2 leaves out the grid's last row, the empty row for new entries.
        For i = 0 To Tabl_EM.Rows.Count - 2
            Try
                If Tabl_EM("V_EM", i).Value = True Then
                    ' Rows whose address contains "=" are passed over silently, with no label text
                    ' and no report line.
                    If Tabl_EM("ЭлПочта", i).Value.ToString.Contains("=") Or Trim(Tabl_EM("ЭлПочта", i).Value.ToString = "") Then Continue For
                    ' This is only a shape check: any text containing both "@" and "." goes on. A
                    ' failing row is reported and skipped, and the loop moves on to the next row.
                    If Not (Tabl_EM("ЭлПочта", i).Value.ToString.Contains("@") And Tabl_EM("ЭлПочта", i).Value.ToString.Contains(".")) Then
                        Табло_Em.Text = (Tabl_EM("ЭлПочта", i).Value + "  не является адресом эл.почты.")
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Табло_Em.Refresh()
                        If Об_email_в_отчёт_V.Checked = True Then
                            ЗаписВотчётт(ВремяЛога + "            " + ТемаEM + "•" + Tabl_EM("ИмяПолучателя", i).Value + " E-mail НЕ отправлено, т.к. " + Tabl_EM("ЭлПочта", i).Value + " не является адресом эл.почты.")
                        End If
                        Continue For
                    ElseIf ИмяСервера.Text = "" Then
                        Табло_Em.Text = "Не указано  Имя сервера."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        ' Each missing setting below stops the whole loop, not just this row, so
                        ' later recipients get nothing. The screenshot list is still cleared after
                        ' the loop.
                        Exit For
                    ElseIf ИмяУчЗаписи.Text = "" Then
                        Табло_Em.Text = "Не указано  Имя учётной записи."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    ElseIf ОтКого.Text = "" Then
                        Табло_Em.Text = "Не указан  адрес эл.почты отправителя."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    ElseIf Пароль.Text = "" Then
                        Табло_Em.Text = "Не указан  Пароль эл.почты отправителя."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    ElseIf Tabl_EM("ЭлПочта", i).Value = "" Then
                        Табло_Em.Text = "Не указан  адрес эл.почты получателя."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    ElseIf ТемаEM_ТБ.Text = "" Then
                        Табло_Em.Text = "Не указана  ТЕМА  письма."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    ElseIf ТекстEM_ТБ.Text = "" Then
                        Табло_Em.Text = "Текст письма пуст."
                        Табло_Em.ForeColor = Color.OrangeRed
                        Табло_Em.Visible = True
                        Exit For
                    End If

                    ' The box and progress bar are painted now, because Send below blocks the UI
                    ' thread until the server answers.
                    Sending_Box.Visible = True
                    ProgressEM.Visible = True
                    Sending_Box.Refresh()
                    ProgressEM.Refresh()

                    ОтКогоАдрес = ОтКого.Text
                    Кому = Tabl_EM("ЭлПочта", i).Value
                    Тема = Replace(ТемаEM, "            ", " ")
                    Текст = Replace(ТекстEM, "            ", " ")
                    ' A MailMessage is built for each recipient, so each one gets its own
                    ' attachment objects.
                    Dim Mail = New MailMessage(ОтКогоАдрес, Кому, Тема, Текст)

                    Dim SmtpServer As SmtpClient
                    ' Integer.Parse throws on a non-numeric port. The outer Catch then logs the
                    ' row as not sent and goes on to the next row.
                    SmtpServer = New SmtpClient(ИмяСервера.Text, Integer.Parse(Порт.Text))
                    If SSL_V.Checked = True Then
                        SmtpServer.EnableSsl = True
                    Else
                        SmtpServer.EnableSsl = False
                    End If

                    ' Queued screenshot paths that no longer exist are skipped instead of failing
                    ' the send.
                    For Each sk In Фест.СкриныДляEmail
                        If IO.File.Exists(sk) Then
                            Dim attachment As Attachment = New Attachment(sk)
                            Mail.Attachments.Add(attachment)
                        End If
                    Next

                    Dim пс As String = ""
                    If Пароль.Text = "<SERVICE_PASSWORD_ALIAS>" Then пс = "<SMTP_PASSWORD>" Else пс = Пароль.Text
                    SmtpServer.Credentials = New System.Net.NetworkCredential(ИмяУчЗаписи.Text, пс)
                    ' Gives the form one chance to repaint before the blocking send.
                    Application.DoEvents()
                    Try
                        ' SmtpClient.Send is synchronous: it returns only after the server accepts
                        ' the message, and throws on any failure.
                        SmtpServer.Send(Mail)
                        Sending_Box.Visible = False
                        ProgressEM.Visible = False
                        Sending_Box.Refresh()
                        ProgressEM.Refresh()
                        ' Green name and address cells mark a delivered row. СброситьЦветаEM
                        ' resets them at the start of the next call.
                        Tabl_EM("ИмяПолучателя", i).Style.BackColor = Color.Green
                        Tabl_EM("ЭлПочта", i).Style.BackColor = Color.Green
                        Tabl_EM("ИмяПолучателя", i).Style.ForeColor = Color.Gainsboro
                        Tabl_EM("ЭлПочта", i).Style.ForeColor = Color.Gainsboro
                        If Об_email_в_отчёт_V.Checked Then
                            ' EMвручную only picks the wording of the report line: "вручную" for a
                            ' manual send, otherwise the automatic wording.
                            If EMвручную = False Then
                                ЗаписВотчётт(ВремяЛога + "            " + ТемаEM + "•" + "E-mail отправлено " + Tabl_EM("ИмяПолучателя", i).Value)
                            Else ЗаписВотчётт(ВремяЛога + "            " + Тема + "•" + "E-mail отправлено вручную " + Tabl_EM("ИмяПолучателя", i).Value)
                            End If
                        End If
                        ' Disposing the attachments releases the screenshot files.
                        Mail.Attachments.Dispose()
                    Catch ex As Exception
                        ' Only a manual send shows the error on the label; automatic sends record
                        ' the failure only in the grid and the report. The message is trimmed to
                        ' the text after the first "Exception:" and before the first "в System".
                        ' For example, "System.Net.Mail.SmtpException: Failure sending mail. в
                        ' System.Net..." leaves "Failure sending mail.".
                        If EMвручную Then
                            Dim s As String
                            s = ex.ToString()
                            If s.Contains("Exception:") Then s = Split(s, "Exception:")(1)
                            If s.Contains("в System") Then s = Split(s, "в System")(0)
                            s = Trim(s)
                            Табло_Em.Text = "Уведомление не отправлено. " + s
                            Табло_Em.ForeColor = Color.OrangeRed
                            Табло_Em.Refresh()
                        End If
                        Sending_Box.Visible = False
                        ProgressEM.Visible = False
                        Sending_Box.Refresh()
                        ProgressEM.Refresh()
                        ' OrangeRed cells mark a recipient whose send threw.
                        Tabl_EM("ИмяПолучателя", i).Style.BackColor = Color.OrangeRed
                        Tabl_EM("ЭлПочта", i).Style.BackColor = Color.OrangeRed
                        Tabl_EM("ИмяПолучателя", i).Style.ForeColor = Color.Gainsboro
                        Tabl_EM("ЭлПочта", i).Style.ForeColor = Color.Gainsboro
                        If Об_email_в_отчёт_V.Checked Then
                            If EMвручную = False Then
                                ЗаписВотчётт(ВремяЛога + "            " + ТемаEM + "•" + "E-mail НЕ отправлено " + Tabl_EM("ИмяПолучателя", i).Value)
                            Else ЗаписВотчётт(ВремяЛога + "            " + Тема + "•" + "E-mail отправить НЕ УДАЛОСЬ " + Tabl_EM("ИмяПолучателя", i).Value)
                            End If
                        End If
                        ' The attachments are released on failure too, so the screenshot files are
                        ' freed either way.
                        Mail.Attachments.Dispose()

                    End Try

                End If
            Catch ex As Exception
                ' Catches errors raised outside the send itself, such as a bad port number or an
                ' unreadable cell value, and puts the exception message in the report.
                If Об_email_в_отчёт_V.Checked Then
                    ЗаписВотчётт(ВремяЛога + "            " + ТемаEM + "•" + "E-mail НЕ отправлено " + Tabl_EM("ИмяПолучателя", i).Value + "•" + ex.Message)
                End If
            End Try
        Next
        ' Every checked recipient has had the screenshots; the list is cleared once.
        Фест.СкриныДляEmail.Clear()
        ' Repaints the rows' result colours, which Mono's grid does not do by itself.
        Tabl_EM.Refresh()
    End Sub
    ''' <summary>
    ''' Removing the rows also drops any send-result colours they had.
    ''' </summary>
    Private Sub ClearTableСМС_кн_клк(sender As Object, e As EventArgs) Handles ClearTableСМС_кн.Click

        Tabl_СМС.Rows.Clear()
        Tabl_СМС.ClearSelection()
        СМС_Focus_Out()
    End Sub
    Private Sub ClearTableEM_кн_клк(sender As Object, e As EventArgs) Handles ClearTableEM_кн.Click
        Tabl_EM.Rows.Clear()
        Tabl_EM.ClearSelection()
        EM_Focus_Out()
    End Sub
    ''' <summary>
    ''' A click in column 2 or later leaves no row highlighted, so the colours set by a send stay
    ''' visible.
    ''' </summary>
    Private Sub Tabl_СМС_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabl_СМС.CellClick
        If Tabl_СМС.CurrentCell.ColumnIndex >= 2 Then Tabl_СМС.ClearSelection()
    End Sub
    Private Sub Tabl_EM_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tabl_EM.CellClick
        If Tabl_EM.CurrentCell.ColumnIndex >= 2 Then Tabl_EM.ClearSelection()
    End Sub
    ''' <summary>
    ''' One handler serves both SMS labels, and a click on either clears both.
    ''' </summary>
    Private Sub Табло_СМС_Клк(sender As Object, e As EventArgs) Handles Табло_СМС_http.Click, Табло_СМС_eeee.Click
        Табло_СМС_eeee.Text = "" : Табло_СМС_http.Text = ""
        Табло_СМС_eeee.ForeColor = Color.Gainsboro
        Табло_СМС_http.ForeColor = Color.Gainsboro
    End Sub
    Private Sub Табло_Em_Клк(sender As Object, e As EventArgs) Handles Табло_Em.Click
        Табло_Em.Text = ""
        Табло_Em.ForeColor = Color.Gainsboro
    End Sub
    Private Sub Табло_Кан_Клк(sender As Object, e As EventArgs) Handles Табло_Кан.Click
        Табло_Кан.Text = ""
        Табло_Кан.ForeColor = Color.Gainsboro
    End Sub
    Private Sub Баланс_Л_Клк(sender As Object, e As EventArgs) Handles Баланс_Л.Click
        Баланс_Л.Text = "--"
        Баланс_Л.ForeColor = Color.Gainsboro
    End Sub
    Private Sub СброситьЦветаСМС_Кн_клк(sender As Object, e As EventArgs) Handles СброситьЦветаСМС_Кн.Click
        СброситьЦветаСМС()
        СМС_Focus_Out()
    End Sub
    Private Sub СброситьЦветаEm_Кн_клк(sender As Object, e As EventArgs) Handles СброситьЦветаEm_Кн.Click
        СброситьЦветаEM()
        EM_Focus_Out()
    End Sub
    ''' <summary>
    ''' After the shared settings refresh, ТекстEM_ТБ_TextChanged runs again so the character
    ''' counter matches the text, then ТС.ОбновитьEM is called.
    ''' </summary>
    Private Sub ОбновитьEM_Кн_Клк(sender As Object, e As EventArgs) Handles ОбновитьНастрEm_кн.Click
        ОбновитьНастр_кн_клк(sender, e)
        ТекстEM_ТБ_TextChanged(sender, e)
        ТС.ОбновитьEM()
        EM_Focus_Out()
    End Sub
    ''' <summary>
    ''' Same order as for e-mail, with the balance label also reset to "--" before the SMS counter
    ''' is recalculated.
    ''' </summary>
    Private Sub ОбновитьСМС_Кн_Клк(sender As Object, e As EventArgs) Handles ОбновитьНастрСМС_кн.Click
        ОбновитьНастр_кн_клк(sender, e)
        Баланс_Л.Text = "--"
        Баланс_Л.ForeColor = Color.Gainsboro
        ТекстСМС_ТБ_TextChanged(sender, e)
        ТС.ОбновитьСМС()
        СМС_Focus_Out()
    End Sub
    Private Sub ОбновитьHTTP_Кн_Click(sender As Object, e As EventArgs) Handles ОбновитьНастрHTTP_кн.Click
        ОбновитьНастр_кн_клк(sender, e)
        Табло_СМС_http.Text = ""
        Табло_СМС_http.ForeColor = Color.Gainsboro
        HTTP_Focus_Out()
    End Sub
    Private Sub ОбновитьUSBmodem_Кн_Click(sender As Object, e As EventArgs) Handles ОбновитьНастрUSB_кн.Click
        ОбновитьНастр_кн_клк(sender, e)
        Tablo_USB.Focus()
    End Sub
    Private Sub Знаков_Л_клк(sender As Object, e As EventArgs) Handles Знаков_Л.Click
        Знаков_Л.Text = ""
        Знаков_Л.ForeColor = Color.Gainsboro
    End Sub
    Private Sub ЗнаковEm_Л_клк(sender As Object, e As EventArgs) Handles ЗнаковEm_Л.Click
        ЗнаковEm_Л.Text = ""
        ЗнаковEm_Л.ForeColor = Color.Gainsboro
    End Sub
    ''' <summary>
    ''' Resets every cell of the SMS grid to dark grey text on the grid's default row background,
    ''' except the new-entry row.
    ''' </summary>
    Sub СброситьЦветаСМС()


        For i = 0 To Tabl_СМС.Rows.Count - 2
            For j = 0 To Tabl_СМС.Columns.Count - 1
                Tabl_СМС(j, i).Style.ForeColor = Color.FromArgb(64, 64, 64)
                Tabl_СМС(j, i).Style.BackColor = Tabl_СМС.RowsDefaultCellStyle.BackColor
            Next
        Next
        Tabl_СМС.ClearSelection()
        Tabl_СМС.Refresh()
    End Sub
    Sub СброситьЦветаEM()
        ' Undoes the Green and OrangeRed marks set by Send_Em, over the same row range that
        ' Send_Em uses.
        For i = 0 To Tabl_EM.Rows.Count - 2
            For j = 0 To Tabl_EM.Columns.Count - 1
                Tabl_EM(j, i).Style.ForeColor = Color.FromArgb(64, 64, 64)
                Tabl_EM(j, i).Style.BackColor = Tabl_EM.RowsDefaultCellStyle.BackColor
            Next
        Next
        Tabl_EM.ClearSelection()
        Tabl_СМС.Refresh()
    End Sub
    ''' <summary>
    ''' The label is cleared and DoEvents is run before the scan, so the old message is gone while
    ''' the scan blocks the form.
    ''' </summary>
    Private Sub RefreshPorts_bttn_Click(sender As Object, e As EventArgs) Handles RefreshPorts_bttn.Click
        Tablo_USB.Text = ""
        Tablo_USB.ForeColor = Color.Silver
        Application.DoEvents()
        Try
            RefreshPorts()
            Tablo_USB.Text = "Список портов обновлён"
            Tablo_USB.ForeColor = Color.LimeGreen
            ' The message set above is replaced when the scan found no usable port.
            If Port_CB.Items.Count = 0 Then
                Tablo_USB.Text = "Доступных портов не обнаружено"
                Tablo_USB.ForeColor = Color.Tomato
            End If
        Catch ex As Exception
            Tablo_USB.Text = ex.Message
            Tablo_USB.ForeColor = Color.Tomato
        End Try
        Focuss()
    End Sub
    ''' <summary>
    ''' Probes the ports one by one. Every path through the loop body, whether success, skip, ERROR
    ''' reply or exception, reaches label 10, which closes SMSport and plays a sound. The last port
    ''' that answered is selected at the end.
    ''' </summary>
    Private Sub RefreshPorts()
        Dim alist As New ArrayList
        Dim cTestLog As String = ""
        Dim FromNumber As String = ""
        Dim RC As String = ""
        ' The port names are copied into an ArrayList before the loop, so the loop works on its
        ' own list.
        Dim st As Array = SerialPort.GetPortNames
        Port_CB.Items.Clear()
        ' Dark grey while the scan runs; the Tomato colour set after the loop shows that it has
        ' finished.
        Port_CB.BackColor = Color.FromArgb(64, 64, 64)
        Application.DoEvents()
        For Each port As Object In st
            alist.Add(port)
        Next

        For Each port As Object In alist
            Try
                cTestLog = ""
                Connectt(port)
                ' A marker file named after the port number marks a port that must not be polled;
                ' COM7 maps to the file "7", /dev/ttyUSB0 to "ttyUSB0". Such a port is closed and
                ' left out of the list.
                If IO.File.Exists(Application.StartupPath & "\НеопрашиваемыеПорты\" & Trim(Replace(IO.Path.GetFileName(port), "COM", ""))) = True Then
                    ' A marked port is closed and skipped without sending any command.
                    SMSport.Close()
                    GoTo 10
                End If
                Application.DoEvents()
                RC = Application.StartupPath & "\НеопрашиваемыеПорты\" & Trim(Replace(IO.Path.GetFileName(port), "COM", ""))
                ' The marker file is created before the AT command and deleted only after it. If
                ' WriteLine throws, the Catch closes the file but does not delete it, so that port
                ' is skipped on every later scan until the file is removed.
                FileOpen(88, RC, OpenMode.Output)
                SMSport.WriteLine("AT+CGMM" & vbCrLf) ' запрос модели
                ' Waits 200 ms for the modem to reply before the buffer is read.
                Thread.Sleep(200)
                FileClose(88)
                If IO.File.Exists(RC) = True Then
                    IO.File.Delete(RC)
                End If
                ' Only what has arrived: under Mono ReadExisting waits while nothing has.
                If SMSport.BytesToRead > 0 Then cTestLog = SMSport.ReadExisting()

            Catch ex As Exception
                Tablo_USB.Text = ex.Message + "  " + port + "."
                Tablo_USB.ForeColor = Color.Black
                FileClose(88)

                GoTo 10

            End Try

            ' The echoed command, OK and line breaks are removed, leaving only the model text. For
            ' example, "AT+CGMM" CR CR LF "E173" CR LF CR LF "OK" becomes "E173".
            cTestLog = Replace(cTestLog, "OK", "")
            cTestLog = Replace(cTestLog, "AT+CGMM", "")
            cTestLog = Replace(cTestLog, Chr(13), "")
            cTestLog = Replace(cTestLog, Chr(10), "")
            cTestLog = Replace(cTestLog, Chr(13) & Chr(10), "")
            cTestLog = Trim(cTestLog)
            ' A port that answers ERROR is not listed.
            If cTestLog.Contains("ERROR") Then GoTo 10
            ' A silent port is listed by name alone, and one that replied as "COM3 • E173".
            If Trim(cTestLog) = "" Then
                Port_CB.Items.Add(port)
            Else : Port_CB.Items.Add(port + " • " + cTestLog)
            End If
            Application.DoEvents()

10:         SMSport.Close()
            PLRs.PlaySound2("Vshick", "BG")
        Next

        ' The last item is selected, which is the last port listed in GetPortNames order.
        If Port_CB.Items.Count = 0 Then
            Tablo_USB.Text = "Доступных портов не обнаружено"
            Tablo_USB.ForeColor = Color.Tomato
        Else : Port_CB.SelectedIndex = Port_CB.Items.Count - 1
        End If

        Port_CB.BackColor = Color.FromKnownColor(KnownColor.Tomato)
        ShowGLports()
        PLRs.PlaySound2("Pock", "Wait")
    End Sub

    Private WithEvents MyEvents As Button
    ''' <summary>
    ''' Rebuilds the row of marked-port buttons, based on the GL_bttn template.
    ''' </summary>
    Private Sub ShowGLports()
        Dim dirInfo As New System.IO.DirectoryInfo(Application.StartupPath & "\НеопрашиваемыеПорты\")
        Dim КнопокПортов As Short = 0
        Try
            For Each AControl As Control In Me.Controls
                ' First removes earlier generated buttons: GL_ controls with numeric text other
                ' than "00". Errors raised while doing this are ignored.
                If AControl.Name.StartsWith("GL_") And IsNumeric(AControl.Text) And AControl.Text <> "00" Then
                    AControl.Dispose()
                End If
            Next
        Catch ex As Exception
        End Try
        If Directory.Exists(Application.StartupPath & "\НеопрашиваемыеПорты\") Then
            Dim Файлы() As System.IO.FileInfo = dirInfo.GetFiles()
            Dim f As System.IO.FileInfo
            For Each f In Файлы
                ' Only markers with numeric names get a button, so a marker such as "ttyUSB0"
                ' stays a skip marker with no button.
                If IsNumeric(f.ToString) Then
                    Try
                        For Each ctrl As Control In Me.Controls
                            ' When a control already shows this number, no button is added, but
                            ' КнопокПортов still grows, so later buttons keep their slots.
                            If f.ToString = ctrl.Text Then
                                КнопокПортов += 1
                                GoTo 21
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                    ' The new button copies its size, style, font and image from GL_bttn, and its
                    ' Tomato text marks a port left out of polling.
                    Dim КнопкаПорта As New Button
                    With КнопкаПорта
                        .Top = GL_bttn.Top
                        ' Buttons step leftwards from GL_bttn, overlapping by 1 px. With width 30
                        ' and КнопокПортов = 2, Left = GL_bttn.Left - 58.
                        .Left = GL_bttn.Left - (GL_bttn.Width - 1) * КнопокПортов
                        .Width = GL_bttn.Width
                        .Height = GL_bttn.Height
                        .FlatStyle = GL_bttn.FlatStyle
                        .Cursor = GL_bttn.Cursor
                        .Text = f.ToString
                        .Font = GL_bttn.Font
                        .ForeColor = Color.Tomato
                        ' The name follows the same GL_<number>_bttn pattern that the removal loop
                        ' above looks for.
                        .Name = "GL_" & f.ToString & "_bttn"
                        .BackgroundImage = GL_bttn.BackgroundImage
                        .Visible = True
                        ' MyEvents ends up holding only the last button created, so only that
                        ' button's events reach handlers declared on MyEvents.
                        MyEvents = КнопкаПорта
                        Me.Controls.Add(КнопкаПорта)
                        КнопокПортов += 1
                    End With
                End If
21:
            Next
        End If
    End Sub

End Class
