''' <summary>Each tab's Save writes its ini; Reload or the next start reads the same values back.</summary>
<Collection("UI")>
Public Class SettingsTests
    Private Shared Function Ини(ByVal имя As String) As String
        Return Path.Combine(Ui.Папка, "Настройки", имя)
    End Function

    ''' <summary>Runs the check and puts the ini files back as they were, for the other tests.</summary>
    Private Shared Sub СВозвратом(ByVal файлы As String(), ByVal проверка As Action)
        Dim было = файлы.Select(Function(ф) If(File.Exists(Ини(ф)), File.ReadAllBytes(Ини(ф)), Nothing)).ToArray()
        Try
            Ui.Run(проверка)
        Finally
            For i = 0 To файлы.Length - 1
                If было(i) Is Nothing Then File.Delete(Ини(файлы(i))) Else File.WriteAllBytes(Ини(файлы(i)), было(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub GeneralAndScreensTabsComeBackFromTheirIni()
        СВозвратом({"ОбщНастройки.ini"},
                   Sub()
                       Dim н = ObviLin.My.MyProject.Forms.Настр
                       Dim профиль = н.Behold_Aini_TB.Text
                       н.HranitOt4eti_CB.Text = "30" : н.Horiz_CB.Text = "4" : н.Vert_CB.Text = "2"
                       н.TBscreen_W_TB.Text = "210" : н.TBscreen_H_TB.Text = "150"
                       н.ПоказыватьРамкуSCREENs_V.Checked = True : н.РазПоЗвукуНОЧЬЮ_нисп.Text = "7"
                       Dim сервер = н.http_сервер_ТБ.Text
                       н.http_сервер_ТБ.Text = "http://127.0.0.1/send.php?op=sms"
                       н.СохранитьНастрОбщ_кн_клк(Nothing, EventArgs.Empty)
                       Assert.Contains("Экранов по горизонтали=4", File.ReadAllText(Ини("ОбщНастройки.ini")))
                       н.HranitOt4eti_CB.Text = "2" : н.Horiz_CB.Text = "1" : н.Vert_CB.Text = "1"
                       н.TBscreen_W_TB.Text = "1" : н.TBscreen_H_TB.Text = "1"
                       н.ПоказыватьРамкуSCREENs_V.Checked = False : н.РазПоЗвукуНОЧЬЮ_нисп.Text = "1"
                       н.http_сервер_ТБ.Text = ""
                       н.NastrFromINI()
                       Assert.Equal({"30", "4", "2", "210", "150", "7", профиль, "http://127.0.0.1/send.php?op=sms"},
                                    {н.HranitOt4eti_CB.Text, н.Horiz_CB.Text, н.Vert_CB.Text, н.TBscreen_W_TB.Text, н.TBscreen_H_TB.Text, н.РазПоЗвукуНОЧЬЮ_нисп.Text, н.Behold_Aini_TB.Text, н.http_сервер_ТБ.Text})
                       н.http_сервер_ТБ.Text = сервер
                       Assert.True(н.ПоказыватьРамкуSCREENs_V.Checked)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ChannelListFromTheProfileKeepsItsTicksAndSound()
        СВозвратом({"СписокКаналов.ini"},
                   Sub()
                       Dim н = ObviLin.My.MyProject.Forms.Настр
                       Dim список = н.СписокКаналов
                       н.NastrFromINI()
                       Выз(н, "RefreshChnlsFromBehold_INI_кн_клк", н, EventArgs.Empty)
                       Assert.Equal({"Первый", "Второй", "Третий"}, список.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Канал").Value)).ToArray())
                       список("V_Карт", 1).Value = True : список("V_Fn", 1).Value = False : список("V_LR", 1).Value = True : список("СработокДоАварии", 1).Value = "3"
                       список("Откл", 1).Value = "01:00" : список("Вкл", 1).Value = "02:00"
                       список.CurrentCell = список("Звук", 1)
                       For раз = 1 To 2
                           Выз(н, "СписокКаналов_CellClick", список, New DataGridViewCellEventArgs(список.Columns("Звук").Index, 1))
                       Next
                       Assert.Equal(Color.LimeGreen, список("Звук", 1).Style.BackColor)
                       ObviLin.ТС.СохрСписокКаналов()
                       Dim записано = File.ReadAllText(Ини("СписокКаналов.ini"))
                       Assert.Contains("Второй•3•True•False•True•True•01:00•02:00", записано)
                       Выз(н, "RefreshChnlsFromBehold_INI_кн_клк", н, EventArgs.Empty)
                       ObviLin.ТС.ОбновитьСписокКаналов()
                       ' The check box cells hold Booleans, the only values Mono draws as ticked.
                       Assert.Equal(New Object() {True, False, True}, {список("V_Карт", 1).Value, список("V_Fn", 1).Value, список("V_LR", 1).Value})
                       Assert.Equal("3", список("СработокДоАварии", 1).Value)
                       Assert.Equal("02:00", список("Вкл", 1).Value)
                       Assert.Equal(Color.LimeGreen, список("Звук", 1).Style.BackColor)
                       ObviLin.ТС.СохрСписокКаналов()
                       Assert.Equal(записано, File.ReadAllText(Ини("СписокКаналов.ini")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SmsAndEmailTabsComeBackFromTheirIni()
        СВозвратом({"НастрСМС.ini", "НастрEmail.ini"},
                   Sub()
                       Dim н = ObviLin.My.MyProject.Forms.Настр
                       н.Проект_ТБ.Text = "проект1" : н.КлючПроекта_ТБ.Text = "ключ123"
                       н.Tabl_СМС.Rows.Clear() : н.Tabl_СМС.Rows.Add()
                       н.Tabl_СМС("Nтелефона", 0).Value = "79000000001" : н.Tabl_СМС("Получатель", 0).Value = "Дежурный" : н.Tabl_СМС("V", 0).Value = True
                       ObviLin.ТС.СохрНастрСМС()
                       н.Порт.Text = "2525" : н.ИмяСервера.Text = "127.0.0.1" : н.ИмяУчЗаписи.Text = "user" : н.ОтКого.Text = "a@b.example" : н.Пароль.Text = "pw"
                       н.Tabl_EM.Rows.Clear() : н.Tabl_EM.Rows.Add()
                       н.Tabl_EM("ИмяПолучателя", 0).Value = "Инженер" : н.Tabl_EM("ЭлПочта", 0).Value = "eng@b.example" : н.Tabl_EM("V_EM", 0).Value = True
                       ObviLin.ТС.СохрНастрEM()
                       н.Проект_ТБ.Text = "" : н.КлючПроекта_ТБ.Text = "" : н.ИмяСервера.Text = "" : н.Порт.Text = ""
                       ObviLin.ТС.ФромИНИ_СМС() : ObviLin.ТС.ОбновитьТаблицуСМС()
                       ObviLin.ТС.ФромИНИ_EM() : ObviLin.ТС.ОбновитьТаблицуEM()
                       Assert.Equal({"проект1", "ключ123", "2525", "127.0.0.1"}, {н.Проект_ТБ.Text, н.КлючПроекта_ТБ.Text, н.Порт.Text, н.ИмяСервера.Text})
                       Assert.Equal("Дежурный", н.Tabl_СМС("Получатель", 0).Value)
                       Assert.True(CBool(н.Tabl_СМС("V", 0).Value))
                       Assert.Equal("eng@b.example", н.Tabl_EM("ЭлПочта", 0).Value)
                       Assert.True(CBool(н.Tabl_EM("V_EM", 0).Value))
                   End Sub)
    End Sub

    <Fact>
    Public Sub MainWindowAndFrameComeBackFromTheirIniAndDrag()
        СВозвратом({"ObviLin.ini", "ФЗД.ini", "ОбщНастройки.ini"},
                   Sub()
                       Dim ф = ObviLin.My.MyProject.Forms.Фест
                       Dim фзд = ObviLin.My.MyProject.Forms.ФЗД
                       ф.Location = New Point(300, 150) : фзд.Top = 333 : фзд.Height = 111
                       Выз(ф, "СохранитьНастр_кн_клк", ф, EventArgs.Empty)
                       ф.Location = New Point(10, 10) : фзд.Top = 1 : фзд.Height = 50
                       Выз(ф, "NastrFromINI")
                       фзд.NastrFromINI()
                       Assert.Equal(New Point(300, 150), ф.Location)
                       Assert.Equal({333, 111}, {фзд.Top, фзд.Height})

                       Dim л = ObviLin.My.MyProject.Forms.Настр.ЗащитаОтВыходаЗаЭкран_V
                       л.Checked = True
                       Выз(ф, "lbl_MouseDown", ф.ЭлКлк_Л, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                       Выз(ф, "lbl_MouseMove", ф.ЭлКлк_Л, New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
                       Assert.Equal(New Point(330, 170), ф.Location)
                       Выз(ф, "lbl_MouseMove", ф.ЭлКлк_Л, New MouseEventArgs(MouseButtons.Left, 1, -500, 10, 0))
                       Выз(ф, "lbl_MouseUp", ф.ЭлКлк_Л, New MouseEventArgs(MouseButtons.Left, 1, -500, 10, 0))
                       Assert.Equal(0, ф.Left)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DayNightSwitchWritesTheModeToTheReport()
        Ui.Run(Sub()
                   Dim кн = ObviLin.My.MyProject.Forms.Фест.ДеньНочь_кн
                   Dim было = кн.ForeColor
                   кн.ForeColor = Color.WhiteSmoke
                   Выз(ObviLin.My.MyProject.Forms.Фест, "NightMode_кн_клк", кн, EventArgs.Empty)
                   Assert.Equal(Color.DodgerBlue, кн.ForeColor)
                   Assert.EndsWith("Режим НОЧЬ", ТекстОтчёта().TrimEnd())
                   Выз(ObviLin.My.MyProject.Forms.Фест, "NightMode_кн_клк", кн, EventArgs.Empty)
                   Assert.Equal(Color.WhiteSmoke, кн.ForeColor)
                   Assert.EndsWith("Режим ДЕНЬ", ТекстОтчёта().TrimEnd())
                   кн.ForeColor = было
               End Sub)
    End Sub
End Class
