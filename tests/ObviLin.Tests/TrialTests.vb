''' <summary>The trial in force, the About box, the hidden Инспектис panel, help and the reports dialog.</summary>
<Collection("UI")>
Public Class TrialTests
    Private Shared Function Счётчик(ByVal картинка As String, ByVal x As Integer, ByVal y As Integer) As Integer
        Using б As New Bitmap(Path.Combine(Ui.Папка, "Images", картинка))
            Dim ц = б.GetPixel(x, y)
            Return ц.R * 10000 + ц.G * 100 + ц.B
        End Using
    End Function

    <Fact>
    Public Sub DemoCountersCountUpOnEachPicketonTick()
        Dim было = Счётчик("Night.png", 6, 6)
        Ui.Run(Sub() ObviLin.My.MyProject.Forms.ТСтмр.Пикетон_тик(Nothing, EventArgs.Empty))
        Dim стало = Счётчик("Night.png", 6, 6)
        Ui.Run(Sub() ObviLin.My.MyProject.Forms.ТСтмр.Пикетон_тик(Nothing, EventArgs.Empty))
        Assert.True(стало > было)
        Assert.True(Счётчик("Night.png", 6, 6) > стало)
        Assert.True(ObviLin.Ктон.MM00 >= стало)
    End Sub

    ''' <summary>A build copies the counters only where they are missing: those that have counted stay.</summary>
    <Fact>
    Public Sub BuildLeavesCountersThatHaveCounted()
        Ui.Run(Sub() ObviLin.My.MyProject.Forms.ТСтмр.Пикетон_тик(Nothing, EventArgs.Empty))
        Dim выход = Path.Combine(Path.GetTempPath(), "obvilin-build-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(Path.Combine(выход, "Images"))
        For Each ф In Directory.GetFiles(Path.Combine(Ui.Папка, "Images"))
            Dim к = Path.Combine(выход, "Images", Path.GetFileName(ф))
            File.Copy(ф, к)
            File.SetLastWriteTime(к, File.GetLastWriteTime(ф))
        Next
        Dim было = File.ReadAllBytes(Path.Combine(выход, "Images", "Night.png"))
        Dim проект = Path.Combine(ПапкаПрограммы, "..", "..", "ObviLin.vbproj")
        Dim пуск As New ProcessStartInfo("dotnet", "build """ & проект & """ --no-restore -nologo -v q ""-p:OutDir=" & выход & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim код As Integer
        Using п = Process.Start(пуск)
            п.StandardOutput.ReadToEnd()
            п.WaitForExit()
            код = п.ExitCode
        End Using
        Dim стало = File.ReadAllBytes(Path.Combine(выход, "Images", "Night.png"))
        Directory.Delete(выход, True)
        Assert.Equal(0, код)
        Assert.Equal(было, стало)
    End Sub

    ''' <summary>
    ''' The program runs on its own display from a copy of this folder whose report for today holds
    ''' the expiry line; its start-up boxes are answered and then a key is pressed on Фест.
    ''' </summary>
    <Fact>
    Public Sub KeyPressWithExpiryLineEndsTheProgram()
        Dim копия = StartTests.КопияПрограммы()
        Dim отчёт = Path.Combine(копия, "Отчёты", DateTime.Today.ToString("dd.MM.yyyy") & ".txt")
        File.WriteAllText(отчёт, "00:00:01            Пpoбный пeриoд paбoты пpoгpaммы зaкoнчился" & vbLf)
        Dim вывод = StartTests.Запуск(копия, "mono ObviLin.exe & p=$!; for i in $(seq 90); do sleep 1; kill -0 $p 2>/dev/null || exit 0; " &
            "xdotool mousemove 800 490 key Return; w=$(xdotool search --name '^Elvidex$' | head -1); " &
            "[ -n ""$w"" ] && xdotool mousemove --window $w 5 5 key a; done; kill $p")
        Dim текст = File.ReadAllText(отчёт)
        Directory.Delete(копия, True)
        Assert.Contains("Контроль Fn  ВЫКЛючен  /иcтёк пpoбный пeриoд/", текст)
        Assert.Contains("Es ist allеs", вывод)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionDemoStateAndCopiesEmail()
        Ui.Run(Sub()
                   Dim о = ObviLin.My.MyProject.Forms.About
                   о.Show()
                   Assert.StartsWith("Программа HЕ зарегистрирована", о.Рли_Л.Text)
                   Assert.Equal("Версия  1.0.0.0  DЕMО", о.Vers_lbl.Text)
                   Выз(о, "Email_Lbl_клк", о.Email_Lbl, EventArgs.Empty)
                   Assert.Equal("info@product-site.example", Clipboard.GetText())
                   о.Close()
               End Sub)
        Assert.Contains(Ui.Сообщения, Function(с) с.Contains("info@product-site.example") AndAlso с.Contains("cкопирован"))
    End Sub

    <Fact>
    Public Sub ClockDoubleClickWithTheCodeShowsInspektis()
        Ui.Run(Sub()
                   Dim ф = ObviLin.My.MyProject.Forms.Фест
                   Dim и = ObviLin.My.MyProject.Forms.Инспектис
                   и.ПровДемоРгстр()
                   Выз(ObviLin.My.MyProject.Forms.ТСтмр, "МтлКлк_Тмр_Tick", Nothing, EventArgs.Empty)
                   Dim м As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
                   Clipboard.SetText("не тот код")
                   Выз(ф, "ЭлКлк_Л_MouseClick", ф.ЭлКлк_Л, м) : Выз(ф, "ЭлКлк_Л_MouseDoubleClick", ф.ЭлКлк_Л, м)
                   Assert.False(и.Visible)
                   Clipboard.SetText("32465896ip")
                   Выз(ф, "ЭлКлк_Л_MouseClick", ф.ЭлКлк_Л, м) : Выз(ф, "ЭлКлк_Л_MouseDoubleClick", ф.ЭлКлк_Л, м)
                   Assert.True(и.Visible)
                   Assert.Equal("Демо", и.С4тсф_Л.Text)
                   Assert.Equal(DateTime.Now.ToString("HH:mm"), и.МТЛклк_Л.Text)
                   Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width - и.Width, и.Left)
                   Выз(ф, "ЭлКлк_Л_MouseLeave", ф.ЭлКлк_Л, EventArgs.Empty)
                   Assert.False(и.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub F1WithoutHelpFileShowsTheMessage()
        Ui.Run(Sub() ObviLin.My.MyProject.Forms.Фест.Фест_HotKeys(Nothing, New KeyEventArgs(Keys.F1)))
        Assert.Contains(Ui.Сообщения, Function(с) с.Contains("Elvidex_OPISANIE.chm") AndAlso с.Contains("не существует"))
    End Sub

    <Fact>
    Public Sub OpenReportsButtonShowsTheReportsFolderAndOpensTheChosenFile()
        Dim увидел As String = Nothing
        ObviLin.ЗаписВотчёт.ЗаписВотчётт("12:00:00            открыть отчёт")
        ' The desktop's opener, replaced by one that notes what it is given.
        Dim папка = Path.Combine(Path.GetTempPath(), "xdg-" & Guid.NewGuid().ToString())
        Dim открыто = Path.Combine(папка, "открыто.txt")
        Directory.CreateDirectory(папка)
        File.WriteAllText(Path.Combine(папка, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & открыто & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(папка, "xdg-open") & """").WaitForExit()
        Dim путь = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", папка & ":" & путь)
        Try
            Ui.Run(Sub()
                       Dim т As New Timer With {.Interval = 200}
                       AddHandler т.Tick, Sub()
                                              For Each д In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                                  Dim о = CType(д.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(д), OpenFileDialog)
                                                  увидел = о.Title & "|" & о.InitialDirectory & "|" & о.Multiselect
                                                  о.FileName = Ui.ОтчётСегодня
                                                  д.DialogResult = DialogResult.OK
                                              Next
                                          End Sub
                       т.Start()
                       Выз(ObviLin.My.MyProject.Forms.Фест, "OpenOt4eti_кн_клк", Nothing, EventArgs.Empty)
                       т.Dispose()
                   End Sub)
            Assert.Equal("Файлы текстовых отчётов|" & Ui.Папка & "\Отчёты\|True", увидел)
            For i = 1 To 50
                If File.Exists(открыто) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(Ui.ОтчётСегодня, File.ReadAllText(открыто).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", путь)
            Directory.Delete(папка, True)
        End Try
    End Sub
End Class
