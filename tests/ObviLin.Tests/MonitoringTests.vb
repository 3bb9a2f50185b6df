Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading
Imports ObviLin.My.MyProject

''' <summary>
''' The stand-in tuner (stubs/tuner, built beside the tests) on the tests' display, at the top-left
''' corner where ФотоКартКан and ФЗД are set, with a profile of the three channels of the settings
''' list. What it is told is collected from its output.
''' </summary>
Public Class ТюнерТестов
    Implements IDisposable

    Public ReadOnly Профиль As String = Path.Combine(Ui.Папка, "tuner.ini")
    Public ReadOnly Сказано As New List(Of String)
    Private ReadOnly Процесс As Process

    Public Sub New()
        Каналы("", "")
        Dim пуск As New ProcessStartInfo(Path.Combine(Ui.Папка, "beholdtv"), Профиль) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Процесс = Process.Start(пуск)
        AddHandler Процесс.OutputDataReceived, Sub(s, e)
                                                   SyncLock Сказано
                                                       If e.Data IsNot Nothing Then Сказано.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        Процесс.BeginOutputReadLine()
        Dim найден As Integer
        For i = 1 To 50
            Ui.Run(Sub()
                       Forms.Фест.Show()
                       найден = Forms.Фест.InstBehold()
                   End Sub)
            If найден <> 0 Then Exit For
            Thread.Sleep(100)
        Next
        Ui.Run(Sub()
                   Настр().ИнтПереключКан_CB.Text = "0.3"
                   For ряд = 0 To 2
                       Настр().СписокКаналов("V_Карт", ряд).Value = True
                       Настр().СписокКаналов("V_Fn", ряд).Value = True
                   Next
               End Sub)
    End Sub

    ''' <summary>Rewrites the profile, which the tuner reads again: a still picture for one channel, no carrier for another.</summary>
    Public Sub Каналы(ByVal замёрз As String, ByVal безНесущей As String)
        Dim строки As New List(Of String)
        For Each имя In {"Первый", "Второй", "Третий"}
            строки.AddRange({"SkipThis=0", "Name=" & имя})
            If имя = замёрз Then строки.Add("Picture=frozen")
            If имя = безНесущей Then строки.Add("Carrier=0")
        Next
        File.WriteAllLines(Профиль, строки)
        Thread.Sleep(300)
    End Sub

    Public Function Было(ByVal команда As String) As Integer
        SyncLock Сказано
            Return Сказано.Where(Function(с) с.StartsWith("1224 " & команда)).Count()
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Настр().ИнтПереключКан_CB.Text = "1")
        Процесс.Kill()
        Процесс.WaitForExit()
        File.Delete("/tmp/beholdtv-" & Процесс.Id & ".sock")
    End Sub

    Public Shared Function Настр() As ObviLin.Настр
        Return Forms.Настр
    End Function
End Class

<Collection("UI")>
Public Class MonitoringTests
    Implements IClassFixture(Of ТюнерТестов)

    Private ReadOnly Тюнер As ТюнерТестов
    Private ReadOnly Начало As Integer = ТекстОтчёта().Length

    Public Sub New(ByVal тюнер As ТюнерТестов)
        Me.Тюнер = тюнер
    End Sub

    Private Shared ReadOnly Property Ф As ObviLin.Фест
        Get
            Return Forms.Фест
        End Get
    End Property

    Private Shared ReadOnly Property Н As ObviLin.Настр
        Get
            Return Forms.Настр
        End Get
    End Property

    Private Function Новое() As String
        Return ТекстОтчёта().Substring(Начало)
    End Function

    Private Function Дождаться(ByVal текст As String) As Boolean
        Dim конец = DateTime.Now.AddSeconds(40)
        While DateTime.Now < конец
            If Новое().Contains(текст) Then Return True
            Ui.Pump(200)
        End While
        Return False
    End Function

    Private Shared Function Канал() As Integer
        Dim н As Integer
        Ui.Run(Sub() н = ObviLin.Фест.SendMessageA(ObviLin.Фест.FindWindow("TMain", "BeholdTV"), 1224, 1311, 0))
        Return н
    End Function

    Private Shared Sub Выбрать(ByVal н As UInteger)
        Ui.Run(Sub() ObviLin.Фест.SendMessageA(ObviLin.Фест.FindWindow("TMain", "BeholdTV"), 1224, 1225, н))
        Thread.Sleep(300)
    End Sub

    Private Shared Function Рамка(ByVal имя As String) As ObviLin.ФЗ
        Return Application.OpenForms.OfType(Of ObviLin.ФЗ)().First(Function(ф) ф.Text = имя)
    End Function

    Private Shared Function Плитка(Of T As Control)(ByVal имя As String) As T
        Return Forms.SCREENs.Controls.OfType(Of T)().First(Function(к) к.Name = имя)
    End Function

    ''' <summary>A click, a key or a mouse action on a control, as the form's message loop would raise it.</summary>
    Private Shared Function Снимок(ByVal тема As String) As Boolean
        Dim папка = Path.Combine(Ui.Папка, "Отчёты", DateTime.Today.ToString("dd.MM.yyyy"))
        Return Directory.GetFiles(папка, "*" & тема & ".png").Any(Function(ф) File.GetLastWriteTime(ф) > DateTime.Now.AddMinutes(-2))
    End Function

    Private Sub Контроль(ByVal действие As Action)
        Ui.Run(Sub()
                   Н.FotoOt4et_V.Checked = True
                   Ф.StartAll_кн_клк(Nothing, EventArgs.Empty)
               End Sub)
        Try
            действие()
        Finally
            Ui.Run(Sub()
                       Ф.StopAll_кн_клк(Nothing, EventArgs.Empty)
                       Н.FotoOt4et_V.Checked = False
                   End Sub)
            Тюнер.Каналы("", "")
        End Try
    End Sub

    <Fact>
    Public Sub StartAllSwitchesChannelsFillsTilesPausesAndStops()
        Контроль(Sub()
                     Ui.Pump(3000)
                     Ui.Run(Sub()
                                For Each имя In {"Первый", "Второй", "Третий"}
                                    Assert.NotNull(Плитка(Of PictureBox)(имя).Image)
                                Next
                                Assert.Contains(Ф.НазвКанала_Л.Text, {"Первый", "Второй", "Третий"})
                                Ф.Pause_grey_bttn.PerformClick()
                            End Sub)
                     Ui.Pump(1000)
                     Dim переключений = Тюнер.Было("1227")
                     Ui.Pump(1000)
                     Assert.Equal(переключений, Тюнер.Было("1227"))
                     Ui.Run(Sub() Ф.Pause_red_bttn.PerformClick())
                     Ui.Pump(1000)
                     Assert.True(Тюнер.Было("1227") > переключений)
                 End Sub)
        Assert.Contains("Контроль КАРТИНОК всех каналов ЗАПУЩЕН", Новое())
        Assert.Contains("Контроль КАРТИНОК всех каналов ОСТАНОВЛЕН", Новое())
        Ui.Run(Sub() Assert.False(Ф.ПереключКан_тмр.Enabled Or Ф.Fn_тмр.Enabled))
    End Sub

    <Fact>
    Public Sub ChannelWithoutCarrierRaisesFnAlarmAndRecovers()
        Тюнер.Каналы("", "Третий")
        Контроль(Sub()
                     Assert.True(Дождаться("1    Третий    нет Fn 1 раз"))
                     Ui.Run(Sub()
                                Assert.Contains("Третий  НЕТ НЕСУЩЕЙ", Forms.Tablo_Fn.Tablo_lbl.Text) ' the count may have grown since
                                Assert.Equal(Color.DodgerBlue, Плитка(Of Label)("Третий").BackColor)
                                Assert.EndsWith("Sonar.wav", Forms.PLRs.WMP_F.URL)
                            End Sub)
                     Assert.True(Снимок("1    Третий    нет Fn 1 раз"))
                     Тюнер.Каналы("", "")
                     Assert.True(Дождаться("В    Третий    Fn восстановлена"))
                     Ui.Run(Sub()
                                Assert.Contains("Третий  Fn восстановлена", Forms.Tablo_Fn.Tablo_lbl.Text)
                                Assert.Equal(Color.FromArgb(255, 48, 48, 48), Плитка(Of Label)("Третий").BackColor)
                            End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub StillPictureFreezesAfterThresholdAndThaws()
        Тюнер.Каналы("Второй", "")
        Контроль(Sub()
                     Assert.True(Дождаться("1    Второй    Замёрз КОНКРЕТНО 1 раз"))
                     Assert.Contains("пр    Второй    Замёрз 1 раз", Новое())
                     Assert.DoesNotContain("Первый    Замёрз", Новое())
                     Ui.Run(Sub()
                                Assert.Contains("Второй  Замёрз", Forms.Tablo_Static.Tablo_lbl.Text)
                                Assert.Equal(Color.OrangeRed, Плитка(Of Label)("Второй").BackColor)
                            End Sub)
                     Assert.True(Снимок("1    Второй    Замёрз КОНКРЕТНО 1 раз"))
                     Тюнер.Каналы("", "")
                     Assert.True(Дождаться("О    Второй    ОТТАЯЛ"))
                     Ui.Run(Sub() Assert.Contains("Второй  ОТТАЯЛ", Forms.Tablo_Static.Tablo_lbl.Text))
                 End Sub)
    End Sub

    ''' <summary>One sample of the ФЗД area for channel 2 (Второй), as Fn_тмр_Tick takes it.</summary>
    Private Shared Sub Кадры(ByVal сколько As Integer)
        For i = 1 To сколько
            Ui.Run(Sub() Рамка("Второй").ТестКартинки(2))
        Next
    End Sub

    <Fact>
    Public Sub ChannelThresholdIsOneMoreAtNight()
        Тюнер.Каналы("Второй", "")
        Ui.Run(Sub()
                   Н.СписокКаналов("СработокДоАварии", 1).Value = "3"
                   Ф.ДеньНочь_кн.PerformClick()
                   Рамка("Второй").ОпределяемРазДоСработки()
               End Sub)
        Try
            Выбрать(1) : Кадры(1)
            Выбрать(2) : Кадры(4)
            Assert.Contains("Второй    Замёрз 3 раз", Новое())
            Assert.DoesNotContain("Второй    Замёрз КОНКРЕТНО", Новое())
            Кадры(1)
            Assert.Contains("Второй    Замёрз КОНКРЕТНО 1 раз", Новое())
            Assert.Contains("Режим НОЧЬ", Новое())
        Finally
            Ui.Run(Sub()
                       Н.СписокКаналов("СработокДоАварии", 1).Value = ""
                       Ф.ДеньНочь_кн.PerformClick()
                       Рамка("Второй").ОпределяемРазДоСработки()
                   End Sub)
            Тюнер.Каналы("", "")
        End Try
    End Sub

    <Fact>
    Public Sub ChannelWithAlarmOffFreezesSilently()
        Тюнер.Каналы("Второй", "")
        Try
            Ui.Run(Sub()
                       Выз(Рамка("Второй").AlarmOnOff_Л, "OnClick", EventArgs.Empty)
                       Assert.Contains("•Второй", Forms.Инспектис.AlarmOffList)
                       Forms.PLRs.WMP_1.URL = ""
                   End Sub)
            Выбрать(1) : Кадры(1)
            Выбрать(2) : Кадры(3)
            Assert.Contains("Второй    Замёрз КОНКРЕТНО", Новое())
            Ui.Run(Sub()
                       Assert.DoesNotContain("Замёрз", Forms.PLRs.WMP_1.URL)
                       ' A muted channel whose name begins with this one's stays muted alone.
                       Forms.Инспектис.AlarmOffList &= "•Второй канал"
                       Выз(Ф.AlarmOnOff_ALL_Л, "OnClick", EventArgs.Empty)
                       Выз(Ф.AlarmOnOff_ALL_Л, "OnClick", EventArgs.Empty)
                       Assert.Equal("•Второй канал", Forms.Инспектис.AlarmOffList)
                   End Sub)
            Кадры(1)
            Ui.Run(Sub()
                       Assert.EndsWith("Замёрз.wav", Forms.PLRs.WMP_1.URL)
                       Forms.Инспектис.AlarmOffList = ""
                   End Sub)
            Assert.Contains("Второй    Звуковое оповещение об аварии ВЫКЛючено", Новое())
            Assert.Contains("Звуковое оповещение ВСЕХ каналов ВКЛючено", Новое())
        Finally
            Тюнер.Каналы("", "")
        End Try
    End Sub

    <Fact>
    Public Sub ChannelOffScheduleIsSkippedAndFrameFollowsSchedule()
        ' The schedule matches the minute exactly: the test takes one that has time left.
        If DateTime.Now.Second > 50 Then Thread.Sleep((61 - DateTime.Now.Second) * 1000)
        Dim сейчас = DateTime.Now.ToString("HH:mm")
        Ui.Run(Sub()
                   Н.СписокКаналов("Откл", 1).Value = сейчас
                   Н.СписокКаналов("Вкл", 1).Value = DateTime.Now.AddMinutes(2).ToString("HH:mm")
                   Ф.ЭлКлк_Л.Text = ""
                   Assert.Equal(Color.OrangeRed, Н.СписокКаналов("Вкл", 1).Style.ForeColor)
               End Sub)
        Try
            Выбрать(2)
            Ui.Run(Sub() Ф.Fn_тмр.Start())
            Ui.Pump(350)
            Ui.Run(Sub()
                       Ф.Fn_тмр.Stop()
                       Ф.ПереключКан_тмр.Stop()
                   End Sub)
            Assert.Equal(3, Канал())
            Ui.Run(Sub()
                       Выз(Рамка("Второй").СтартМе_Л, "OnClick", EventArgs.Empty)
                       Рамка("Второй").Расписание_Tmr.Interval = 100
                   End Sub)
            Ui.Pump(500)
            Assert.Contains("Второй    Контр.карт. ВКЛ", Новое())
            Assert.Contains("Второй    Контр.карт. ВЫКЛючен по расписанию", Новое())
        Finally
            Ui.Run(Sub()
                       Рамка("Второй").Расписание_Tmr.Interval = 40000
                       Н.СписокКаналов("Откл", 1).Value = ""
                       Н.СписокКаналов("Вкл", 1).Value = ""
                       Ф.ЭлКлк_Л.Text = ""
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TileGridMuteVolumeAndTrayDriveTheTuner()
        Ui.Run(Sub() Выз(Плитка(Of PictureBox)("Третий"), "OnClick", EventArgs.Empty))
        Assert.Equal(3, Канал())
        Ui.Run(Sub()
                   Н.СписокКаналов.CurrentCell = Н.СписокКаналов("Канал", 0)
                   Н.СписокКаналов.CurrentCell = Н.СписокКаналов("Канал", 1)
               End Sub)
        Assert.Equal(2, Канал())
        ' Counted from here: a start with the tuner's sound saved off has muted it already.
        Dim команды = {"1306 4294967295", "1306 0", "1314", "1304 65535"}
        Dim было = команды.Select(AddressOf Тюнер.Было).ToArray()
        Ui.Run(Sub()
                   Ф.GrBeholda_кн.PerformClick()
                   Ф.GrBeholda_кн.PerformClick()
                   Ф.TreyTrigger_кн_клк(Nothing, EventArgs.Empty)
                   Ф.TreyTrigger_кн_клк(Nothing, EventArgs.Empty)
                   Dim ползунок = Ф.DvizhokGrBehold
                   Выз(ползунок, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Выз(ползунок, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, -500, 0))
                   Выз(ползунок, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.Equal("100", Ф.VolumeBehold_lbl.Text)
               End Sub)
        Thread.Sleep(300)
        Assert.Equal({1, 1, 2, 1}, команды.Select(Function(к, i) Тюнер.Было(к) - было(i)).ToArray())
    End Sub

    ''' <summary>A channel the settings list lacks: carrier control stops with its message and
    ''' report line, and the program goes on.</summary>
    <Fact>
    Public Sub ChannelTheListLacksStopsCarrierControl()
        File.WriteAllLines(Тюнер.Профиль, {"Name=Первый", "Name=Второй", "Name=Третий", "Name=Четвёртый"})
        Thread.Sleep(300)
        SyncLock Ui.Сообщения : Ui.Сообщения.Clear() : End SyncLock
        Try
            Выбрать(4)
            Ui.Run(Sub()
                       Ф.Fn_тмр.Start()
                       Выз(Ф, "Fn_тмр_Tick", Ф, EventArgs.Empty)
                       Assert.False(Ф.Fn_тмр.Enabled)
                   End Sub)
            Ui.Pump(400)
            Assert.Contains("Контроль Fn  ВЫКЛючен программно из-за неправильного номера канала", Новое())
            SyncLock Ui.Сообщения
                Assert.Contains(Ui.Сообщения, Function(т) т.Contains("Номер канала  4  неправильный"))
            End SyncLock
        Finally
            Тюнер.Каналы("", "")
            Выбрать(1)
        End Try
    End Sub

    <Fact>
    Public Sub TunerIsFoundOnlyUnderItsInstance()
        Ui.Run(Sub()
                   Assert.Equal(1, Ф.InstBehold())
                   Н.Inst_CB.Text = "2"
                   Assert.Equal(0, Ф.InstBehold())
                   Н.Inst_CB.Text = ""
                   Ф.InstBehold()
               End Sub)
    End Sub

    ''' <summary>A real click at a point of the screen, then real keys, as the user gives them.</summary>
    Private Shared Sub Нажать(ByVal точка As Point, ParamArray ByVal клавиши() As String)
        Process.Start("xdotool", "mousemove " & точка.X & " " & точка.Y & " click 1").WaitForExit()
        Ui.Pump(300)
        For Each к In клавиши
            Process.Start("xdotool", "key " & к).WaitForExit()
            Ui.Pump(300)
        Next
    End Sub

    ''' <summary>
    ''' Keys stay with a control of another form until a click on a frame gives them to it: then
    ''' arrows move (Ctrl+arrows size) the frame, S saves its ini and Q reads it back; SCREENs
    ''' comes back to its saved place when it is made again.
    ''' </summary>
    <Fact>
    Public Sub FramesTakeTheKeysAfterAClickAndComeBackFromTheirIni()
        Dim папка = Path.Combine(Ui.Папка, "Настройки")
        Dim файлы = {"ФЗД.ini", "ФотоКартКан.ini", "Screens.ini", "Fn.ini", "Ст.ini", "Prosmotr.ini"}
        Dim было = файлы.Select(Function(ф) If(File.Exists(Path.Combine(папка, ф)), File.ReadAllText(Path.Combine(папка, ф)), Nothing)).ToList()
        Dim чужая As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(1300, 900), .Size = New Size(200, 60)}
        Dim поле As New TextBox
        Dim места As New Dictionary(Of Form, Rectangle)
        Ui.Run(Sub()
                   чужая.Controls.Add(поле)
                   чужая.Show()
                   For Each р As Form In {Forms.ФЗД, Forms.ФотоКартКан, Forms.SCREENs}
                       места(р) = р.Bounds
                   Next
               End Sub)
        Try
            For Each имяРамки In {"ФЗД", "ФотоКартКан", "Tablo_Fn", "Tablo_Static"}
                Dim р As Form = Nothing, метка As Control = Nothing, верх, ширина As Integer
                Dim Середина = Function() метка.PointToScreen(New Point(метка.Width \ 2, метка.Height \ 2))
                Ui.Run(Sub()
                           р = CType(Forms.GetType().GetProperty(имяРамки).GetValue(Forms), Form)
                           р.Show()
                           ' A place where no other window is, the tuner's picture at the top left
                           ' among them: the whole screen is looked over, from the right.
                           Dim окна = Application.OpenForms.Cast(Of Form)().Where(Function(ф) ф IsNot р AndAlso ф.Visible).Select(Function(ф) ф.Bounds).ToList()
                           окна.Add(New Rectangle(0, 0, 320, 300))
                           Dim экран = Screen.PrimaryScreen.Bounds
                           экран.Inflate(-10, -10) ' room for the keys' moves
                           р.Location = (From x In Enumerable.Range(0, экран.Width \ 10) From y In Enumerable.Range(0, экран.Height \ 10)
                                         Select New Point(экран.Right - р.Width - x * 10, экран.Top + y * 10)).
                               First(Function(т) экран.Contains(New Rectangle(т, р.Size)) AndAlso Not окна.Any(Function(о) о.IntersectsWith(New Rectangle(т, р.Size))))
                           метка = р.Controls.Find(If(имяРамки.StartsWith("Tablo"), "Tablo_lbl", "ChanalName_lbl"), False)(0)
                           верх = р.Top : ширина = р.Width
                           поле.Focus()
                       End Sub)
                Dim точка As Point
                Ui.Run(Sub() точка = Середина())
                Нажать(точка, "Down", "ctrl+Right", "s")
                ' ФотоКартКан's ini keeps its size, the others' their place.
                Dim Мера = Function() If(имяРамки = "ФотоКартКан", р.Width - ширина, р.Top - верх)
                Ui.Run(Sub()
                           Assert.True(Мера() = 1, имяРамки)
                           If имяРамки = "ФотоКартКан" Then р.Width -= 7 Else р.Top -= 7
                           точка = Середина()
                       End Sub)
                Нажать(точка, "q")
                Ui.Run(Sub()
                           Assert.True(Мера() = 1, имяРамки)
                           If имяРамки.StartsWith("Tablo") Then р.Close()
                       End Sub)
            Next

            ' SCREENs: a point of its own, under no tile and no other window.
            Dim ск As ObviLin.SCREENs = Nothing, место, свободная As Point
            Ui.Run(Sub()
                       ск = Forms.SCREENs
                       ск.Location = New Point(ск.Left + 5, ск.Top + 3)
                       место = ск.Location
                       Dim окна = Application.OpenForms.Cast(Of Form)().Where(Function(ф) ф IsNot ск AndAlso ф.Visible).Select(Function(ф) ф.Bounds).ToList()
                       For y = 5 To ск.Height - 5 Step 7
                           For x = 5 To ск.Width - 5 Step 7
                               Dim т = ск.PointToScreen(New Point(x, y))
                               If ск.GetChildAtPoint(New Point(x, y)) Is Nothing AndAlso Not окна.Any(Function(о) о.Contains(т)) Then свободная = т : Exit For
                           Next
                           If Not свободная.IsEmpty Then Exit For
                       Next
                       поле.Focus()
                   End Sub)
            Assert.False(свободная.IsEmpty)
            Нажать(свободная, "s")
            Assert.Contains("Screens Top=" & место.Y, File.ReadAllText(Path.Combine(папка, "Screens.ini")))
            Dim новый As ObviLin.SCREENs = Nothing
            Ui.Run(Sub()
                       новый = New ObviLin.SCREENs()
                       новый.Show()
                   End Sub)
            Ui.Pump(300)
            Ui.Run(Sub()
                       Assert.Equal(место, новый.Location)
                       новый.Dispose()
                   End Sub)

            ' Prosmotr's keys, as its form raises them.
            Ui.Run(Sub()
                       Dim п = Forms.Prosmotr
                       п.Show()
                       Выз(п, "OnKeyDown", New KeyEventArgs(Keys.Down))
                       Dim верх = п.Top
                       Выз(п, "OnKeyDown", New KeyEventArgs(Keys.S))
                       п.Top -= 7
                       Выз(п, "OnKeyDown", New KeyEventArgs(Keys.Q))
                       Assert.Equal(верх, п.Top)
                       п.Close()
                   End Sub)
        Finally
            For i = 0 To файлы.Length - 1
                If было(i) IsNot Nothing Then File.WriteAllText(Path.Combine(папка, файлы(i)), было(i)) Else File.Delete(Path.Combine(папка, файлы(i)))
            Next
            Ui.Run(Sub()
                       чужая.Dispose()
                       For Each м In места
                           м.Key.Bounds = м.Value
                       Next
                       Forms.ФЗД.НастрРамкиЗамиранияФЗД()
                       Forms.SCREENs.NastrFromINI()
                   End Sub)
            ' A click raises the frame it gives the keys to: the tuner's picture goes back on top.
            Process.Start("xdotool", "search --class TMain windowraise").WaitForExit()
        End Try
    End Sub
End Class
