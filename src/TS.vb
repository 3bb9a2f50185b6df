' Keeps the SMS and e-mail notification settings of the Настр form in step with files under
' Настройки. It asks the MainSms service for the balance and for each number's price and operator.
' It sends a message to every ticked phone row through the MainSms gateway, a serial modem, or an
' HTTP URL opened in an embedded or external browser. НастрСМС.ini and НастрEmail.ini each hold
' key=value lines and "•"-separated table rows, and each reader keeps only its own kind of line,
' so the save and load methods must agree on these formats. Rows whose text contains "=" are
' separator rows that every service loop skips.
Imports System.Text
Imports System.Threading
Imports MainSms
Imports System.IO.Ports

Module ТС

    ''' <summary>
    ''' Clears the labels and the balance first, so a failed service call leaves "--" and empty text
    ''' rather than stale values. The project and key are read before the table because the service
    ''' calls below need both.
    ''' </summary>
    Public Sub ОбновитьСМС()
        Настр.Табло_СМС_eeee.Text = ""
        Настр.Табло_СМС_http.Text = ""
        Настр.Табло_СМС_eeee.ForeColor = Color.Gainsboro
        Настр.Табло_СМС_http.ForeColor = Color.Gainsboro
        Настр.Баланс_Л.Text = "--"
        Настр.Баланс_Л.ForeColor = Color.Gainsboro
        Настр.СброситьЦветаСМС()
        ФромИНИ_СМС()
        ОбновитьТаблицуСМС()
        ' This check runs after the file reads, so the phone table still loads without the
        ' library. Only the three service calls need it, and each repeats the check itself.
        If Not IO.File.Exists(Application.StartupPath & "\MainSms.dll") Then
            InformDLLnotFound("Нет условий для работы с СМС-сервисом")
            Exit Sub
        End If
        Баланс()
        СтоимостьСМС()
        ОператорИнфо()
        Настр.Tabl_СМС.ClearSelection()
    End Sub

    ''' <summary>
    ''' E-mail counterpart of ОбновитьСМС: it reads the server fields, then the recipient table from
    ''' the same file, and makes no service calls.
    ''' </summary>
    Public Sub ОбновитьEM()
        Настр.Табло_Em.Text = ""
        Настр.Табло_Em.ForeColor = Color.Gainsboro
        Настр.СброситьЦветаEM()
        ФромИНИ_EM()
        ОбновитьТаблицуEM()
        Настр.Tabl_EM.ClearSelection()
    End Sub

    ''' <summary>
    ''' Guards the cycle Баланс → ОтправитьСМС → Баланс. The flag is True only while Баланс is
    ''' sending its own alert.
    ''' </summary>
    Private ОповещениеОбалансе As Boolean = False

    ''' <summary>
    ''' Asks for the balance with the project name and key as they are typed in the form, not as
    ''' saved. On failure the service's message goes to the error label, and the balance label keeps
    ''' whatever it showed before.
    ''' </summary>
    Private Sub Баланс()
        If Not IO.File.Exists(Application.StartupPath & "\MainSms.dll") Then
            InformDLLnotFound("Нет условий для работы с СМС-сервисом")
            Exit Sub
        End If

        ' A new service object is built on each call from the form's current fields, and none is
        ' kept between calls.
        Dim dd As New MainSms.Mainsms(Настр.Проект_ТБ.Text, Настр.КлючПроекта_ТБ.Text)
        Dim Ответ As ResponseBalance
        Ответ = dd.balance()

        If Ответ.status = "success" Then
            Настр.Баланс_Л.Text = Ответ.balance.ToString
            ' Zero or less marks the balance red and asks for a top-up. Any other value is green,
            ' unless the alert below marks it orange.
            If Double.Parse(Настр.Баланс_Л.Text) <= 0 Then
                Настр.Табло_СМС_eeee.Text = "Необходимо пополнить баланс"
                Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                Настр.Баланс_Л.ForeColor = Color.OrangeRed
            Else
                Настр.Баланс_Л.ForeColor = Color.LimeGreen
            End If

            ' The alert is sent only while the balance is above 16 and below 20, and only when
            ' СМСбаланс_V is ticked. It goes with its own text, as an automatic send, and the
            ' balance checks of its own sends send no second alert.
            If Настр.СМСбаланс_V.Checked = True AndAlso Double.Parse(Настр.Баланс_Л.Text) > 16 And Double.Parse(Настр.Баланс_Л.Text) < 20 Then
                Настр.Баланс_Л.ForeColor = Color.Orange
                If Not ОповещениеОбалансе Then
                    ' СМСвручную is forced to False so ОтправитьСМС uses the text passed here
                    ' instead of the manual text box. It is restored afterwards, so a manual send
                    ' that reached this point through ОтправитьСМС keeps its mode.
                    Dim Вручную As Boolean = Настр.СМСвручную
                    Настр.СМСвручную = False : ОповещениеОбалансе = True
                    ОтправитьСМС("Ваш баланс на СМС-сервисе " & Настр.Баланс_Л.Text & " руб.")
                    Настр.СМСвручную = Вручную : ОповещениеОбалансе = False
                End If
            End If
        Else
            Настр.Табло_СМС_eeee.Text = Ответ.message
            Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
        End If
        Настр.Руб_Л.Left = Настр.Баланс_Л.Left + Настр.Баланс_Л.Width + 2
    End Sub

    ''' <summary>
    ''' Fills the price column with one service call for each non-empty, non-separator number. A
    ''' refused call marks that cell "??" and puts a shared message on the error label. An exception
    ''' in a row is swallowed, the cell is left untouched and the loop goes on. This loop runs to
    ''' Rows.Count - 1, so unlike ОтправитьСМС it includes the grid's last row.
    ''' </summary>
    Private Sub СтоимостьСМС()
        If Not IO.File.Exists(Application.StartupPath & "\MainSms.dll") Then
            InformDLLnotFound("Нет условий для работы с СМС-сервисом")
            Exit Sub
        End If

        Dim dd As New MainSms.Mainsms(Настр.Проект_ТБ.Text, Настр.КлючПроекта_ТБ.Text)
        Dim Ответ As ResponsePrice
        Dim J As Short = 0
        While J <= Настр.Tabl_СМС.Rows.Count - 1
            If Настр.Tabl_СМС.Item("Nтелефона", J).Value <> "" Then
                ' ОбновитьТаблицуСМС fills separator rows with their own text in the price column,
                ' and skipping them here keeps that text.
                If Настр.Tabl_СМС.Item("Nтелефона", J).Value.ToString().Contains("=") Then
                    ' Continue While jumps past the J += 1 at the bottom, so the index must
                    ' advance here or the same row would repeat forever.
                    J += 1
                    Continue While
                End If

                Try
                    Ответ = dd.price(Настр.Tabl_СМС.Item("Nтелефона", J).Value, "Запрос стоимости отправки сообщения на указанные номера")
                    If Ответ.status = "success" Then
                        Настр.Tabl_СМС.Item("Стоимость", J).Value = Ответ.price
                        Настр.Tabl_СМС.Item("Стоимость", J).Style.ForeColor = Color.Green
                    Else
                        Настр.Табло_СМС_eeee.Text = "Проверить стоимость отправки СМС НЕ УДАЛОСЬ"
                        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                        Настр.Tabl_СМС.Item("Стоимость", J).Value = "??"
                        Настр.Tabl_СМС.Item("Стоимость", J).Style.ForeColor = Color.OrangeRed
                    End If
                Catch
                End Try
            End If
            J += 1
        End While
    End Sub

    ''' <summary>
    ''' Walks the rows the same way as СтоимостьСМС, but fills the operator and region columns. On
    ''' refusal both cells read "НЕ ОПРЕДЕЛЁН" in orange-red.
    ''' </summary>
    Private Sub ОператорИнфо()
        If Not IO.File.Exists(Application.StartupPath & "\MainSms.dll") Then
            InformDLLnotFound("Нет условий для работы с СМС-сервисом")
            Exit Sub
        End If

        Dim dd As New MainSms.Mainsms(Настр.Проект_ТБ.Text, Настр.КлючПроекта_ТБ.Text)
        Dim hh As ResponseInfo
        Dim J As Short = 0
        While J <= Настр.Tabl_СМС.Rows.Count - 1
            If Настр.Tabl_СМС.Item("Nтелефона", J).Value <> "" Then
                If Настр.Tabl_СМС.Item("Nтелефона", J).Value.ToString().Contains("=") Then
                    J += 1
                    Continue While
                End If

                Try
                    hh = dd.info(Настр.Tabl_СМС.Item("Nтелефона", J).Value)
                    If hh.status = "success" Then
                        Dim item As PhoneInfo
                        ' If the service returns several PhoneInfo entries, each one overwrites
                        ' the cells, so the last one is what is shown.
                        For Each item In hh.info
                            Настр.Tabl_СМС.Item("ОператорСС", J).Value = item.name
                            Настр.Tabl_СМС.Item("ОператорСС", J).Style.ForeColor = Color.Green
                            Настр.Tabl_СМС.Item("Регион", J).Value = item.region
                            Настр.Tabl_СМС.Item("Регион", J).Style.ForeColor = Color.Green
                        Next
                    Else
                        Настр.Табло_СМС_eeee.Text = hh.message
                        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                        Настр.Tabl_СМС.Item("ОператорСС", J).Value = "НЕ ОПРЕДЕЛЁН"
                        Настр.Tabl_СМС.Item("ОператорСС", J).Style.ForeColor = Color.OrangeRed
                        Настр.Tabl_СМС.Item("Регион", J).Value = "НЕ ОПРЕДЕЛЁН"
                        Настр.Tabl_СМС.Item("Регион", J).Style.ForeColor = Color.OrangeRed
                    End If
                Catch
                End Try
            End If
            J += 1
        End While
    End Sub

    ''' <summary>
    ''' Sends ТекстСообщ to each ticked phone row through the first checked channel, in the order
    ''' gateway, modem, HTTP. When СМСвручную is True, the manual text box is used instead of the
    ''' argument. Each outcome goes to the report through ЗаписВотчёт as time, twelve spaces, text,
    ''' "•", recipient and result. The library check applies only to the gateway, since the other
    ''' channels do not use it.
    ''' </summary>
    Public Sub ОтправитьСМС(ByVal ТекстСообщ As String)

        If Настр.Шлюз_тчк.Checked And Not IO.File.Exists(Application.StartupPath & "\MainSms.dll") Then
            InformDLLnotFound("Нет условий для работы с СМС-сервисом")
            Exit Sub
        End If

        Dim Nтелефона As String = ""
        Dim ПолучСМС As String = ""
        Dim str As String = ""
        Dim err As String = ""
        Dim J As Short
        ' Taken once, so every row's report line carries the time the send began, with two-digit
        ' fields such as 09:05:07.
        Dim Время As String = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")

        ' The service object is made by name, and only for the gateway, so that this method also
        ' loads and runs without the library.
        Dim dd As Object = Nothing
        If Настр.Шлюз_тчк.Checked Then dd = Activator.CreateInstance(Type.GetType("MainSms.Mainsms, MainSms", True), Настр.Проект_ТБ.Text, Настр.КлючПроекта_ТБ.Text)

        Настр.Табло_СМС_eeee.Text = ""
        Настр.Табло_СМС_http.Text = ""
        Настр.Табло_СМС_eeee.ForeColor = Color.Gainsboro
        Настр.Табло_СМС_http.ForeColor = Color.Gainsboro
        Настр.СброситьЦветаСМС()

        ' A CR LF pair turns into two spaces, because CR and LF are each replaced before the
        ' vbCrLf line runs. Only runs of exactly twelve spaces are merged into one.
        If Настр.СМСвручную = True Then ТекстСообщ = Настр.ТекстСМС_ТБ.Text
        ТекстСообщ = Trim(ТекстСообщ)
        ТекстСообщ = Replace(ТекстСообщ, "            ", " ")
        ТекстСообщ = Replace(ТекстСообщ, vbCr, " ")
        ТекстСообщ = Replace(ТекстСообщ, vbLf, " ")
        ТекстСообщ = Replace(ТекстСообщ, vbCrLf, " ")

        ' The modem port is opened once before the loop, from the port chosen in Port_CB, and only
        ' if it is not already open.
        If Настр.Модем_тчк.Checked = True AndAlso Настр.SMSport.IsOpen = False Then
            Dim portname = Настр.Port_CB.Text
            Настр.Connectt(portname)
        End If

        ' The loop stops at Rows.Count - 2, so it leaves out the grid's last row. Every row,
        ' ticked or not, first gets its default colours back, which clears the marks of an earlier
        ' send.
        J = 0
        While J <= Настр.Tabl_СМС.Rows.Count - 2
            Настр.Tabl_СМС.Item("Nтелефона", J).Style.ForeColor = Color.FromArgb(64, 64, 64)
            Настр.Tabl_СМС.Item("Получатель", J).Style.ForeColor = Color.FromArgb(64, 64, 64)
            Настр.Tabl_СМС.Item("Nтелефона", J).Style.BackColor = Настр.Tabl_СМС.RowsDefaultCellStyle.BackColor
            Настр.Tabl_СМС.Item("Получатель", J).Style.BackColor = Настр.Tabl_СМС.RowsDefaultCellStyle.BackColor
            ' Any exception in a row, other than a UriFormatException from the HTTP branch, ends
            ' in the Catch at the bottom. That Catch reports the row as not sent, and the loop
            ' goes on to the next row.
            Try
                If Настр.Tabl_СМС.Item("V", J).Value = True Then
                    If Настр.Tabl_СМС.Item("Nтелефона", J).Value.ToString().Contains("=") Or
                        Trim(Настр.Tabl_СМС.Item("Nтелефона", J).Value.ToString() = "") Then
                        ' Separator rows and rows without a number are passed over. The jump still
                        ' reaches the browser disposal and the J += 1 below the label.
                        GoTo СледующаяСтрока
                    End If

                    ПолучСМС = Trim(Настр.Tabl_СМС.Item("Получатель", J).Value)

                    ' Normalises the number. For example, "+7 912-345-67-89" becomes "8
                    ' 912-345-67-89" after the first Replace and "89123456789" once dashes,
                    ' underscores and spaces are gone. The checks, the modem and the HTTP URL all
                    ' receive this form.
                    Nтелефона = Настр.Tabl_СМС.Item("Nтелефона", J).Value
                    Nтелефона = Trim(Nтелефона)
                    Nтелефона = Replace(Nтелефона, "+7", "8")
                    Nтелефона = Replace(Nтелефона, "+ 7", "8")
                    Nтелефона = Replace(Nтелефона, "-", "")
                    Nтелефона = Replace(Nтелефона, "_", "")
                    Nтелефона = Replace(Nтелефона, " ", "")
                    ' A number that is not numeric or has fewer than 4 characters skips only this
                    ' row. An empty message ends the whole loop, since every later row would get
                    ' the same empty text. The channel branches run only when all three checks
                    ' pass.
                    If Not IsNumeric(Nтелефона) Then
                        Настр.Табло_СМС_eeee.Text = "Номер телефона не является числом"
                        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено, т.к. номер телефона не является числом.")
                    ElseIf Nтелефона.Length < 4 Then
                        Настр.Табло_СМС_eeee.Text = "Номер телефона" & vbCrLf & Nтелефона & vbCrLf & "слишком короткий." & vbCrLf & "Отправка СМС невозможна."
                        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено, т.к. номер телефона лишком короткий.")
                    ElseIf ТекстСообщ = "" Then
                        Настр.Табло_СМС_eeee.Text = "Сообщение пустое"
                        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлены, т.к. сообщение пустое.")
                        Exit While
                    ElseIf Настр.Шлюз_тчк.Checked Then

                        ' Late-bound call on the object built by name above. The gateway gets the
                        ' number cell exactly as typed, not the normalised Nтелефона, together
                        ' with the project name.
                        Dim k As Object = dd.send(Настр.Проект_ТБ.Text, Настр.Tabl_СМС.Item("Nтелефона", J).Value, ТекстСообщ)

                        ' Success paints both cells green and failure paints them orange-red, and
                        ' the report line tells an automatic send from a manual one. Баланс runs
                        ' after every gateway send, so the balance label follows each message
                        ' spent and the low-balance alert can fire in the middle of the loop.
                        If k.status = "success" Then
                            Настр.Tabl_СМС.Item("Nтелефона", J).Style.BackColor = Color.Green
                            Настр.Tabl_СМС.Item("Получатель", J).Style.BackColor = Color.Green
                            Настр.Tabl_СМС.Item("Nтелефона", J).Style.ForeColor = Color.Gainsboro
                            Настр.Tabl_СМС.Item("Получатель", J).Style.ForeColor = Color.Gainsboro
                            If Настр.СМСвручную = False Then
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС отправлено через СМС-шлюз")
                            Else
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС отправлено вручную через СМС-шлюз")
                            End If
                        Else
                            Настр.Tabl_СМС.Item("Nтелефона", J).Style.BackColor = Color.OrangeRed
                            Настр.Tabl_СМС.Item("Получатель", J).Style.BackColor = Color.OrangeRed
                            Настр.Tabl_СМС.Item("Nтелефона", J).Style.ForeColor = Color.Gainsboro
                            Настр.Tabl_СМС.Item("Получатель", J).Style.ForeColor = Color.Gainsboro
                            If Настр.СМСвручную = False Then
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено через СМС-шлюз")
                            Else
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС через СМС-шлюз отправить НЕ УДАЛОСЬ")
                            End If
                        End If
                        Баланс()

                    ElseIf Настр.Модем_тчк.Checked Then

                        Настр.SendCMCmodem(Время, J, Nтелефона, ПолучСМС, ТекстСообщ)

                    ElseIf Настр.http_Шлюз_тчк.Checked Then

                        ' ТекстСообщ itself is replaced. Later rows and their report lines
                        ' therefore use the transliterated text, and with transliteration on, each
                        ' further HTTP row passes that text through Translit again.
                        If Настр.Transliter_HTTP_V.Checked = True Then ТекстСообщ = Настр.Translit(ТекстСообщ)
                        Dim sz As String = ТекстСообщ
                        Dim unicode As Encoding = Encoding.Unicode
                        Dim utf8 As Encoding = Encoding.UTF8
                        Dim result As String
                        Dim bytes As Byte() = unicode.GetBytes(sz)
                        Dim utfBytes As Byte() = Encoding.Convert(unicode, utf8, bytes)
                        Dim chars As Char() = New Char(utf8.GetCharCount(utfBytes, 0, utfBytes.Length) - 1) {}
                        utf8.GetChars(utfBytes, 0, utfBytes.Length, chars, 0)
                        result = New String(chars)
                        ТекстСообщ = result

                        Dim full_http As String
                        ' The text's spaces become "_", e.g. "Канал 3" is sent as "Канал_3", and
                        ' the text is then escaped for the query string; the key goes in as it is.
                        ' Every other space in the URL, server part included, also becomes "_".
                        full_http = (Настр.http_сервер_ТБ.Text & "?text=" & Uri.EscapeDataString(Replace(ТекстСообщ, " ", "_")) & "&phone=" & Nтелефона & "&key=" & Настр.ПВ_ТБ.Text)
                        full_http = Replace(full_http, " ", "_")
                        ' Cleared for each row, so a page read for an earlier row is never checked
                        ' again for this one.
                        str = ""
                        Настр.Full_http_ТБ.Text = full_http

                        Настр.Full_http_ТБ.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
                        Настр.CreateWebBrowser()

                        Try
                            ' The embedded browser mode judges the result from the page text. The
                            ' external browser mode cannot read the page, so it only starts the
                            ' browser, waits, and kills it.
                            If Настр.ВстроенныйБраузер_V.Checked = True Then
                                Настр.MyWBrowser.Navigate(full_http)
                                ' Navigate only starts the loading; the page is read once it has come.
                                Do Until Настр.MyWBrowser.ReadyState = WebBrowserReadyState.Complete
                                    ' DoEvents lets the form's message loop run so the control can
                                    ' finish loading. The wait has no time limit.
                                    Application.DoEvents()
                                Loop
                                Try
                                    ' If the page cannot be read, the exception text is kept in
                                    ' err, and it appears on the http label in the failure branch.
                                    str = Настр.MyWBrowser.DocumentText
                                Catch ex As Exception
                                    err = ex.Message
                                End Try
                                ' Any of these three fragments in the page marks the send as
                                ' failed. Any other page counts as success.
                                If str.Contains("error:") Or str.Contains("Действие отменено") Or str.Contains("Ошибка при обработке ресурса") Then
                                    Настр.Табло_СМС_eeee.Text = "СМС  " & ПолучСМС & "  НЕ отправлено"
                                    Настр.Табло_СМС_http.Text = "СМС  " & ПолучСМС & "  НЕ отправлено" & vbCrLf & err
                                    Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                                    Настр.Табло_СМС_http.ForeColor = Color.OrangeRed
                                    Настр.WebBrowserr.Stop()
                                    If Настр.СМСвручную = False Then
                                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено через http-шлюз")
                                    Else
                                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС вручную через http-шлюз отправить НЕ УДАЛОСЬ")
                                    End If
                                Else
                                    Настр.Табло_СМС_eeee.Text = "СМС  " & ПолучСМС & "  отправлено УСПЕШНО"
                                    Настр.Табло_СМС_http.Text = "СМС  " & ПолучСМС & "  отправлено УСПЕШНО"
                                    Настр.Табло_СМС_eeee.ForeColor = Color.FromArgb(0, 192, 0)
                                    Настр.Табло_СМС_http.ForeColor = Color.FromArgb(0, 192, 0)
                                    If Настр.СМСвручную = False Then
                                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС отправлено через http-шлюз")
                                    Else
                                        ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС отправлено вручную через http-шлюз")
                                    End If
                                End If

                            ElseIf Настр.ВнешнийБраузер_V.Checked = True Then
                                Dim myProcess As New Process
                                myProcess.StartInfo.FileName = Настр.Браузер_ТБ.Text
                                ' The URL is passed as one quoted argument, and any quote inside
                                ' it becomes %22 so it cannot end the argument early.
                                myProcess.StartInfo.Arguments = """" & Replace(full_http, """", "%22") & """"
                                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                myProcess.Start()
                                ' The pause is given in seconds, e.g. "5" gives 5000 ms and "0.2"
                                ' 200 ms. "0" skips it and the browser is killed at once.
                                If Настр.CMCpause_CB.Text <> "0" Then
                                    ' A comma is accepted as the decimal separator, so "0,5"
                                    ' becomes "0.5" and then 500 ms. The product is stored in a
                                    ' Short, so pauses beyond 32.767 s overflow, and that
                                    ' exception is caught by the row's outer Catch and reported as
                                    ' not sent.
                                    Dim Пауза As Short = Double.Parse(Replace(Настр.CMCpause_CB.Text, ",", "."), Globalization.CultureInfo.InvariantCulture) * 1000
                                    Thread.Sleep(Пауза)
                                End If
                                ' Process names carry no extension, which is why ".exe" is cut
                                ' off. The first matching process is killed. If none matches,
                                ' indexing element 0 throws and the outer Catch reports the row as
                                ' not sent.
                                Dim instError As String = Replace(Настр.Браузер_ТБ.Text, ".exe", "")
                                Dim myprocInst = Process.GetProcessesByName(instError)
                                myprocInst(0).Kill()
                            End If

                        Catch ex As UriFormatException
                            Настр.Табло_СМС_eeee.Text = "СМС  " & ПолучСМС & "  НЕ отправлено"
                            Настр.Табло_СМС_http.Text = "СМС  " & ПолучСМС & "  НЕ отправлено"
                            Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                            Настр.Табло_СМС_http.ForeColor = Color.OrangeRed
                            Настр.WebBrowserr.Stop()
                            If Настр.СМСвручную = False Then
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено через http-шлюз")
                            Else
                                ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС вручную через http-шлюз отправить НЕ УДАЛОСЬ")
                            End If
                        End Try
                    End If
                End If
            Catch ex As Exception
                Настр.Табло_СМС_eeee.Text = "СМС  " & ПолучСМС & "  НЕ отправлено"
                Настр.Табло_СМС_http.Text = "СМС  " & ПолучСМС & "  НЕ отправлено"
                Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
                Настр.Табло_СМС_http.ForeColor = Color.OrangeRed
                Настр.WebBrowserr.Stop()
                If Настр.СМСвручную = False Then
                    ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС НЕ отправлено через http-шлюз")
                Else
                    ЗаписВотчёт.ЗаписВотчётт(Время & "            " & ТекстСообщ & "•" & ПолучСМС & " СМС вручную через http-шлюз отправить НЕ УДАЛОСЬ")
                End If
            End Try
СледующаяСтрока:
            Настр.MyWBrowser.Dispose()
            ' Reached for every row, skipped ones included, after the browser is disposed above.
            ' Each HTTP row gets a fresh browser from CreateWebBrowser.
            J += 1
        End While
        ' Repaints the rows' result colours, which Mono's grid does not do by itself.
        Настр.Tabl_СМС.Refresh()
        Настр.MyWBrowser.Dispose()
    End Sub

    ''' <summary>
    ''' ASCII encoding turns each non-ASCII character into "?", and ASCII bytes are the same in
    ''' UTF-8. "Тест1" therefore yields the bytes of "????1".
    ''' </summary>
    Public Function Get_UTF8(ByVal Textt As String) As Byte()
        Return Encoding.Convert(System.Text.ASCIIEncoding.ASCII, System.Text.Encoding.UTF8, System.Text.ASCIIEncoding.ASCII.GetBytes(Textt.ToCharArray))
    End Function

    ''' <summary>
    ''' Makes a round trip through UTF-8. Well-formed text comes back unchanged, and an unpaired
    ''' surrogate comes back as U+FFFD.
    ''' </summary>
    Public Function encode(ByVal strr As String) As String
        Dim uniEncoding As New System.Text.UTF8Encoding()
        Dim uniBytes As [Byte]() = uniEncoding.GetBytes(strr)
        Return uniEncoding.GetString(uniBytes)
    End Function

    ''' <summary>
    ''' Rewrites СписокКаналов.ini with one line per channel row, joined by "•": channel, trip
    ''' count, the Карт, Fn and LR flags, the sound flag, then Откл and Вкл. ОбновитьСписокКаналов
    ''' reads these fields by position in this same order, so the two methods must change together.
    ''' </summary>
    Public Sub СохрСписокКаналов()
        ' FreeFile gives the next unused file number. The FileClose after the Try runs whether
        ' writing succeeded or failed.
        Dim FN As Byte = FreeFile()
        Try
            FileOpen(FN, Application.StartupPath & "\Настройки\СписокКаналов.ini", OpenMode.Output)
            For J = 0 To Настр.СписокКаналов.Rows.Count - 1
                Dim Чувств As String = ""
                Dim FNисп As Boolean
                Dim КАРTисп As Boolean
                Dim Звук As Boolean
                Dim LRисп As Boolean
                ' An empty cell becomes "" so Replace has a string to work on. Spaces are removed
                ' in the grid itself, and the count is saved only if what remains is numeric: " 1
                ' 2" is stored as "12", while "abc" is saved as an empty field.
                If Настр.СписокКаналов.Item("СработокДоАварии", J).Value = Nothing Then
                    Настр.СписокКаналов.Item("СработокДоАварии", J).Value = ""
                End If
                Настр.СписокКаналов.Item("СработокДоАварии", J).Value = Replace(Настр.СписокКаналов.Item("СработокДоАварии", J).Value, " ", "")
                If IsNumeric(Настр.СписокКаналов.Item("СработокДоАварии", J).Value) Then
                    Чувств = Настр.СписокКаналов.Item("СработокДоАварии", J).Value
                End If
                ' In VB, locals declared in a loop body without an initializer keep their value
                ' from the previous pass. The False/Nothing lines below are what reset these flags
                ' for each row.
                If Настр.СписокКаналов.Item("V_Fn", J).Value = True Then FNисп = True
                If Настр.СписокКаналов.Item("V_Карт", J).Value = True Then КАРTисп = True
                If Настр.СписокКаналов.Item("V_LR", J).Value = True Then LRисп = True
                If Настр.СписокКаналов.Item("V_Fn", J).Value = False Or
                        Настр.СписокКаналов.Item("V_Fn", J).Value = Nothing Then FNисп = False
                If Настр.СписокКаналов.Item("V_Карт", J).Value = False Or
                        Настр.СписокКаналов.Item("V_Карт", J).Value = Nothing Then КАРTисп = False
                If Настр.СписокКаналов.Item("V_LR", J).Value = False Or
                        Настр.СписокКаналов.Item("V_LR", J).Value = Nothing Then LRисп = False
                ' The sound flag is not a cell value but the cell's back colour, which
                ' ОбновитьСписокКаналов paints LimeGreen when it loads True.
                If Настр.СписокКаналов.Item("Звук", J).Style.BackColor = Color.LimeGreen Then
                    Звук = True
                Else
                    Звук = False
                End If

                PrintLine(FN, Настр.СписокКаналов.Item("Канал", J).Value &
                          "•" & Чувств.ToString & "•" & КАРTисп & "•" & FNисп & "•" & LRисп & "•" & Звук & "•" &
                          Настр.СписокКаналов.Item("Откл", J).Value & "•" & Настр.СписокКаналов.Item("Вкл", J).Value
                )
            Next
            ' The label changes to the success text only if it was orange-red; otherwise it is
            ' left as it is. A write error shows the error text instead.
            If Настр.Табло_Кан.ForeColor = Color.OrangeRed Then
                Настр.Табло_Кан.Text = "Сохранено УСПЕШНО!"
                Настр.Табло_Кан.ForeColor = Color.LimeGreen
            End If

        Catch
            Настр.Табло_Кан.Text = "Ошибка сохранения списка каналов"
            Настр.Табло_Кан.ForeColor = Color.OrangeRed
        End Try
        FileClose(FN)
    End Sub

    ''' <summary>
    ''' Writes the project and key lines, the message text line, a blank line, and then one
    ''' number•recipient•flag line for each row that has both a number and a recipient. A project or
    ''' key shorter than three characters after trimming is left out, and ФромИНИ_СМС then keeps
    ''' that field unchanged on reload. Flags are written as "True"/"False", the text
    ''' ОбновитьТаблицуСМС compares against.
    ''' </summary>
    Public Sub СохрНастрСМС()
        Dim FN As Byte = FreeFile()
        Try
            FileOpen(FN, Application.StartupPath & "\Настройки\НастрСМС.ini", OpenMode.Output)

            If Trim(Настр.Проект_ТБ.Text).Length > 2 Then
                PrintLine(FN, "Проект=" & Настр.Проект_ТБ.Text)
            End If
            If Trim(Настр.КлючПроекта_ТБ.Text).Length > 2 Then
                PrintLine(FN, "Ключ проекта=" & Настр.КлючПроекта_ТБ.Text)
            End If
            PrintLine(FN, "Текст сообщения=" & Настр.ТекстСМС_ТБ.Text)
            PrintLine(FN, "")

            ' Declared outside the loop, so the second If is what resets it to False for a row
            ' whose tick is cleared or was never set.
            Dim Акт As Boolean
            For J = 0 To Настр.Tabl_СМС.Rows.Count - 2
                ' Separator rows qualify too, because ОбновитьТаблицуСМС copies their text into
                ' the recipient column.
                If (Настр.Tabl_СМС.Item("Nтелефона", J).Value <> "" And Настр.Tabl_СМС.Item("Получатель", J).Value <> "") Then
                    If Настр.Tabl_СМС.Item("V", J).Value = True Then Акт = True
                    If Настр.Tabl_СМС.Item("V", J).Value = False Or Настр.Tabl_СМС.Item("V", J).Value = Nothing Then Акт = False
                    PrintLine(FN, Настр.Tabl_СМС.Item("Nтелефона", J).Value + "•" + Настр.Tabl_СМС.Item("Получатель", J).Value + "•" + Акт.ToString)
                End If
            Next
            If Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed Then
                Настр.Табло_СМС_eeee.Text = "Сохранено УСПЕШНО!"
                Настр.Табло_СМС_eeee.ForeColor = Color.LimeGreen
            End If
        Catch
            Настр.Табло_СМС_eeee.Text = "Ошибка сохранения данных по СМС-уведомлениям"
            Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
        End Try
        FileClose(FN)
    End Sub

    ''' <summary>
    ''' Saves nothing unless all five server fields have text, so a partial settings file is never
    ''' written. After the key=value lines, the table is written as name•address•flag lines, the
    ''' format ОбновитьТаблицуEM reads.
    ''' </summary>
    Public Sub СохрНастрEM()

        If Trim(Настр.Порт.Text) = "" Or Trim(Настр.ИмяСервера.Text) = "" Or Trim(Настр.ИмяУчЗаписи.Text) = "" Or Trim(Настр.ОтКого.Text) = "" Or Trim(Настр.Пароль.Text) = "" Then
            Настр.Табло_Em.Text = "Не все поля заполнены"
            Настр.Табло_Em.ForeColor = Color.OrangeRed
            Exit Sub
        End If

        Dim FN As Byte = FreeFile()
        Try
            FileOpen(FN, Application.StartupPath & "\Настройки\НастрEmail.ini", OpenMode.Output)

            PrintLine(FN, "Порт=" & Настр.Порт.Text)
            PrintLine(FN, "ИмяСервера=" & Настр.ИмяСервера.Text)
            PrintLine(FN, "ИмяУчЗаписи=" & Настр.ИмяУчЗаписи.Text)
            PrintLine(FN, "ОтКого=" & Настр.ОтКого.Text)
            PrintLine(FN, "Пароль=" & Настр.Пароль.Text)
            PrintLine(FN, "")

            ' Same reset rule as Акт in СохрНастрСМС.
            Dim Акт As Boolean
            For J = 0 To Настр.Tabl_EM.Rows.Count - 2
                If (Настр.Tabl_EM.Item("ИмяПолучателя", J).Value <> "" And Настр.Tabl_EM.Item("ЭлПочта", J).Value <> "") Then
                    If Настр.Tabl_EM.Item("V_EM", J).Value = True Then Акт = True
                    If Настр.Tabl_EM.Item("V_EM", J).Value = False Or Настр.Tabl_EM.Item("V_EM", J).Value = Nothing Then Акт = False
                    PrintLine(FN, Настр.Tabl_EM.Item("ИмяПолучателя", J).Value + "•" + Настр.Tabl_EM.Item("ЭлПочта", J).Value + "•" + Акт.ToString)
                End If
            Next
            If Настр.Табло_Em.ForeColor = Color.OrangeRed Then
                Настр.Табло_Em.Text = "Сохранено УСПЕШНО!"
                Настр.Табло_Em.ForeColor = Color.LimeGreen
            End If
        Catch
            Настр.Табло_Em.Text = "Ошибка сохранения данных по E-mail-уведомлениям"
            Настр.Табло_Em.ForeColor = Color.OrangeRed
        End Try
        FileClose(FN)
    End Sub

    ''' <summary>
    ''' Applies saved channel settings to rows already present in СписокКаналов, matching each row
    ''' by the text of its Канал cell. File lines whose channel matches no row are ignored. A
    ''' missing file shows a message and leaves the grid unchanged.
    ''' </summary>
    Public Sub ОбновитьСписокКаналов()
        Dim FN As Byte = FreeFile() ' Получить неиспользуемый номер файла
        Dim ИмяПерем, ЗнПерем As String
        Dim arr(1), stri, СтрКан As String
        ИмяПерем = Application.StartupPath & "\Настройки\СписокКаналов.ini" 'путь и имя файла записи
        СтрКан = ""
        If IO.File.Exists(ИмяПерем) = False Then
            MessageBox.Show("Файла настроек списка каналов" & vbCrLf &
                            ИмяПерем & vbCrLf & "не существует." & vbCrLf &
                            "Птички в таблице СПИСОК КАНАЛОВ настроены не будут.",
                            Application.ProductName
            )
            Exit Sub
        End If

        Try
            FileOpen(FN, ИмяПерем, OpenMode.Input) 'открыть файл на чтение
            While Not EOF(FN)
                stri = LineInput(FN) ' Считать строку текста.
                ' Only "•" lines are channel records. arr(0) is the channel, and fields 1 to 7
                ' follow the order written by СохрСписокКаналов.
                If stri.Contains("•") Then
                    arr = stri.Split(New Char() {"•"c})
                    СтрКан = arr(0)
                    ' Each record line walks all rows. Fn is set to "0" and Карт emptied for every
                    ' row, matched or not, on each pass. If the file has no record line, they are
                    ' not reset at all.
                    For i = 0 To Настр.СписокКаналов.Rows.Count - 1
                        Try

                            ' A record with fewer than eight fields throws partway through the
                            ' matching row. The Catch then shows a message, closes the file and
                            ' stops, and rows set by earlier lines stay as they are.
                            If Настр.СписокКаналов.Item("Канал", i).Value = СтрКан Then
                                Настр.СписокКаналов.Item("СработокДоАварии", i).Value = arr(1)
                                Настр.СписокКаналов.Item("V_Карт", i).Value = (arr(2) = "True")
                                Настр.СписокКаналов.Item("V_Fn", i).Value = (arr(3) = "True")
                                Настр.СписокКаналов.Item("V_LR", i).Value = (arr(4) = "True")
                                Настр.СписокКаналов.Item("Откл", i).Value = arr(6).ToString
                                Настр.СписокКаналов.Item("Вкл", i).Value = arr(7).ToString
                                ' Only True paints the cell; False leaves the cell's existing
                                ' colour.
                                If arr(5) = "True" Then
                                    Настр.СписокКаналов.Item("Звук", i).Style.BackColor = Color.LimeGreen
                                End If

                            End If
                            Настр.СписокКаналов.Item("Fn", i).Value = "0"
                            Настр.СписокКаналов.Item("Карт", i).Value = ""
                            Настр.СписокКаналов.Item("Fn", i).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
                            Настр.СписокКаналов.Item("Карт", i).Style.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Info)
                        Catch ex As Exception
                            Настр.СписокКаналов.ClearSelection()
                            MessageBox.Show(
                                ex.Message & vbCrLf & vbCrLf &
                            "Возможно, ошибка считывания данных из таблицы -" & vbCrLf &
                            "списка каналов в окне настроек." & vbCrLf &
                            "Это возможно при переходе на новую версию" & vbCrLf &
                            "(с версии 0.0.0.36 и более ранних на версию выше 0.0.0.36) ." & vbCrLf &
                            "Если это так, настройте таблицу каналов в окне настроек" & vbCrLf &
                            "и сохранитесь кнопкой с дискеткой в том же окне.",
                            Application.ProductName
                            )
                            ' Closed here because Exit Sub skips the closing lines at the end.
                            FileClose(FN)
                            Exit Sub

                        End Try
                    Next
                End If
            End While

        Catch ex As Exception
            Настр.СписокКаналов.ClearSelection()
            MessageBox.Show(
                ex.Message & vbCrLf & vbCrLf &
                            "Возможно, ошибка считывания данных из таблицы -" & vbCrLf &
                            "списка каналов в окне настроек." & vbCrLf &
                            "Это возможно при переходе на новую версию" & vbCrLf &
                            "(с версии 0.0.0.36 и более ранних на версию выше 0.0.0.36) ." & vbCrLf &
                            "Если это так, настройте таблицу каналов в окне настроек" & vbCrLf &
                            "и сохранитесь кнопкой с дискеткой в том же окне.",
                            Application.ProductName
            )
            FileClose(FN)
        End Try
        Настр.Табло_Кан.Text = ""
        Настр.СписокКаналов.ClearSelection()
        FileClose(FN)
    End Sub

    ''' <summary>
    ''' Rebuilds Tabl_СМС from the "•" lines of НастрСМС.ini, skipping the key=value lines, which
    ''' have no "•". The table is cleared first, so a missing file leaves it empty. File number 27
    ''' is fixed and is shared with ОбновитьТаблицуEM, and both close it before returning.
    ''' </summary>
    Public Sub ОбновитьТаблицуСМС()
        Dim ИмяПерем As String 'путь и имя файла записи
        Dim Поля(1), стринг As String
        Dim ф As Short = 0
        ИмяПерем = Application.StartupPath & "\Настройки\НастрСМС.ini"
        Настр.Tabl_СМС.Rows.Clear()
        If IO.File.Exists(ИмяПерем) = False Then
            MessageBox.Show(
                "Файла настроек таблицы номеров телефонов" & vbCrLf &
                ИмяПерем & vbCrLf & "не существует." & vbCrLf &
                "Таблица номеров телефонов будет пуста.",
                Application.ProductName
            )
            Exit Sub
        End If
        Try
            FileOpen(27, ИмяПерем, OpenMode.Input) 'открыть файл на чтение
            While Not EOF(27)
                стринг = LineInput(27) ' Считать строку текста.
                ' Rows are added in file order, and ф is the index of the row just added.
                If стринг.Contains("•") Then
                    Поля = стринг.Split(New Char() {"•"c})
                    Настр.Tabl_СМС.Rows.Add()
                    Настр.Tabl_СМС.Item("Nтелефона", ф).Value = Поля(0)
                    Настр.Tabl_СМС.Item("Получатель", ф).Value = Поля(1)
                    ' A record with fewer than three fields throws here. The Catch closes the
                    ' file, and the rows read so far stay in the table.
                    If Поля(2) = "True" Then
                        Настр.Tabl_СМС.Item("V", ф).Value = True
                    Else
                        Настр.Tabl_СМС.Item("V", ф).Value = False
                    End If
                    ' A record containing "=" becomes a separator row: its number text is copied
                    ' into the recipient, operator, region and price columns, and it is unticked.
                    ' This is how СтоимостьСМС, ОператорИнфо and ОтправитьСМС recognise and skip
                    ' it.
                    If Поля(0).Contains("=") Or Поля(1).Contains("=") Then
                        Настр.Tabl_СМС.Item("Получатель", ф).Value = Настр.Tabl_СМС.Item("Nтелефона", ф).Value
                        Настр.Tabl_СМС.Item("V", ф).Value = False
                        Настр.Tabl_СМС.Item("ОператорСС", ф).Value = Настр.Tabl_СМС.Item("Nтелефона", ф).Value
                        Настр.Tabl_СМС.Item("Регион", ф).Value = Настр.Tabl_СМС.Item("Nтелефона", ф).Value
                        Настр.Tabl_СМС.Item("Стоимость", ф).Value = Настр.Tabl_СМС.Item("Nтелефона", ф).Value
                    End If
                    ф = ф + 1
                End If
            End While
        Catch
            FileClose(27)
        End Try
        FileClose(27)
    End Sub

    ''' <summary>
    ''' E-mail counterpart of ОбновитьТаблицуСМС. It reads the name•address•flag lines of
    ''' НастрEmail.ini, and a record with fewer than three fields ends the read the same way.
    ''' </summary>
    Public Sub ОбновитьТаблицуEM()
        Dim ИмяПерем As String 'путь и имя файла записи
        Dim Поля(1), стринг As String
        Dim ф As Short = 0
        ИмяПерем = Application.StartupPath & "\Настройки\НастрEmail.ini"
        Настр.Tabl_EM.Rows.Clear()
        If IO.File.Exists(ИмяПерем) = False Then
            MessageBox.Show(
                "Файла настроек таблицы адресов эл.почты" & vbCrLf &
                ИмяПерем & vbCrLf & "не существует." & vbCrLf &
                "Таблица адресов эл.почты будет пуста.",
                Application.ProductName
            )
            Exit Sub
        End If
        Try
            FileOpen(27, ИмяПерем, OpenMode.Input) 'открыть файл на чтение
            While Not EOF(27)
                стринг = LineInput(27) ' Считать строку текста.
                If стринг.Contains("•") Then
                    Поля = стринг.Split(New Char() {"•"c})
                    Настр.Tabl_EM.Rows.Add()
                    Настр.Tabl_EM.Item("ИмяПолучателя", ф).Value = Поля(0)
                    Настр.Tabl_EM.Item("ЭлПочта", ф).Value = Поля(1)
                    If Поля(2) = "True" Then
                        Настр.Tabl_EM.Item("V_EM", ф).Value = True
                    Else
                        Настр.Tabl_EM.Item("V_EM", ф).Value = False
                    End If
                    ' A separator record shows its name in the address column as well and is
                    ' unticked.
                    If Поля(0).Contains("=") Or Поля(1).Contains("=") Then
                        Настр.Tabl_EM.Item("ИмяПолучателя", ф).Value = Настр.Tabl_EM.Item("ИмяПолучателя", ф).Value
                        Настр.Tabl_EM.Item("ЭлПочта", ф).Value = Настр.Tabl_EM.Item("ИмяПолучателя", ф).Value
                        Настр.Tabl_EM.Item("V_EM", ф).Value = False
                    End If
                    ф = ф + 1
                End If
            End While
        Catch
            FileClose(27)
        End Try
        FileClose(27)
    End Sub

    ''' <summary>
    ''' Reads only the Проект= and Ключ проекта= lines and ignores the message line and table rows.
    ''' If a key appears twice, the later line wins. A missing file shows a message and keeps the
    ''' form's current values.
    ''' </summary>
    Public Sub ФромИНИ_СМС()
        Dim ИмяПерем As String 'путь и имя файла записи
        Dim arr(1), стринг As String
        ИмяПерем = Application.StartupPath & "\Настройки\НастрСМС.ini"
        If IO.File.Exists(ИмяПерем) = False Then
            MessageBox.Show("Файла INI настроек СМС-уведомлений" & vbCrLf &
                             ИмяПерем & vbCrLf & "не существует." & vbCrLf &
                             "СМС-уведомления будут настроены по умолчанию.",
                             Application.ProductName
            )
            Exit Sub
        End If
        Try
            ' File number 45 is fixed and shared with ФромИНИ_EM, and both close it before
            ' returning.
            FileOpen(45, ИмяПерем, OpenMode.Input) 'открыть файл на чтение
            While Not EOF(45)
                стринг = LineInput(45) ' Считать строку текста.
                ' arr(1) is read only after a StartsWith match, so lines without "=" cause no
                ' index error. A value that itself contains "=" is kept whole.
                arr = стринг.Split(New Char() {"="c}, 2)
                If стринг.StartsWith("Проект="
                ) Then
                    Настр.Проект_ТБ.Text = arr(1)
                End If

                If стринг.StartsWith("Ключ проекта="
                ) Then
                    Настр.КлючПроекта_ТБ.Text = arr(1)
                End If
            End While
        Catch
            FileClose(45)
        End Try
        FileClose(45)
    End Sub

    ''' <summary>
    ''' Loads the five server fields from their key=value lines. A key that is absent keeps the
    ''' form's value, and the table lines are left to ОбновитьТаблицуEM.
    ''' </summary>
    Public Sub ФромИНИ_EM()
        Dim ИмяПерем As String 'путь и имя файла записи
        Dim arr(1), стринг As String
        ИмяПерем = Application.StartupPath & "\Настройки\НастрEmail.ini"
        If IO.File.Exists(ИмяПерем) = False Then
            MessageBox.Show(
                "Файла INI настроек E-mail-уведомлений" & vbCrLf &
                             ИмяПерем & vbCrLf & "не существует." & vbCrLf &
                             "E-mail-уведомления будут настроены по умолчанию.",
                             Application.ProductName
            )
            Exit Sub
        End If
        Try
            FileOpen(45, ИмяПерем, OpenMode.Input) 'открыть файл на чтение
            While Not EOF(45)
                стринг = LineInput(45) ' Считать строку текста.
                ' Same rule as in ФромИНИ_СМС: a value containing "=" is kept whole.
                arr = стринг.Split(New Char() {"="c}, 2)
                If стринг.StartsWith("Порт="
                ) Then
                    Настр.Порт.Text = arr(1)
                End If

                If стринг.StartsWith("ИмяСервера="
                ) Then
                    Настр.ИмяСервера.Text = arr(1)
                End If

                If стринг.StartsWith("ИмяУчЗаписи="
                ) Then
                    Настр.ИмяУчЗаписи.Text = arr(1)
                End If

                If стринг.StartsWith("ОтКого="
                ) Then
                    Настр.ОтКого.Text = arr(1)
                End If

                If стринг.StartsWith("Пароль="
                ) Then
                    Настр.Пароль.Text = arr(1)
                End If
            End While
        Catch
            FileClose(45)
        End Try
        FileClose(45)
    End Sub

    ''' <summary>
    ''' Shows the text on the SMS error label and writes it to the report with the same prefix of
    ''' time and twelve spaces that ОтправитьСМС uses.
    ''' </summary>
    Private Sub InformDLLnotFound(ByVal Сообщение As String)
        Настр.Табло_СМС_eeee.Text = Сообщение
        Настр.Табло_СМС_eeee.ForeColor = Color.OrangeRed
        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            " & Сообщение)
    End Sub

End Module
