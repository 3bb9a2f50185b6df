Imports System.Reflection
Imports ObviLin.My.MyProject

''' <summary>
''' The sound input is the WAV file that OBVILIN_WAVEIN names, heard from the moment the player
''' is (re)started by selecting the output device in the settings.
''' </summary>
<Collection("UI")>
Public Class SoundTests
    Private Const Все As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>Stereo 16-bit WAV: per part the left and right amplitude (0..1) and its seconds.</summary>
    Friend Shared Function Wav(ParamArray части As Double()()) As String
        Dim путь = Path.Combine(Path.GetTempPath(), "obvilin-" & Guid.NewGuid().ToString("N") & ".wav")
        Dim отсчёты As New List(Of Short)
        For Each ч In части
            For i = 0 To CInt(ч(2) * 8000) - 1
                Dim s = Math.Sin(2 * Math.PI * 440 * i / 8000)
                отсчёты.Add(CShort(s * ч(0) * 32000)) : отсчёты.Add(CShort(s * ч(1) * 32000))
            Next
        Next
        Using w As New BinaryWriter(File.Create(путь))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + отсчёты.Count * 2) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(8000) : w.Write(32000) : w.Write(CShort(4)) : w.Write(CShort(16))
            w.Write("data".ToCharArray()) : w.Write(отсчёты.Count * 2)
            For Each s In отсчёты : w.Write(s) : Next
        End Using
        Return путь
    End Function

    ''' <summary>Points the input at the file and restarts the player as the device lists do.</summary>
    Friend Shared Sub Слушать(ByVal wav As String)
        Environment.SetEnvironmentVariable("OBVILIN_WAVEIN", wav)
        Ui.Run(Sub()
                   Forms.Фест.Show()
                   Forms.Настр.InDevice_LB.SelectedIndex = 0
                   Forms.Настр.OutDevice_LB.SelectedIndex = -1
                   Forms.Настр.OutDevice_LB.SelectedIndex = 0
               End Sub)
    End Sub

    Private Shared Sub Поле(ByVal имя As String, ByVal значение As Object)
        GetType(ObviLin.Фест).GetField(имя, Все).SetValue(Forms.Фест, значение)
    End Sub

    ''' <summary>Ticks the level timer's handler n times on channel 1, as Fn_тмр hands it over,
    ''' paused (no tuner to switch channels).</summary>
    Private Shared Sub Тики(ByVal n As Integer)
        Ui.Run(Sub()
                   Dim идёт = Forms.Фест.Pause_grey_bttn.Visible
                   Forms.Фест.Pause_grey_bttn.Visible = False
                   Поле("ChnlNB", 1) : Поле("ChnlName", "Первый")
                   For i = 1 To n : Выз(Forms.Фест, "LR_тмр_Tick", Forms.Фест, EventArgs.Empty) : Next
                   Forms.Фест.Pause_grey_bttn.Visible = идёт
               End Sub)
    End Sub

    Private Shared Sub ДоСекунды(ByVal начало As DateTime, ByVal с As Double)
        Threading.Thread.Sleep(Math.Max(0, CInt((начало.AddSeconds(с) - DateTime.Now).TotalMilliseconds)))
    End Sub

    ''' <summary>
    ''' After any report both sides are measured from zero, so a silence of both sides that
    ''' follows one side's gives the combined report; the alarm stage's snapshots follow its own
    ''' box (attach), the warning stage's its own (do not).
    ''' </summary>
    <Fact>
    Public Sub SilenceLeftThenBothThenSoundGivesReportsAlarmsAndRestore()
        Dim канал = Path.Combine(Ui.Папка, "CHANNELs", "Первый.wav")
        Directory.CreateDirectory(Path.GetDirectoryName(канал))
        File.Copy(Path.Combine(Ui.Папка, "SOUNDs", "Pic.wav"), канал, True)
        Dim н = Настр()
        Ui.Run(Sub()
                   н.Отчётов_CB.Text = "10" : н.YrovenNetZvyka_CB.Text = "16" : н.смсНЕТзв_V.Checked = True
                   н.FotoOt4et_V.Checked = True : н.KadrovOt4eta_CB.Text = "1"
                   н.Прикр_Предв_звук_V.Checked = False : н.Прикр_Конкр_звук_V.Checked = True
                   Forms.Фест.СкриныДляEmail.Clear()
                   н.СписокКаналов.Item("Звук", 0).Style.BackColor = Color.LimeGreen
                   н.СписокКаналов.Item("Карт", 0).Value = "0"
                   Поле("Nсработок", CByte(2)) : Forms.Фест.смсНЕТзв = ""
               End Sub)
        Try
            Dim было = ТекстОтчёта().Length
            Слушать(Wav({1, 1, 2}, {0, 1, 2}, {0, 0, 2}, {1, 1, 2}))
            Dim начало = DateTime.Now
            ДоСекунды(начало, 0.5) : Тики(2)
            ' The left side reports at its 11th silent tick and counts 4 more.
            ДоСекунды(начало, 2.5) : Тики(15)
            Assert.Contains("Первый    Нет ЗВУКА L  1 раз", ТекстОтчёта().Substring(было))
            ' Both silent: the left reports again after 7 ticks, then both together.
            ДоСекунды(начало, 4.5) : Тики(18)
            Dim отчёт = ТекстОтчёта().Substring(было)
            Assert.Contains("Первый    Нет ЗВУКА L  2 раз", отчёт)
            Assert.Contains("Первый    Нет ЗВУКА  3 раз", отчёт)
            Assert.DoesNotContain("Нет ЗВУКА R", отчёт)
            Ui.Run(Sub()
                       Assert.Contains("Нет ЗВУКА  3 раз", Forms.Tablo_Static.Tablo_lbl.Text)
                       Assert.Equal(Color.Tomato, Forms.Tablo_Static.Tablo_lbl.BackColor)
                       Assert.Equal(Color.Tomato, Forms.SCREENs.Controls.OfType(Of Label)().First(Function(л) л.Text = "Первый").BackColor)
                       Assert.EndsWith("CHANNELs\Первый.wav", Forms.PLRs.WMP_F.URL)
                       Assert.Contains(Forms.Фест.СкриныДляEmail.Cast(Of String)(), Function(с) с.EndsWith("Первый    Нет ЗВУКА L  2 раз.png"))
                       Assert.DoesNotContain(Forms.Фест.СкриныДляEmail.Cast(Of String)(), Function(с) с.Contains("L  1 раз"))
                       Assert.Contains("Первый/", Forms.Фест.смсНЕТзв)
                       н.СписокКаналов.Item("Звук", 0).Style.BackColor = Color.FromKnownColor(KnownColor.Info)
                   End Sub)
            ДоСекунды(начало, 6.5) : Тики(2)
            Assert.Contains("Первый    Звук ВОССТАНОВЛЕН", ТекстОтчёта().Substring(было))
            Ui.Run(Sub()
                       Assert.Equal(Color.FromArgb(48, 48, 48).ToArgb(), Forms.SCREENs.Controls.OfType(Of Label)().First(Function(л) л.Text = "Первый").BackColor.ToArgb())
                       Assert.Contains("Звук ВОССТАНОВЛЕН", Forms.Tablo_Static.Tablo_lbl.Text)
                       Assert.EndsWith("CHANNELs\Первый.wav", Forms.PLRs.WMP_CH.URL)
                       Assert.EndsWith("SOUNDs\Звук ВОССТАНОВЛЕН.wav", Forms.PLRs.WMP_1.URL)
                       Assert.Equal("0", н.СписокКаналов.Item("LL", 0).Value.ToString)
                       Assert.Equal(Color.LimeGreen, н.СписокКаналов.Item("Звук", 0).Style.BackColor)
                   End Sub)
        Finally
            Ui.Run(Sub()
                       н.Отчётов_CB.Text = "200" : н.смсНЕТзв_V.Checked = False : Forms.Фест.смсНЕТзв = ""
                       н.FotoOt4et_V.Checked = False : Forms.Фест.СкриныДляEmail.Clear()
                       н.СписокКаналов.Item("Звук", 0).Style.BackColor = Color.Empty
                   End Sub)
            File.Delete(канал)
        End Try
    End Sub

    <Fact>
    Public Sub LevelsComeFromTheSamplesAndTheThresholdDecides()
        Dim н = Настр()
        Слушать(Wav({0, 0.5, 3}))
        Threading.Thread.Sleep(300)
        Try
            For Each случай In {New With {.Порог = "40", .ПравыйТих = False}, New With {.Порог = "60", .ПравыйТих = True}}
                Ui.Run(Sub()
                           н.Отчётов_CB.Text = "10" : н.YrovenNetZvyka_CB.Text = случай.Порог
                           Поле("S4radioL", 0S) : Поле("S4radioR", 0S)
                       End Sub)
                Тики(1)
                Ui.Run(Sub()
                           Assert.Equal(90, Forms.Фест.LR_S4_Zakr_L_PB.Height)
                           Assert.Equal(If(случай.ПравыйТих, 90, 100), Forms.Фест.LR_S4_Zakr_R_PB.Height)
                       End Sub)
            Next
        Finally
            Ui.Run(Sub()
                       н.Отчётов_CB.Text = "200" : н.YrovenNetZvyka_CB.Text = "16"
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub DeviceListsComeFromTheNativeWinmmAndAMissingInputIsReported()
        Dim н = Настр()
        Ui.Run(Sub()
                   Выз(н, "ОбновитьВХустрва_кн_Click", н, EventArgs.Empty) : Выз(н, "ОбновитьВЫХустрва_кн_Click", н, EventArgs.Empty)
                   Assert.Equal({"ObviLin stand-in input"}, н.InDevice_LB.Items.Cast(Of String)().ToArray())
                   Assert.Equal({"ObviLin stand-in output"}, н.OutDevice_LB.Items.Cast(Of String)().ToArray())
               End Sub)
        SyncLock Ui.Сообщения : Ui.Сообщения.Clear() : End SyncLock
        Ui.Run(Sub()
                   н.InDevice_LB.SelectedIndex = 0
                   н.InDevice_LB.SelectedIndex = -1
               End Sub)
        Ui.Pump(400)
        Слушать(Path.Combine(Ui.Папка, "нет-такого.wav"))
        Ui.Pump(400)
        SyncLock Ui.Сообщения
            Assert.Contains(Ui.Сообщения, Function(т) т.Contains("ОШИБКА в списке ВХОДных"))
            Assert.Contains(Ui.Сообщения, Function(т) т.Contains("нет-такого.wav"))
        End SyncLock
    End Sub

    <Fact>
    Public Sub SoundButtonsPlayAndWaitAtTheSetVolume()
        Dim sonar = Path.Combine(Ui.Папка, "SOUNDs", "Sonar.wav")
        Dim прежний = File.ReadAllBytes(sonar)
        File.Copy(Wav({1, 1, 0.6}), sonar, True)
        Dim н = Настр()
        Try
            Ui.Run(Sub()
                       н.Громк_нсп.Text = "40"
                       Assert.Equal(40, Forms.PLRs.WMP_CH.settings.volume)
                       Dim t = DateTime.Now
                       Выз(Forms.Фест, "SoundCheck_кн_клк", Forms.Фест, EventArgs.Empty)
                       Assert.True((DateTime.Now - t).TotalSeconds >= 0.55)
                       Assert.EndsWith("SOUNDs\Sonar.wav", Forms.PLRs.WMP_3.URL)
                   End Sub)
        Finally
            File.WriteAllBytes(sonar, прежний)
            Ui.Run(Sub() н.Громк_нсп.Text = "100")
        End Try
    End Sub

    <Fact>
    Public Sub SettingsSoundTestsMarkChannelsAndCycleTheSoundColumn()
        Dim канал = Path.Combine(Ui.Папка, "CHANNELs", "Первый.wav")
        Directory.CreateDirectory(Path.GetDirectoryName(канал))
        File.Copy(Path.Combine(Ui.Папка, "SOUNDs", "Pic.wav"), канал, True)
        Dim н = Настр()
        SyncLock Ui.Сообщения : Ui.Сообщения.Clear() : End SyncLock
        Try
            Ui.Run(Sub()
                       Выз(н, "НазвРстTest_PB_Click", н, EventArgs.Empty)
                       Assert.Equal(Color.LimeGreen, н.СписокКаналов.Item("Канал", 0).Style.BackColor)
                       Assert.Equal(Color.Tomato, н.СписокКаналов.Item("Канал", 1).Style.BackColor)
                       н.СписокКаналов.Item("Звук", 0).Style.BackColor = Color.FromKnownColor(KnownColor.Moccasin)
                       Выз(н, "SoundTest_PB_Click", н, EventArgs.Empty)
                       For i = 0 To н.СписокКаналов.Rows.Count - 1
                           Assert.Equal(Color.LimeGreen, н.СписокКаналов.Item("Звук", i).Style.BackColor)
                       Next
                   End Sub)
            Ui.Pump(400)
            SyncLock Ui.Сообщения
                Assert.Contains(Ui.Сообщения, Function(т) т.Contains("Второй") And т.Contains("Третий") And Not т.Contains("Первый"))
            End SyncLock
        Finally
            File.Delete(канал)
            Ui.Run(Sub()
                       For i = 0 To н.СписокКаналов.Rows.Count - 1
                           н.СписокКаналов.Item("Звук", i).Style.BackColor = Color.Empty
                           н.СписокКаналов.Item("Канал", i).Style.BackColor = Color.Empty
                       Next
                   End Sub)
        End Try
    End Sub

    Private Shared Function Настр() As ObviLin.Настр
        Dim н As ObviLin.Настр = Nothing
        Ui.Run(Sub()
                   Forms.Фест.Show()
                   н = Forms.Настр
               End Sub)
        Return н
    End Function
End Class
