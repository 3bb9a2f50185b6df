' Manages the modem part of this settings form. It opens and closes the serial port SMSport with
' fixed 8N1 settings and a chosen baud rate, then sends one text message at a time with AT
' commands and colours that message's grid row by the modem's reply. Connectt must open the port
' before SendCMCmodem can send; changing the port in Port_CB or pressing the close button shuts it
' again, and SendCMCmodem checks IsOpen before writing. Port actions report to Tablo_USB and sends
' report to Табло_СМС_eeee, with each send outcome also passed to ЗаписВотчёт.ЗаписВотчётт.
' Exceptions are caught and their message shown in red. Smaller helpers transliterate text, toggle
' a grid column, set player volume and move focus.
Option Explicit On
Imports System.IO

Partial Public Class Настр
    Inherits Form


    'Удаление порта из списка (папки) неопрашиваемых портов.
    Public Sub MyNewButton_Click(sender As Object, e As EventArgs) Handles MyEvents.Click
        ' Focuss runs first, so focus moves to the SMS status label even when the file does not
        ' exist or the delete throws.
        Focuss()
        Try
            ' The button's Text is the file name under the startup folder. Deleting that file
            ' takes the port off the stored list, and Dispose then removes the button from the
            ' form. If no such file exists, the button stays.
            If File.Exists(Application.StartupPath & "\НеопрашиваемыеПорты\" & MyEvents.Text) Then
                File.Delete(Application.StartupPath & "\НеопрашиваемыеПорты\" & MyEvents.Text)
                MyEvents.Dispose()
            End If
        Catch ex As Exception
            Tablo_USB.Text = ex.Message
            Tablo_USB.ForeColor = Color.Tomato
        End Try
    End Sub

    'Подключение - установка параметров порта для подключения.
    Private Sub Connect_bttn_Click(sender As Object, e As EventArgs) Handles Connect_bttn.Click
        ' The combo text is passed unchanged; Connectt itself removes any "•" suffix.
        Dim TekPort As String = Port_CB.Text
        Connectt(TekPort)
        Tablo_USB.Focus()
    End Sub
    ''' <summary>
    ''' Sets the label and calls DoEvents before configuring the port, so "connecting" is painted
    ''' before Open, which can block the UI thread.
    ''' </summary>
    Public Sub Connectt(ByVal Portt As String)
        Tablo_USB.Text = "Подключение к порту"
        Tablo_USB.ForeColor = Color.Silver : Application.DoEvents()
        ' Keeps only the text before the first "•", then trims it. Example: "COM3 • modem" gives
        ' "COM3".
        If Portt.Contains("•") Then Portt = Split(Portt, "•")(0)
        Portt = Trim(Portt)
        Try
            With SMSport
                .PortName = Portt
                ' A baud-rate text that is not an integer throws here. The Catch shows the
                ' message, and the port is not opened.
                .BaudRate = Integer.Parse(Potok_CB.Text)
                .Parity = IO.Ports.Parity.None
                .StopBits = IO.Ports.StopBits.One
                .DataBits = 8
                .Handshake = IO.Ports.Handshake.None
                .DtrEnable = True
                .RtsEnable = True
                ' This NewLine makes every later WriteLine end in CR LF.
                .NewLine = vbCrLf
            End With
            ' If Open throws (for example the port is missing or busy), Port_CB keeps its colour
            ' and only the label turns red.
            SMSport.Open()

            ' Blocks the form for 200 ms before success is reported.
            Threading.Thread.Sleep(200)

            Tablo_USB.Text = "Модем (порт " & Portt & ") подключен." & vbCrLf & "Если на этом этапе программа зависла," & vbCrLf &
                "она автоматически добавит номер текущего порта" & vbCrLf & "в список (папку) неопрашиваемых портов."
            Tablo_USB.ForeColor = Color.LimeGreen
            ' Green on Port_CB marks the port as connected; the close and change handlers turn it
            ' tomato.
            Port_CB.BackColor = Color.LimeGreen
        Catch ex As Exception
            Tablo_USB.Text = ex.Message
            Tablo_USB.ForeColor = Color.Tomato
        End Try
        Application.DoEvents()
    End Sub

    Private Sub Port_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Port_CB.SelectedIndexChanged
        Try
            ' Closing when the port changes means Connectt is never asked to change PortName or
            ' reopen a port that is still open.
            SMSport.close()
            Tablo_USB.Text = "Т.к. порт был изменён, прежний порт закрыт."
            Tablo_USB.ForeColor = Color.Tomato
            Port_CB.BackColor = Color.FromKnownColor(KnownColor.Tomato)
        Catch ex As Exception
            Tablo_USB.Text = ex.Message
            Tablo_USB.ForeColor = Color.Tomato
        End Try
        Tablo_USB.Focus()
    End Sub

    Private Sub ClosePort_кн_Click(sender As Object, e As EventArgs) Handles ClosePort_кн.Click
        ' The label is cleared and repainted before Close, so a stale message is not left showing
        ' if Close is slow or throws.
        Tablo_USB.Text = "" : Tablo_USB.ForeColor = Color.Silver : Application.DoEvents()
        Try
            SMSport.close()
            Tablo_USB.Text = "Порт" & "   " & Port_CB.Text & "   " & "закрыт"
            Tablo_USB.ForeColor = Color.Tomato
            Port_CB.BackColor = Color.FromKnownColor(KnownColor.Tomato)
        Catch ex As Exception
            Tablo_USB.Text = ex.Message
            Tablo_USB.ForeColor = Color.Tomato
        End Try
        Tablo_USB.Focus()
    End Sub

    ''' <summary>
    ''' Sends ТекстСообщ to NomerTelefona and colours row n of Tabl_СМС. ВремяРучн is the time
    ''' prefix for report lines. If Transliter_USB_V is checked, the text is transliterated first,
    ''' and the report lines also carry the transliterated text.
    ''' </summary>
    Sub SendCMCmodem(ByVal ВремяРучн As String, ByVal n As Int16, ByVal NomerTelefona As String, ByVal Получатель As String, ByVal ТекстСообщ As String)
        Dim РасшифрУжеИдёт As String = ""
        Dim ОткликОтМодема As String = ""
        Try
            If SMSport.IsOpen Then
                If Transliter_USB_V.Checked Then
                    ТекстСообщ = Translit(ТекстСообщ)
                End If
                Табло_СМС_eeee.Text = ">>>> >>>> >>>> >>>>" : Табло_СМС_eeee.ForeColor = Color.Silver : Табло_СМС_eeee.Refresh()
                ' AT+CMGF=1 selects text mode. With NewLine set to CR LF, this command goes out as
                ' CR CR LF.
                SMSport.WriteLine("AT+CMGF=1" & vbCr) : Threading.Thread.Sleep(200)
                ' AT+CMGS with the quoted number makes the modem wait for the message body.
                SMSport.WriteLine("AT+CMGS=" & """" & NomerTelefona & """") : Threading.Thread.Sleep(200)
                ' Chr(26) (Ctrl+Z) ends the body and tells the modem to send.
                SMSport.WriteLine(ТекстСообщ & Chr(26)) : Threading.Thread.Sleep(200)

                ' The reply is first read about 600 ms after the first command. If no bytes have
                ' arrived by then, the modem counts as not ready, the row is not coloured and the
                ' result is only logged. Otherwise the reading goes on, line by line, up to the
                ' send's own answer ("+CMGS: n", then OK, or an ERROR), which a modem gives
                ' seconds later, so that none of it is left for the next send.
                If SMSport.BytesToRead > 0 Then
                    ОткликОтМодема = SMSport.ReadExisting
                    ' Stops on any "ERROR", or once "+CMGS:" has arrived and the text ends in OK
                    ' plus CR LF. Example: "OK" to CMGF, then the lines "+CMGS: 12", "" and "OK"
                    ' end the loop. ReadLine waits for a whole line; if the port's read timeout
                    ' runs out, the exception goes to the Catch and the row stays uncoloured.
                    Do Until ОткликОтМодема.Contains("ERROR") Or (ОткликОтМодема.Contains("+CMGS:") And ОткликОтМодема.EndsWith("OK" & vbCrLf))
                        ОткликОтМодема &= SMSport.ReadLine() & vbCrLf
                    Loop
                Else
                    Табло_СМС_eeee.Text = "Порт  " & Port_CB.Text & "  НЕ готов." & vbCrLf & "Сообщение не может быть отправлено."
                    Табло_СМС_eeee.ForeColor = Color.Tomato : Табло_СМС_eeee.Refresh()
                    ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Порт " & Port_CB.Text & " НЕ готов." & "•" & "Сообщение не может быть отправлено.")
                    ' Leaves before the final Refresh calls, so only the label repaint above takes
                    ' effect.
                    Exit Sub
                End If

                ' The three commands' answers are judged together, so an "OK" to AT+CMGF with
                ' an "ERROR" to AT+CMGS still counts as a failure. Only a reply with "OK" and no
                ' "ERROR" at all marks the row green.
                If ОткликОтМодема.Contains("OK") And Not ОткликОтМодема.Contains("ERROR") Then
                    Табло_СМС_eeee.Text = "Сообщение  на номер" & vbCrLf & NomerTelefona & vbCrLf & "ОТПРАВЛЕНО    (OK)"
                    Табло_СМС_eeee.ForeColor = Color.LimeGreen : Табло_СМС_eeee.Refresh()
                    ' Cells are addressed by column name and row n. An n outside the grid throws,
                    ' and the Catch logs the message.
                    Tabl_СМС.Item("Nтелефона", n).Style.BackColor = Color.Green
                    Tabl_СМС.Item("Получатель", n).Style.BackColor = Color.Green
                    Tabl_СМС.Item("Nтелефона", n).Style.ForeColor = Color.Gainsboro
                    Tabl_СМС.Item("Получатель", n).Style.ForeColor = Color.Gainsboro
                    Tabl_СМС.Refresh()
                    ' СМСвручную only changes the wording of the report line, marking a manual
                    ' send.
                    If СМСвручную = False Then
                        ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & ТекстСообщ & "•" & Получатель & " СМС отправлено через модем")
                    Else
                        ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & ТекстСообщ & "•" & Получатель & " СМС отправлено вручную через модем")
                    End If
                    ' The pause after a sent message turns "," into "." so the box text parses
                    ' under the invariant culture. Example: "1,5" becomes "1.5", giving
                    ' 1.5 s and Sleep(1500). The pause runs only after a success and blocks the
                    ' form for its length.
                    Threading.Thread.Sleep(CInt(Double.Parse(Replace(ПаузаМеждуСМС_нисп.Text, ",", "."), Globalization.CultureInfo.InvariantCulture) * 1000))
                Else
                    Табло_СМС_eeee.Text = "Сообщение" & vbCrLf & Получатель & vbCrLf & "НЕ отправлено    (ERROR)"
                    Табло_СМС_eeee.ForeColor = Color.Tomato : Табло_СМС_eeee.Refresh()
                    ' Any reply containing "ERROR", or one with no "OK", marks the row orange-red
                    ' instead of green.
                    Tabl_СМС.Item("Nтелефона", n).Style.BackColor = Color.OrangeRed
                    Tabl_СМС.Item("Получатель", n).Style.BackColor = Color.OrangeRed
                    Tabl_СМС.Item("Nтелефона", n).Style.ForeColor = Color.Gainsboro
                    Tabl_СМС.Item("Получатель", n).Style.ForeColor = Color.Gainsboro
                    Tabl_СМС.Refresh()
                    ' The failure report uses the same manual or automatic choice as the success
                    ' branch.
                    If СМСвручную = False Then
                        ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & ТекстСообщ & "•" & Получатель & " СМС НЕ отправлено через СМС-шлюз")
                    Else
                        ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & ТекстСообщ & "•" & Получатель & " СМС отправить НЕ УДАЛОСЬ через СМС-шлюз")
                    End If
                End If
            Else
                Табло_СМС_eeee.Text = "Порт  " & Port_CB.Text & "  НЕ подключен!" & vbCrLf & "Или ошибка порта.    Отправка СМС невозможна."
                Табло_СМС_eeee.ForeColor = Color.Tomato : Табло_СМС_eeee.Refresh()
                ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & "Порт " & Port_CB.Text & " НЕ подключен! Или ошибка порта." & "•" & "Отправка СМС невозможна.")
            End If
        Catch ex As Exception
            Табло_СМС_eeee.Text = ex.Message
            Табло_СМС_eeee.ForeColor = Color.Tomato : Табло_СМС_eeee.Refresh()
            ЗаписВотчёт.ЗаписВотчётт(ВремяРучн & "            " & Табло_СМС_eeee.Text)
        End Try
        Табло_СМС_eeee.Refresh()
        ' Repaints the label and grid once more after every path except the not-ready exit.
        Tabl_СМС.Refresh()
    End Sub

    Private Sub Tablo_Click(sender As Object, e As EventArgs) Handles Tablo_USB.Click
        ' Clicking the status label clears it and resets its colour.
        Tablo_USB.Text = "" : Tablo_USB.ForeColor = Color.Black
        Focuss()
    End Sub

    Private Sub Potok_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Potok_CB.SelectedIndexChanged
        ' A baud change only moves focus; the new rate takes effect on the next Connectt.
        Focuss()
    End Sub

    ''' <summary>
    ''' Replaces each Cyrillic letter, upper case first and then lower case, by fixed Latin letters,
    ''' apostrophes for Ъ and Ь. Example: "Щука" becomes "Shyka". Every replacement is Latin, so a
    ''' later step never rewrites an earlier result. Other characters pass through unchanged.
    ''' </summary>
    Public Function Translit(Soobsh As String)
        Soobsh = Replace(Soobsh, "А", "A") : Soobsh = Replace(Soobsh, "Б", "B") : Soobsh = Replace(Soobsh, "В", "V")
        Soobsh = Replace(Soobsh, "Г", "G") : Soobsh = Replace(Soobsh, "Д", "D") : Soobsh = Replace(Soobsh, "Е", "E")
        Soobsh = Replace(Soobsh, "Ё", "E") : Soobsh = Replace(Soobsh, "Ж", "Zh") : Soobsh = Replace(Soobsh, "З", "Z")
        Soobsh = Replace(Soobsh, "И", "I") : Soobsh = Replace(Soobsh, "Й", "j") : Soobsh = Replace(Soobsh, "К", "K")
        Soobsh = Replace(Soobsh, "Л", "L") : Soobsh = Replace(Soobsh, "М", "M") : Soobsh = Replace(Soobsh, "Н", "N")
        Soobsh = Replace(Soobsh, "О", "O") : Soobsh = Replace(Soobsh, "П", "P") : Soobsh = Replace(Soobsh, "Р", "R")
        Soobsh = Replace(Soobsh, "С", "S") : Soobsh = Replace(Soobsh, "Т", "T") : Soobsh = Replace(Soobsh, "У", "Y")
        Soobsh = Replace(Soobsh, "Ф", "F") : Soobsh = Replace(Soobsh, "Х", "H") : Soobsh = Replace(Soobsh, "Ц", "Ts")
        Soobsh = Replace(Soobsh, "Ч", "Ch") : Soobsh = Replace(Soobsh, "Ш", "Sh") : Soobsh = Replace(Soobsh, "Щ", "Sh")
        Soobsh = Replace(Soobsh, "Ъ", "'") : Soobsh = Replace(Soobsh, "Ы", "I") : Soobsh = Replace(Soobsh, "Ь", "'")
        Soobsh = Replace(Soobsh, "Э", "E") : Soobsh = Replace(Soobsh, "Ю", "U") : Soobsh = Replace(Soobsh, "Я", "Ya")

        Soobsh = Replace(Soobsh, "а", "a") : Soobsh = Replace(Soobsh, "б", "b") : Soobsh = Replace(Soobsh, "в", "v")
        Soobsh = Replace(Soobsh, "г", "g") : Soobsh = Replace(Soobsh, "д", "d") : Soobsh = Replace(Soobsh, "е", "e")
        Soobsh = Replace(Soobsh, "ё", "e") : Soobsh = Replace(Soobsh, "ж", "zh") : Soobsh = Replace(Soobsh, "з", "z")
        Soobsh = Replace(Soobsh, "и", "i") : Soobsh = Replace(Soobsh, "й", "j") : Soobsh = Replace(Soobsh, "к", "k")
        Soobsh = Replace(Soobsh, "л", "l") : Soobsh = Replace(Soobsh, "м", "m") : Soobsh = Replace(Soobsh, "н", "n")
        Soobsh = Replace(Soobsh, "о", "o") : Soobsh = Replace(Soobsh, "п", "p") : Soobsh = Replace(Soobsh, "р", "r")
        Soobsh = Replace(Soobsh, "с", "s") : Soobsh = Replace(Soobsh, "т", "t") : Soobsh = Replace(Soobsh, "у", "y")
        Soobsh = Replace(Soobsh, "ф", "f") : Soobsh = Replace(Soobsh, "х", "h") : Soobsh = Replace(Soobsh, "ц", "ts")
        Soobsh = Replace(Soobsh, "ч", "ch") : Soobsh = Replace(Soobsh, "ш", "sh") : Soobsh = Replace(Soobsh, "щ", "sh")
        Soobsh = Replace(Soobsh, "ъ", "'") : Soobsh = Replace(Soobsh, "ы", "i") : Soobsh = Replace(Soobsh, "ь", "'")
        Soobsh = Replace(Soobsh, "э", "e") : Soobsh = Replace(Soobsh, "ю", "u") : Soobsh = Replace(Soobsh, "я", "ya")
        ' "•" becomes "-" so the text cannot add another "•" to report lines, where SendCMCmodem
        ' uses "•" as a separator.
        Soobsh = Replace(Soobsh, "•", "-")
        Return Soobsh
    End Function
    ''' <summary>
    ''' Focuss is a short name for moving focus to the SMS status label.
    ''' </summary>
    Private Sub Focuss()
        СМС_Focus_Out()
    End Sub

    Private Sub Fn_V_CheckedChanged(sender As Object, e As EventArgs) Handles Fn_V.CheckedChanged
        If Fn_V.Checked Then
            ' Sets the V_Fn cell of every row of СписокКаналов to the checkbox state. With no
            ' rows, the loop does nothing.
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_Fn", i).Value = True : Next
        Else
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_Fn", i).Value = False : Next
        End If
    End Sub

    Private Sub Карт_V_CheckedChanged(sender As Object, e As EventArgs) Handles Карт_V.CheckedChanged
        If Карт_V.Checked Then
            ' Same bulk toggle, on the V_Карт column.
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_Карт", i).Value = True : Next
        Else
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_Карт", i).Value = False : Next
        End If
    End Sub

    Private Sub LR_V_CheckedChanged(sender As Object, e As EventArgs) Handles LR_V.CheckedChanged
        If LR_V.Checked Then
            ' Same bulk toggle, on the V_LR column.
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_LR", i).Value = True : Next
        Else
            For i = 0 To СписокКаналов.Rows.Count - 1 : СписокКаналов.Item("V_LR", i).Value = False : Next
        End If
    End Sub

    Private Sub Опрогр_кн_клк(sender As Object, e As EventArgs) Handles Опрогр_кн.Click
        ' Shows the About form, then moves focus to the general status label.
        My.Forms.About.Show()
        Focus_Out()
    End Sub

    ''' <summary>
    ''' One handler serves three combo boxes and only moves focus away from them.
    ''' </summary>
    Private Sub С_Нисп_SelectedIndexChanged(sender As Object, e As EventArgs) Handles СМС_По_Нисп.SelectedIndexChanged, СМС_С_Нисп.SelectedIndexChanged, CMCot4et_CB.SelectedIndexChanged
        СМС_Focus_Out()
    End Sub

    ''' <summary>
    ''' Each of these four helpers focuses the status label of its own section: e-mail, SMS, HTTP
    ''' and general.
    ''' </summary>
    Private Sub EM_Focus_Out()
        Табло_Em.Focus()
    End Sub
    Private Sub СМС_Focus_Out()
        Табло_СМС_eeee.Focus()
    End Sub
    Private Sub HTTP_Focus_Out()
        Табло_СМС_http.Focus()
    End Sub
    Private Sub Focus_Out()
        Табло_Общ.Focus()
    End Sub

    Private Sub Tempo_CB_TextChanged(sender As Object, e As EventArgs) Handles Tempo_CB.TextChanged
    End Sub

    Private Sub Pitch_CB_TextChanged(sender As Object, e As EventArgs) Handles Pitch_CB.TextChanged
    End Sub

    Private Sub Громк_нсп_TextChanged(sender As Object, e As EventArgs) Handles Громк_нсп.TextChanged
        ' Box text that does not parse as a Short is skipped. The same value goes to all five
        ' players, whose volume runs from 0 to 100.
        Dim ГромкЗнач As Short
        ' Short.TryParse leaves ГромкЗнач at zero on failure, but the Exit Sub means that zero is
        ' never applied.
        If Not Short.TryParse(Громк_нсп.Text, ГромкЗнач) Then Exit Sub
        My.Forms.PLRs.WMP_1.settings.volume = ГромкЗнач
        My.Forms.PLRs.WMP_2.settings.volume = ГромкЗнач
        My.Forms.PLRs.WMP_3.settings.volume = ГромкЗнач
        My.Forms.PLRs.WMP_F.settings.volume = ГромкЗнач
        My.Forms.PLRs.WMP_CH.settings.volume = ГромкЗнач
    End Sub

    Private Sub MyEvents_MouseHover(sender As Object, e As EventArgs) Handles MyEvents.MouseHover
        ' Onn gets the hover text shown for the button that removes a stored port.
        Onn("Удалить этот порт из списка глючных портов." & vbCrLf &
            "Рекомендуется нажимать только после" & vbCrLf &
            "переконфигурации устройств компьютера, " & vbCrLf &
            "чтобы снова могли быть опрошены ВСЕ порты.")
    End Sub

    Private Sub RefreshPorts_bttn_MouseHover(sender As Object, e As EventArgs) Handles RefreshPorts_bttn.MouseHover
        ' Onn gets the hover text for refreshing the port list.
        Onn("Обновить список портов")
    End Sub

    Private Sub ClosePort_кн_MouseHover(sender As Object, e As EventArgs) Handles ClosePort_кн.MouseHover
        ' Onn gets the hover text for closing the port selected in Port_CB.
        Onn("Отключить COM-порт, " & " выбранный в поле.")
    End Sub

    Private Sub Connect_bttn_MouseHover(sender As Object, e As EventArgs) Handles Connect_bttn.MouseHover
        ' Onn gets the hover text for connecting the port selected in Port_CB.
        Onn("Подключить COM-порт, " & " выбранный в поле.")
    End Sub

End Class
