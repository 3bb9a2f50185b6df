' Partial form class that handles the day/night toggle, the settings and report windows, the F1
' help file, the clock labels, removal of old reports and the per-channel trigger count. The fore
' colour of ДеньНочь_кн is the only record of the mode: WhiteSmoke means day and DodgerBlue means
' night. The toggle and ОпределяемРазДоСработки both read it to choose between the day and night
' fields of the settings form. Button handlers play a short sound and hand focus back to the clock
' label through Focus_Out. Report lines go to ЗаписВотчёт.ЗаписВотчётт with an hh:mm:ss prefix.
Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flipping the colour switches the mode, reloads Nсработок from the matching settings field
    ''' and logs the new mode.
    ''' </summary>
    Private Sub NightMode_кн_клк(ByVal sender As Object, ByVal e As EventArgs) Handles ДеньНочь_кн.Click
        If ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then
            ДеньНочь_кн.ForeColor = Color.DodgerBlue
            ' Byte.Parse throws if the field is not a whole number from 0 to 255, so the handler
            ' stops before the colour change is logged.
            Nсработок = Byte.Parse(Настр.РазПоЗвукуНОЧЬЮ_нисп.Text)
            ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Режим НОЧЬ")
        Else
            ДеньНочь_кн.ForeColor = Color.WhiteSmoke
            Nсработок = Byte.Parse(Настр.РазПоЗвукуДНЁМ_нисп.Text)
            ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Режим ДЕНЬ")
        End If
        PLRs.PlaySound2("Vshick", "BG")
        ' Focus returns to the clock label, as in the other button handlers.
        Focus_Out()
    End Sub

    Private Sub Nastr_кн_клк(ByVal sender As Object, ByVal e As EventArgs) Handles Nastr_кн.Click
        If Настр.Visible = True Then
            Настр.Visible = False
        Else
            Настр.Visible = True
        End If
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' Only F1 is acted on, but every key press reaching this handler restarts ТСтмр.МтлКлк_Тмр,
    ''' the same as a mouse leave does.
    ''' </summary>
    Public Sub Фест_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            If (IO.File.Exists(Application.StartupPath + "\Elvidex_OPISANIE.chm")) Then
                Открыть(Application.StartupPath + "\Elvidex_OPISANIE.chm")
                PLRs.PlaySound2("Vshick", "BG")
            Else
                MsgBox("Файла описания" & vbCrLf & Application.StartupPath + "\Elvidex_OPISANIE.chm" _
                       & vbCrLf & "не существует." & vbCrLf & "Возможно, он был удалён или перемещён пользователем.", , Application.ProductName & ":  вызов файла описания/справки")
            End If
        End If
        ТСтмр.МтлКлк_Тмр.Start()
    End Sub

    Private Sub ShowTableOt4et_кн_клк(ByVal sender As Object, ByVal e As EventArgs) Handles ShowTableOt4et_кн.Click
        Focus_Out()
        Отчёт.Show()
        Отчёт.WindowState = FormWindowState.Normal
        PLRs.PlaySound2("Vshick", "BG")
    End Sub
    Private Sub ЭлКлк_Тмр_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ЭлКлк_Тмр.Tick
        Dim t As Date = Now
        ЭлКлк_Л.Text = Format(t.Hour, "00") & ":" & Format(t.Minute, "00")
        ЭлКлкSS_Л.Text = "." & Format(t.Second, "00")
        ЭлКлкHH_Л.Text = Format(t.Hour, "00")
    End Sub

    ''' <summary>
    ''' Runs only when the retention box holds a number. Report files and folders whose names parse
    ''' as dates are removed once they are at least that many days old, and other names are skipped.
    ''' </summary>
    Private Sub УдалениеОтчётов_тмр_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles УдалениеОтчётов_тмр.Tick
        If IsNumeric(Настр.HranitOt4eti_CB.Text) Then
            Dim aFiles As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\Отчёты")
            Dim fn As String
            Dim f As System.IO.FileInfo
            Dim aDir As String
            Dim dir As System.IO.DirectoryInfo
            Dim d, d2 As Date
            For Each fn In aFiles
                f = New System.IO.FileInfo(fn)
                Try
                    ' Removing ".txt" leaves the date text, and a name that is not a date ends up
                    ' in the Catch and is skipped.
                    d = CDate(Replace(f.Name, ".txt", ""))
                Catch
                    Continue For
                End Try
                ' DateDiff counts day boundaries, so with a retention of 7 a report from 10 days
                ' ago gives 10 >= 7 and is deleted, while one from 6 days ago stays.
                If DateDiff(DateInterval.Day, d, Now) >= CDbl(Настр.HranitOt4eti_CB.Text) Then
                    Try
                        ' A file that cannot be deleted, for example one still open, is left for
                        ' the next tick.
                        f.Delete()
                    Catch
                    End Try
                End If
            Next
            Dim aDirs As String() = System.IO.Directory.GetDirectories(Application.StartupPath + "\Отчёты")
            For Each aDir In aDirs
                dir = New System.IO.DirectoryInfo(aDir)
                Try
                    d2 = CDate(dir.Name)
                Catch
                    Continue For
                End Try
                If DateDiff(DateInterval.Day, d2, Now) >= CDbl(Настр.HranitOt4eti_CB.Text) Then
                    Try
                        ' Dated folders are removed together with everything inside them.
                        My.Computer.FileSystem.DeleteDirectory(dir.ToString, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' On each key press the form reads today's report, named by the short date string, and looks
    ''' for the trial-expired phrases. On a match it stops all work, logs, plays two sounds and ends
    ''' the program.
    ''' </summary>
    Private Sub Фест_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        Dim fnDATE As String = Application.StartupPath + "\Отчёты\" & Now.Date.ToShortDateString + ".txt"
        Dim Paziciya As String = ""
        If IO.File.Exists(fnDATE) Then
            ' File number 9 is closed first so that FileOpen does not fail if it was left open by
            ' an earlier read.
            FileSystem.FileClose(9)
            FileSystem.FileOpen(9, fnDATE, OpenMode.Input)
            While (Not FileSystem.EOF(9))
                Paziciya = Trim(FileSystem.LineInput(9))
                If Paziciya.Contains("иcтёк пpoбный пeриoд") Or Paziciya.Contains("Пpoбный пeриoд paбoты пpoгpaммы зaкoнчился") Then
                    FileSystem.FileClose(9)
                    Try
                        StopAll_кн_клк(sender, e)
                        Fn_тмр.Stop()
                        ControlFn_кн.BackgroundImage = My.Resources.BttnPad
                        Me.Icon = My.Resources.Ico_32
                        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" + Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Контроль Fn  ВЫКЛючен  /иcтёк пpoбный пeриoд/")
                        TeaChana("Es ist allеs")
                        Try
                            ' WaitToComplete makes both sounds finish before End runs, and a
                            ' missing sound file is ignored.
                            My.Computer.Audio.Play(Application.StartupPath + "\SOUNDs\Sonar.wav", AudioPlayMode.WaitToComplete)
                            My.Computer.Audio.Play(Application.StartupPath + "\SOUNDs\КонтрольОстановлен.wav", AudioPlayMode.WaitToComplete)
                        Catch ex As Exception
                        End Try
                        End
                    Catch
                    End Try
                    ' Reached only if a step before End throws, so the scan stops and the file is
                    ' closed below.
                    Exit While
                End If
            End While
            FileSystem.FileClose(9)
        End If
    End Sub
    Private Sub Фест_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        ТСтмр.МтлКлк_Тмр.Start()
    End Sub
    Private Sub Свернуть_кн_клк(ByVal sender As Object, ByVal e As EventArgs) Handles Свернуть_кн.Click
        ЭлКлк_Л.Focus()
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub CloseProg_кн_клк(ByVal sender As Object, ByVal e As EventArgs) Handles CloseProg_кн.Click
        ' Close raises FormClosing, which logs the closing, and End then stops the process.
        Me.Close()
        End
    End Sub
    Private Sub Фест_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" + Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Программа ЗАКРЫТА")
    End Sub
    Public Sub Focus_Out()
        ЭлКлк_Л.Focus()
    End Sub
    ''' <summary>
    ''' Gives the trigger count for one channel row: the current mode's default, or the row's own
    ''' cell value with spaces removed, plus one at night. For example, a cell of " 1 2" becomes
    ''' "12", which returns 12 by day and 13 by night. An empty or non-numeric cell returns the
    ''' default, and at night that default is not incremented.
    ''' </summary>
    Private Function ОпределяемРазДоСработки(ByVal CurRowNo As Short)
        ' UShort lets a night cell of 255 become 256 without overflow. If the colour is neither
        ' mode colour, the value stays 0.
        Dim Recur_Doub As UShort
        If ДеньНочь_кн.ForeColor = Color.WhiteSmoke Then Recur_Doub = Byte.Parse(Настр.РазПоЗвукуДНЁМ_нисп.Text)
        If ДеньНочь_кн.ForeColor = Color.DodgerBlue Then Recur_Doub = Byte.Parse(Настр.РазПоЗвукуНОЧЬЮ_нисп.Text)
        ' An empty cell is set to "" so that Replace and TryParse work on a string.
        If Настр.СписокКаналов("СработокДоАварии", CurRowNo).Value = Nothing Then Настр.СписокКаналов("СработокДоАварии", CurRowNo).Value = ""
        Настр.СписокКаналов("СработокДоАварии", CurRowNo).Value = Replace(Настр.СписокКаналов("СработокДоАварии", CurRowNo).Value, " ", "")
        Dim CellValue As Byte
        If Byte.TryParse(Настр.СписокКаналов("СработокДоАварии", CurRowNo).Value, CellValue) Then
            ' A cleaned cell that holds a number outside 0 to 255 or with a fraction keeps the
            ' mode default.
            Recur_Doub = CellValue
            If ДеньНочь_кн.ForeColor = Color.DodgerBlue Then Recur_Doub += 1
        End If
        Return Recur_Doub
    End Function
End Class
