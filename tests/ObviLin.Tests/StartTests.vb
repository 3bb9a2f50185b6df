''' <summary>The program as a user starts it: from a copy of this folder, on a display of its own.</summary>
<Collection("UI")>
Public Class StartTests

    ''' <summary>A copy of the program folder (files, settings, counters, sounds) with no reports.</summary>
    Friend Shared Function КопияПрограммы() As String
        Dim копия = Path.Combine(Path.GetTempPath(), "obvilin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(копия, "Отчёты"))
        For Each ф In Directory.GetFiles(Ui.Папка) : File.Copy(ф, Path.Combine(копия, Path.GetFileName(ф))) : Next
        For Each п In {"Настройки", "Images", "SOUNDs"}
            Directory.CreateDirectory(Path.Combine(копия, п))
            For Each ф In Directory.GetFiles(Path.Combine(Ui.Папка, п)) : File.Copy(ф, Path.Combine(копия, п, Path.GetFileName(ф))) : Next
        Next
        Return копия
    End Function

    ''' <summary>Runs the bash script in the copy under a new Xvfb and returns what it printed.</summary>
    Friend Shared Function Запуск(ByVal копия As String, ByVal скрипт As String) As String
        Dim пуск As New ProcessStartInfo("xvfb-run", "-a -s ""-screen 0 1600x1000x24"" bash -c """ & скрипт.Replace("""", "\""") & """") With {
            .WorkingDirectory = копия, .UseShellExecute = False, .RedirectStandardOutput = True}
        Using п = Process.Start(пуск)
            Запуск = п.StandardOutput.ReadToEnd()
            п.WaitForExit()
        End Using
    End Function

    ''' <summary>
    ''' The start writes its line into today's (empty) report, and the main window and the settings
    ''' window come back to the place and size their ini files hold, as the program saves them.
    ''' </summary>
    <Fact>
    Public Sub StartWritesItsLineAndBringsBackTheSavedWindows()
        Dim копия = КопияПрограммы()
        Dim отчёт = Path.Combine(копия, "Отчёты", DateTime.Today.ToString("dd.MM.yyyy") & ".txt")
        File.WriteAllLines(Path.Combine(копия, "Настройки", "ObviLin.ini"), {"Top=150", "Left=450"})
        File.AppendAllLines(Path.Combine(копия, "Настройки", "ОбщНастройки.ini"), {"Настройки Top=90", "Настройки Left=210", "Настройки Width=794", "Настройки Height=594"})
        ' The start's boxes (no tuner here) are answered with Enter; then the windows are listed.
        Dim окна = Запуск(копия, "mono ObviLin.exe & p=$!; for i in $(seq 60); do sleep 1; grep -qs 'Программа ОТКРЫТА' Отчёты/*.txt && break; done; " &
            "for i in 1 2 3 4 5; do sleep 1; xdotool mousemove 800 490 key Return; done; sleep 2; xwininfo -root -children; kill $p")
        Dim строки = If(File.Exists(отчёт), File.ReadAllLines(отчёт), {})
        Directory.Delete(копия, True)
        Assert.Single(строки, Function(с) с.EndsWith("            Программа ОТКРЫТА"))
        Assert.Matches("""Elvidex"": \(\)  \d+x\d+\+450\+150 ", окна)
        Assert.Contains("""Настройки ObviLin"": ()  794x594+210+90 ", окна)
    End Sub
End Class
