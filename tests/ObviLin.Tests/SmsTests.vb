Imports ObviLin.My.MyProject

''' <summary>The three SMS routes of the settings form: the service gateway, the modem, http.</summary>
<Collection("UI")>
Public Class SmsTests

    Private Shared ReadOnly Исходящие As String = Path.Combine(Ui.Папка, "MainSms.outbox.txt")

    ''' <summary>The service's account with the given balance and an empty outbox.</summary>
    Private Shared Sub Счёт(ByVal баланс As String)
        File.WriteAllLines(Path.Combine(Ui.Папка, "MainSms.account.ini"), {"project=demo", "key=demo-key", "balance=" & баланс})
        File.Delete(Исходящие)
    End Sub

    ''' <summary>Chooses a route, fills the phone table and the text, and sends as the button does.</summary>
    Private Shared Function Отправить(ByVal путь As RadioButton, ByVal текст As String, ParamArray ByVal строки()() As Object) As Снимок
        Dim н = Forms.Настр
        Dim с As New Снимок(н.Шлюз_тчк, н.http_Шлюз_тчк, н.Модем_тчк, н.ТекстСМС_ТБ, н.Проект_ТБ, н.КлючПроекта_ТБ, н.Tabl_СМС)
        путь.Checked = True
        н.Tabl_СМС.Rows.Clear()
        For Each с1 In строки
            н.Tabl_СМС.Rows.Add(с1)
        Next
        н.ТекстСМС_ТБ.Text = текст
        Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
        Return с
    End Function

    <Fact>
    Public Sub GatewaySendsTheTickedRowsChargesTheAccountAndShowsRefusals()
        Счёт("100")
        Dim с As Снимок = Nothing, было = ТекстОтчёта().Length
        Ui.Run(Sub()
                   Dim н = Forms.Настр
                   н.Проект_ТБ.Text = "demo" : н.КлючПроекта_ТБ.Text = "demo-key"
                   с = Отправить(н.Шлюз_тчк, "Канал 3 замёрз", {"+7 912 345-67-89", "Иванов", True}, {"8 912 000-00-00", "Петров", False}, {"8-912-1x", "Сидоров", True}, {"12", "Краткий", True}, {"123-45", "Кривой", True})
                   Assert.Equal(Color.Green, н.Tabl_СМС.Item("Nтелефона", 0).Style.BackColor)
                   ' A number the service does not take.
                   Assert.Equal(Color.OrangeRed, н.Tabl_СМС.Item("Nтелефона", 4).Style.BackColor)
                   Assert.Equal("98,5", н.Баланс_Л.Text)
                   н.КлючПроекта_ТБ.Text = "чужой"
                   Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
                   Assert.Equal("Неверный проект или ключ", н.Табло_СМС_eeee.Text)
                   н.ТекстСМС_ТБ.Text = ""
                   Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
                   Assert.Equal("Сообщение пустое", н.Табло_СМС_eeee.Text)
               End Sub)
        с.Вернуть()
        Assert.Equal({"79123456789" & vbTab & "Канал 3 замёрз"}, File.ReadAllLines(Исходящие).Select(Function(л) л.Substring(20)))
        Dim отчёт = ТекстОтчёта().Substring(было)
        Assert.Contains("Канал 3 замёрз•Иванов СМС отправлено вручную через СМС-шлюз", отчёт)
        Assert.Contains("Канал 3 замёрз•Сидоров СМС НЕ отправлено, т.к. номер телефона не является числом.", отчёт)
        Assert.Contains("Канал 3 замёрз•Краткий СМС НЕ отправлено, т.к. номер телефона лишком короткий.", отчёт)
        Assert.Contains("Канал 3 замёрз•Кривой СМС через СМС-шлюз отправить НЕ УДАЛОСЬ", отчёт)
    End Sub

    ''' <summary>One refresh at a balance between 16 and 20 sends one alert, with its own text, to
    ''' each ticked recipient; the balance stays orange.</summary>
    <Fact>
    Public Sub TableQueriesAndTheLowBalanceAlert()
        Счёт("19.9")
        Dim ини = Path.Combine(Ui.Папка, "Настройки", "НастрСМС.ini"), было = File.ReadAllBytes(ини), отчёт = ТекстОтчёта().Length
        File.WriteAllLines(ини, {"Проект=demo", "Ключ проекта=demo-key", "", "+7 912 345-67-89•Иванов•True", "12345•Короткий•True", "8 912 000-00-01•Петров•True"})
        Dim с As Снимок = Nothing
        Try
            Ui.Run(Sub()
                       Dim н = Forms.Настр
                       с = New Снимок(н.Шлюз_тчк, н.http_Шлюз_тчк, н.Модем_тчк, н.ТекстСМС_ТБ, н.Проект_ТБ, н.КлючПроекта_ТБ, н.СМСбаланс_V, н.Tabl_СМС)
                       н.Шлюз_тчк.Checked = True : н.СМСбаланс_V.Checked = True
                       н.ТекстСМС_ТБ.Text = "Пополните баланс"
                       ObviLin.ТС.ОбновитьСМС()
                       Assert.Equal(1.5, н.Tabl_СМС.Item("Стоимость", 0).Value)
                       Assert.Equal("Мобильный оператор 7912", н.Tabl_СМС.Item("ОператорСС", 0).Value)
                       Assert.Equal("??", н.Tabl_СМС.Item("Стоимость", 1).Value)
                       Assert.Equal("НЕ ОПРЕДЕЛЁН", н.Tabl_СМС.Item("Регион", 1).Value)
                       Assert.Equal("16,9", н.Баланс_Л.Text)
                       Assert.Equal(Color.Orange, н.Баланс_Л.ForeColor)
                   End Sub)
        Finally
            File.WriteAllBytes(ини, было)
            с?.Вернуть()
        End Try
        Assert.Equal({"79123456789" & vbTab & "Ваш баланс на СМС-сервисе 19,9 руб.", "79120000001" & vbTab & "Ваш баланс на СМС-сервисе 19,9 руб."},
                     File.ReadAllLines(Исходящие).Select(Function(л) л.Substring(20)))
        Assert.Contains("Ваш баланс на СМС-сервисе 19,9 руб.•Петров СМС отправлено через СМС-шлюз", ТекстОтчёта().Substring(отчёт))
    End Sub

    <Fact>
    Public Sub ModemSendsThroughTheStandInOnASerialPort()
        Dim порт = Path.Combine(Ui.Папка, "ttyUSB-test"), ящик = Path.Combine(Ui.Папка, "GsmModem.outbox.txt")
        Dim было = ТекстОтчёта().Length
        File.Delete(ящик)
        Dim с As Снимок = Nothing
        Using модем As New Программа(Path.Combine(ПапкаПрограммы, "gsmmodem"), порт & " " & ящик)
            For i = 1 To 100
                If модем.Вывод.Contains("GSM modem on") Then Exit For
                Threading.Thread.Sleep(50)
            Next
            Ui.Run(Sub()
                       Dim н = Forms.Настр
                       Dim с2 As New Снимок(н.Port_CB, н.Potok_CB, н.ПаузаМеждуСМС_нисп, н.Transliter_USB_V)
                       н.Port_CB.Text = порт : н.Potok_CB.Text = "9600" : н.ПаузаМеждуСМС_нисп.Text = "0.2" : н.Transliter_USB_V.Checked = True
                       с = Отправить(н.Модем_тчк, "Канал 3 замёрз", {"+7 912 345-67-89", "Иванов", True})
                       Assert.Equal(Color.Green, н.Tabl_СМС.Item("Nтелефона", 0).Style.BackColor)
                       Assert.EndsWith(vbTab & "89123456789" & vbTab & "Kanal 3 zamerz", File.ReadAllText(ящик).TrimEnd())
                       ' The modem answers a send a second late: a message it cannot send, with
                       ' no outbox, comes out red, whatever the last send left.
                       File.Delete(ящик) : Directory.CreateDirectory(ящик)
                       Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
                       Directory.Delete(ящик)
                       Assert.Equal(Color.OrangeRed, н.Tabl_СМС.Item("Nтелефона", 0).Style.BackColor)
                       Выз(н.ClosePort_кн, "OnClick", EventArgs.Empty)
                       с2.Вернуть()
                   End Sub)
        End Using
        Assert.Contains("Kanal 3 zamerz•Иванов СМС отправлено вручную через модем", ТекстОтчёта().Substring(было))
        ' With the modem gone the port cannot be opened.
        Ui.Run(Sub()
                   Dim н = Forms.Настр
                   н.Port_CB.Text = порт
                   Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
                   Assert.StartsWith("Порт  " & порт & "  НЕ подключен!", н.Табло_СМС_eeee.Text)
               End Sub)
        с.Вернуть()
    End Sub

    ''' <summary>
    ''' The port list names the modem with its model and a port that answers nothing by its name
    ''' alone; the machine's own ports are marked not to be polled. The refresh runs without
    ''' waiting for it: were it to hang on the silent port, closing that port frees it.
    ''' </summary>
    <Fact>
    Public Sub PortRefreshListsTheModemAndASilentPort()
        Dim модемный = "/dev/ttyUSB7", тихий = "/dev/ttyUSB8", вовремя = False
        Dim список As String() = Nothing
        Dim метки = IO.Ports.SerialPort.GetPortNames().Where(Function(п) п <> модемный And п <> тихий).Select(Function(п) Path.Combine(Ui.Папка, "НеопрашиваемыеПорты", Path.GetFileName(п))).ToList()
        Directory.CreateDirectory(Path.Combine(Ui.Папка, "НеопрашиваемыеПорты"))
        метки.ForEach(Sub(м) File.WriteAllText(м, ""))
        ' A marker left by an earlier hang on the test's own ports would leave them out.
        File.Delete(Path.Combine(Ui.Папка, "НеопрашиваемыеПорты", "ttyUSB7")) : File.Delete(Path.Combine(Ui.Папка, "НеопрашиваемыеПорты", "ttyUSB8"))
        Try
            Using модем As New Программа(Path.Combine(ПапкаПрограммы, "gsmmodem"), модемный & " " & Path.Combine(Ui.Папка, "GsmModem.outbox.txt")),
                  молчун As New Программа("/usr/bin/python3", "-c ""import os,pty,sys,time; m,s=pty.openpty(); os.symlink(os.ttyname(s),sys.argv[1]); print('on',flush=True); time.sleep(120)"" " & тихий)
                For i = 1 To 100
                    If модем.Вывод.Contains("GSM modem on") AndAlso молчун.Вывод.Contains("on") Then Exit For
                    Threading.Thread.Sleep(50)
                Next
                Dim с As Снимок = Nothing
                Dim обновление = Task.Run(Sub() Ui.Run(Sub()
                                                           Dim н = Forms.Настр
                                                           с = New Снимок(н.Potok_CB, н.Port_CB)
                                                           н.Potok_CB.Text = "9600"
                                                           Выз(н.RefreshPorts_bttn, "OnClick", EventArgs.Empty)
                                                           список = н.Port_CB.Items.Cast(Of String)().ToArray()
                                                       End Sub))
                вовремя = обновление.Wait(30000)
                If Not вовремя Then молчун.Dispose() : обновление.Wait()
                с.Вернуть()
            End Using
        Finally
            File.Delete(модемный) : File.Delete(тихий)
            метки.ForEach(Sub(м) File.Delete(м))
        End Try
        Assert.True(вовремя)
        Assert.Contains(модемный & " • GSM-MODEM-STANDIN", список)
        Assert.Contains(тихий, список)
    End Sub

    <Fact>
    Public Sub HttpGatewayGetsTheUrlThroughTheBuiltInBrowser()
        Dim порт = СвободныйПорт(), было = ТекстОтчёта().Length
        Dim с As Снимок = Nothing
        Using сервер As New ВебСервер(порт) With {.Ответ = Function(з) If(з.RawUrl.EndsWith("key=k123"), "Сообщение принято", "error: неверный ключ")}
            Ui.Run(Sub()
                       Dim н = Forms.Настр
                       Dim с2 As New Снимок(н.http_сервер_ТБ, н.ПВ_ТБ, н.ВстроенныйБраузер_V, н.ВнешнийБраузер_V, н.Transliter_HTTP_V)
                       н.http_сервер_ТБ.Text = "http://127.0.0.1:" & порт & "/send/mts.php" : н.ПВ_ТБ.Text = "k123"
                       н.ВстроенныйБраузер_V.Checked = True : н.Transliter_HTTP_V.Checked = False
                       с = Отправить(н.http_Шлюз_тчк, "Канал 3 замёрз", {"+7 912 345-67-89", "Иванов", True})
                       Assert.Equal("СМС  Иванов  отправлено УСПЕШНО", н.Табло_СМС_http.Text)
                       н.ПВ_ТБ.Text = "чужой"
                       Выз(н.ОтправитьСМС_Кн, "OnClick", EventArgs.Empty)
                       Assert.StartsWith("СМС  Иванов  НЕ отправлено", н.Табло_СМС_http.Text)
                       с2.Вернуть()
                   End Sub)
            Assert.Equal("/send/mts.php?text=Канал_3_замёрз&phone=89123456789&key=k123", сервер.Запросы(0))
        End Using
        Assert.Contains("Канал 3 замёрз•Иванов СМС отправлено вручную через http-шлюз", ТекстОтчёта().Substring(было))
        Assert.Contains("Канал 3 замёрз•Иванов СМС вручную через http-шлюз отправить НЕ УДАЛОСЬ", ТекстОтчёта().Substring(было))
        с.Вернуть()
    End Sub

    <Fact>
    Public Sub HttpGatewayRunsTheExternalBrowserAndEndsIt()
        Dim порт = СвободныйПорт(), дом = Environment.GetEnvironmentVariable("HOME")
        Dim с As Снимок = Nothing
        Environment.SetEnvironmentVariable("HOME", Ui.Папка)
        Using сервер As New ВебСервер(порт) With {.Ответ = Function(з) "OK"}
            Ui.Run(Sub()
                       Dim н = Forms.Настр
                       Dim с2 As New Снимок(н.http_сервер_ТБ, н.ПВ_ТБ, н.ВстроенныйБраузер_V, н.ВнешнийБраузер_V, н.Transliter_HTTP_V, н.Браузер_ТБ, н.CMCpause_CB)
                       н.http_сервер_ТБ.Text = "http://127.0.0.1:" & порт & "/send/mts.php" : н.ПВ_ТБ.Text = "k123"
                       н.ВнешнийБраузер_V.Checked = True : н.Transliter_HTTP_V.Checked = True
                       н.Браузер_ТБ.Text = "dillo" : н.CMCpause_CB.Text = "3"
                       с = Отправить(н.http_Шлюз_тчк, "Канал 3 замёрз", {"+7 912 345-67-89", "Иванов", True})
                       с2.Вернуть()
                   End Sub)
            Environment.SetEnvironmentVariable("HOME", дом)
            Assert.Equal("/send/mts.php?text=Kanal_3_zamerz&phone=89123456789&key=k123", сервер.Запросы(0))
        End Using
        Assert.Empty(Process.GetProcessesByName("dillo"))
        с.Вернуть()
    End Sub
End Class
