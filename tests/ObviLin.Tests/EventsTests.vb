Imports System.Reflection
Imports ObviLin.My.MyProject

''' <summary>Reads the program's private fields and checks snapshots.</summary>
Friend Module Событие
    Friend Function Поле(ByVal к As Object, ByVal имя As String) As Object
        Return к.GetType().GetField(имя, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(к)
    End Function

    ''' <summary>The snapshot's report line, checked together with the picture it names.</summary>
    Friend Sub ЕстьСнимок(ByVal строка As String)
        Assert.Contains(строка, ТекстОтчёта())
        Assert.True(File.Exists(Path.Combine(Ui.Папка, "Отчёты", DateTime.Today.ToString("dd.MM.yyyy"), строка.Replace(":", "-") & ".png")))
    End Sub
End Module

<Collection("UI")>
Public Class PhotoEventsTests

    <Fact>
    Public Sub ManualSnapshotIsSavedUnderItsReportLine()
        Dim строка = ""
        Ui.Run(Sub()
                   Dim н = Forms.Настр
                   Выз(н.ScreenShot_кн, "OnClick", EventArgs.Empty)
                   Assert.True(н.FotoOt4et_Tmr.Enabled)
                   Выз(н.FotoOt4et_Tmr, "OnTick", EventArgs.Empty)
                   Assert.False(н.FotoOt4et_Tmr.Enabled)
                   Assert.Equal(CStr(н.NumberPP - 10), н.KolvoSnyatuh_Lbl.Text)
                   строка = Forms.Фест.ВремяОтчёта & "            Снимок вручную кнопкой"
               End Sub)
        ЕстьСнимок(строка)
    End Sub

    <Fact>
    Public Sub DutySnapshotsRunWhileTheirBoxIsTicked()
        Dim строка = ""
        Ui.Run(Sub()
                   Dim н = Forms.Настр, ф = Forms.Фест
                   н.ДежСнимки_2мин_тчк.Checked = True
                   н.ДелатьДежСнимки_V.Checked = True
                   Assert.True(ф.минта.Enabled)
                   For i = 1 To 60
                       If н.FotoOt4et_Tmr.Enabled Then Exit For
                       Выз(ф.минта, "OnTick", EventArgs.Empty)
                   Next
                   Assert.Equal("Периодич.фотоотчёт каждые 2 минуты", ф.ТемаОтчёта)
                   Выз(н.FotoOt4et_Tmr, "OnTick", EventArgs.Empty)
                   строка = ф.ВремяОтчёта & "            " & ф.ТемаОтчёта
                   н.ДелатьДежСнимки_V.Checked = False
                   н.ДежСнимки_5мин_тчк.Checked = True
                   Assert.False(ф.минта.Enabled)
               End Sub)
        ЕстьСнимок(строка)
    End Sub
End Class

<Collection("UI")>
Public Class SettingsEventsTests

    <Fact>
    Public Sub SettingsTakeEffectWhenChanged()
        Ui.Run(Sub()
                   Dim ф = Forms.Фест, н = Forms.Настр
                   ф.Show()
                   н.FnТмрИнтервал_нсп.Text = "2"
                   н.FnТмрИнтервал_нсп.Text = ""
                   Assert.Equal(2000, ф.Fn_тмр.Interval)
                   н.FnТмрИнтервал_нсп.Text = "0.2"
                   н.YrovenNetZvyka_CB.SelectedItem = "40"
                   Assert.Equal(60, ф.ZakrYrovnaNetZvyka_PB.Height)
                   н.YrovenNetZvyka_CB.SelectedItem = "16"
                   ф.ДеньНочь_кн.ForeColor = Color.WhiteSmoke
                   н.РазДоСработкиДНЁМ_нисп.SelectedItem = "6"
                   Assert.Equal(CByte(6), Поле(Forms.ФЗД, "RazDoSrabotki"))
                   н.РазДоСработкиДНЁМ_нисп.SelectedItem = "2"
                   Выз(н.OpenNastrKanalov_кн, "OnClick", EventArgs.Empty)
                   Assert.Same(н.Каналы, н.Tabb.SelectedTab)
               End Sub)
    End Sub

    <Fact>
    Public Sub KeysAreReadUnderTheNameTheyAreSavedUnder()
        Ui.Run(Sub()
                   Dim ф = Forms.Фест, н = Forms.Настр
                   For Each вкл In {True, False}
                       н.Transliter_USB_V.Checked = вкл
                       ф.SoundMuteBehold = вкл
                       Выз(ф.СохранитьНастр_кн, "OnClick", EventArgs.Empty)
                       н.Transliter_USB_V.Checked = Not вкл
                       ф.SoundMuteBehold = Not вкл
                       Выз(ф.ObnovitNastr_кн, "OnClick", EventArgs.Empty)
                       н.NastrFromINI()
                       Assert.Equal(вкл, н.Transliter_USB_V.Checked)
                       Assert.Equal(вкл, ф.SoundMuteBehold)
                   Next
               End Sub)
    End Sub
End Class

<Collection("UI")>
Public Class PanelEventsTests

    <Fact>
    Public Sub PanelPartsFollowTheirEvents()
        Ui.Run(Sub()
                   Dim ф = Forms.Фест
                   ф.КонтрольКартВедётся = True
                   ф.ИндТаймера_PB.Width = 0
                   Выз(ф.TimerInd, "OnTick", EventArgs.Empty)
                   Assert.Equal(2, ф.ИндТаймера_PB.Width)
                   ф.КонтрольКартВедётся = False
                   ф.TimerInd.Start()
                   Выз(ф.TimerInd, "OnTick", EventArgs.Empty)
                   Assert.Equal(0, ф.ИндТаймера_PB.Width)
                   Assert.False(ф.TimerInd.Enabled)
                   ф.Tablo1.Text = "Ошибка" : ф.Tablo1.Visible = True
                   Выз(ф.Tablo1, "OnClick", EventArgs.Empty)
                   Assert.False(ф.Tablo1.Visible)
                   ф.Width += 10
                   Assert.Equal(ф.Width - 1, ф.age_RR.Left)
                   Assert.Equal(ф.Width, ф.age_BB.Width)
                   ф.Width -= 10
               End Sub)
    End Sub

    ''' <summary>
    ''' What is heard, written by the sound output to a file: with listening switched off the
    ''' input is not heard; switched on, the rest of what is playing is.
    ''' </summary>
    <Fact>
    Public Sub ListeningThroughTheSpeakersFollowsItsButton()
        Dim конф = Path.Combine(Ui.Папка, "alsa-file.conf"), слышно = Path.Combine(Ui.Папка, "heard.raw")
        File.WriteAllText(конф, "pcm.!default { type file; slave.pcm { type null }; file ""|cat >> '" & слышно & "'""; format ""raw"" }" & vbLf)
        File.Delete(слышно)
        Dim прежний = Environment.GetEnvironmentVariable("ALSA_CONFIG_PATH")
        Dim Звук = Function() File.Exists(слышно) AndAlso File.ReadAllBytes(слышно).Any(Function(б) б <> 0)
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", конф)
        Try
            Ui.Run(Sub()
                       Dim ф = Forms.Фест
                       ' Switched off by the button, from whichever state it is in.
                       If Not ф.SoundOnOff_V.Checked Then Выз(ф.GromkProsl_Bttn, "OnClick", EventArgs.Empty)
                       Выз(ф.GromkProsl_Bttn, "OnClick", EventArgs.Empty)
                   End Sub)
            SoundTests.Слушать(SoundTests.Wav({1, 1, 3}))
            Ui.Pump(600)
            Assert.False(Звук())
            Ui.Run(Sub() Выз(Forms.Фест.GromkProsl_Bttn, "OnClick", EventArgs.Empty))
            For i = 1 To 30
                If Звук() Then Exit For
                Ui.Pump(100)
            Next
            Assert.True(Звук())
        Finally
            Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", прежний)
            Ui.Run(Sub() If Not Forms.Фест.SoundOnOff_V.Checked Then Выз(Forms.Фест.GromkProsl_Bttn, "OnClick", EventArgs.Empty))
            Environment.SetEnvironmentVariable("OBVILIN_WAVEIN", Nothing)
        End Try
    End Sub
End Class
