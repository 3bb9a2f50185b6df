Imports ObviLin.My.MyProject

''' <summary>E-mail from the settings form and the alarm batch, and the registration request.</summary>
<Collection("UI")>
Public Class MailTests

    ''' <summary>The e-mail tab pointed at a local server; the returned snapshot puts it back.</summary>
    Private Shared Function Почта(ByVal порт As Integer, ParamArray ByVal строки()() As Object) As Снимок
        Dim н = Forms.Настр
        Dim с As New Снимок(н.ИмяСервера, н.Порт, н.ИмяУчЗаписи, н.ОтКого, н.Пароль, н.SSL_V, н.Об_email_в_отчёт_V, н.ТемаEM_ТБ, н.ТекстEM_ТБ, н.Tabl_EM)
        н.ИмяСервера.Text = "127.0.0.1" : н.Порт.Text = порт.ToString : н.ИмяУчЗаписи.Text = "dezhurny"
        н.ОтКого.Text = "obvilin@example.ru" : н.Пароль.Text = "p" : н.SSL_V.Checked = False : н.Об_email_в_отчёт_V.Checked = True
        н.Tabl_EM.Rows.Clear()
        For Each с1 In строки
            н.Tabl_EM.Rows.Add(с1)
        Next
        Return с
    End Function

    <Fact>
    Public Sub OneLetterPerTickedRowWithTheScreenshots()
        Dim порт = СвободныйПорт(), снимок = Path.Combine(Ui.Папка, "shot.png"), было = ТекстОтчёта().Length
        Using б As New Bitmap(4, 4)
            б.Save(снимок)
        End Using
        Dim с As Снимок = Nothing
        Using сервер = ПочтовыйСервер(порт)
            Ui.Run(Sub()
                       Dim н = Forms.Настр
                       с = Почта(порт, {"Иванов", "ivanov@example.ru", True}, {"Петров", "petrov@example.ru", False}, {"Сидоров", "sidorov@example.ru", True}, {"Без собаки", "nobody.example.ru", True})
                       Forms.Фест.СкриныДляEmail.Add(снимок)
                       н.ТемаEM_ТБ.Text = "Авария" & vbCrLf & "сети" : н.ТекстEM_ТБ.Text = "Канал 3 замёрз"
                       Выз(н.ОтправитьEm_Кн, "OnClick", EventArgs.Empty)
                       Assert.Equal(Color.Green, н.Tabl_EM.Item("ЭлПочта", 2).Style.BackColor)
                       Assert.Equal("nobody.example.ru  не является адресом эл.почты.", н.Табло_Em.Text)
                   End Sub)
            Dim п = Письма(сервер, 2)
            Assert.Equal(2, п.Length)
            Assert.Contains("To: ivanov@example.ru", п(0))
            Assert.Contains("filename=shot.png", п(0))
            Assert.Contains("To: sidorov@example.ru", п(1))
            Assert.Contains("filename=shot.png", п(1))
            Assert.Contains("Канал 3 замёрз", Раскодировать(п(1)))
        End Using
        с.Вернуть()
        Ui.Run(Sub() Assert.Equal(0, Forms.Фест.СкриныДляEmail.Count))
        ' A two-line subject goes out, and into the report, on one line.
        Assert.Contains("Авария•сети•E-mail отправлено вручную Сидоров", ТекстОтчёта().Substring(было))
        Assert.Contains("Авария•сети•Без собаки E-mail НЕ отправлено, т.к. nobody.example.ru не является адресом эл.почты.", ТекстОтчёта().Substring(было))
    End Sub

    <Fact>
    Public Sub MissingSettingsAndAnUnreachableServerShowTheirMessages()
        Dim с As Снимок = Nothing, длина = ТекстОтчёта().Length
        Ui.Run(Sub()
                   Dim н = Forms.Настр
                   с = Почта(СвободныйПорт(), {"Иванов", "ivanov@example.ru", True})
                   н.ТемаEM_ТБ.Text = "Авария" : н.ТекстEM_ТБ.Text = "Текст"
                   For Each случай In {(н.ИмяСервера, "Не указано  Имя сервера."), (н.ИмяУчЗаписи, "Не указано  Имя учётной записи."), (н.ОтКого, "Не указан  адрес эл.почты отправителя.")}
                       Dim было = случай.Item1.Text
                       случай.Item1.Text = ""
                       Выз(н.ОтправитьEm_Кн, "OnClick", EventArgs.Empty)
                       Assert.Equal(случай.Item2, н.Табло_Em.Text)
                       случай.Item1.Text = было
                   Next
                   Выз(н.ОтправитьEm_Кн, "OnClick", EventArgs.Empty)
                   Assert.StartsWith("Уведомление не отправлено.", н.Табло_Em.Text)
                   Assert.Equal(Color.OrangeRed, н.Tabl_EM.Item("ЭлПочта", 0).Style.BackColor)
               End Sub)
        с.Вернуть()
        Assert.Contains("Авария•E-mail отправить НЕ УДАЛОСЬ Иванов", ТекстОтчёта().Substring(длина))
    End Sub

    <Fact>
    Public Sub AlarmBatchGoesOutBySmsAndEmailWithinTheHours()
        Dim порт = СвободныйПорт(), ящик = Path.Combine(Ui.Папка, "MainSms.outbox.txt"), было = ТекстОтчёта().Length
        File.WriteAllLines(Path.Combine(Ui.Папка, "MainSms.account.ini"), {"project=demo", "key=demo-key", "balance=100"})
        File.Delete(ящик)
        Dim с As Снимок = Nothing, с2 As Снимок = Nothing
        Using сервер = ПочтовыйСервер(порт)
            Ui.Run(Sub()
                       Dim н = Forms.Настр, ф = Forms.Фест
                       с = Почта(порт, {"Иванов", "ivanov@example.ru", True})
                       с2 = New Снимок(н.Шлюз_тчк, н.http_Шлюз_тчк, н.Модем_тчк, н.Проект_ТБ, н.КлючПроекта_ТБ, н.СМС_С_Нисп, н.СМС_По_Нисп, н.EM_С_Нисп, н.EM_По_Нисп, н.Tabl_СМС, н.СМСконкретно_V)
                       н.Шлюз_тчк.Checked = True : н.Проект_ТБ.Text = "demo" : н.КлючПроекта_ТБ.Text = "demo-key"
                       н.Tabl_СМС.Rows.Clear()
                       н.Tabl_СМС.Rows.Add("+7 912 345-67-89", "Иванов", True)
                       н.СМС_С_Нисп.Text = "0" : н.СМС_По_Нисп.Text = "24" : н.EM_С_Нисп.Text = "0" : н.EM_По_Нисп.Text = "24"
                       Dim СМСув = GetType(ObviLin.Фест).GetMethod("СМСув", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       н.СМСконкретно_V.Checked = True
                       ф.СМСзам = "Первый/" : ф.СМСзамN = 1
                       СМСув.Invoke(ф, Nothing)
                       ' With the category's SMS option off only the e-mail goes out.
                       н.СМСконкретно_V.Checked = False
                       ф.СМСзам = "Второй/" : ф.СМСзамN = 1
                       СМСув.Invoke(ф, Nothing)
                   End Sub)
            Dim п = Письма(сервер, 2)
            Assert.Contains("To: ivanov@example.ru", п(0))
            Assert.Contains("Замёрзли 1: Первый/", Раскодировать(п(0)))
            Assert.Contains("Замёрзли 1: Второй/", Раскодировать(п(1)))
        End Using
        с.Вернуть() : с2.Вернуть()
        Assert.Contains("Замёрзли 1: Первый/", File.ReadAllText(ящик))
        Assert.DoesNotContain("Второй", File.ReadAllText(ящик))
        Assert.Contains("Замёрзли 1: Первый/•Иванов СМС отправлено через СМС-шлюз", ТекстОтчёта().Substring(было))
    End Sub

    <Fact>
    Public Sub RegistrationRequestListsThisMachineAndGoesBySmtp()
        Dim порт = СвободныйПорт()
        Dim с As Снимок = Nothing, устройства As String() = Nothing
        Using сервер = ПочтовыйСервер(порт)
            Ui.Run(Sub()
                       с = Почта(порт)
                       Dim р = Forms.Registr_Frm
                       р.Show()
                       Dim кнопка = Элемент(Of Button)(р, "ОтправитьЗапрос_Кн")
                       устройства = р.СписокДисков_ЛБ.Items.Cast(Of String).Where(Function(x) x.Contains(vbTab)).ToArray()
                       Assert.Contains("Процессор", р.СписокДисков_ЛБ.Items.Cast(Of String))
                       Assert.False(кнопка.Enabled)
                       р.СписокДисков_ЛБ.SelectedIndex = 0
                       Элемент(Of TextBox)(р, "ИмяПольз_ТБ").Text = "Иван Петров"
                       Элемент(Of TextBox)(р, "ЭлПочта_ТБ").Text = "ivan@example.ru"
                       Assert.True(кнопка.Enabled)
                       Выз(кнопка, "OnClick", EventArgs.Empty)
                       Assert.Equal(Color.Green, Элемент(Of Label)(р, "Табло").ForeColor)
                       р.Close()
                   End Sub)
            Dim п = Письма(сервер, 1)
            Assert.Contains("To: registration@vendor.example", п(0))
            Dim текст = Раскодировать(п(0))
            Assert.Contains("Процессор" & vbTab, текст)
            Assert.NotEmpty(устройства)
            For Each у In устройства
                Assert.Contains(у, текст)
            Next
            Assert.Contains("ФИО пользователя:" & vbTab & vbTab & "Иван Петров", текст)
            Assert.Contains("ivan@example.ru", текст)
        End Using
        с.Вернуть()
        Ui.Run(Sub() Assert.False(Forms.About.Рли_Л.Text.StartsWith("Программа зарегистрирована")))
    End Sub
End Class
