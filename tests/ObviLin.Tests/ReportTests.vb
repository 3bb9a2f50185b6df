Imports System.Reflection

''' <summary>Raises the program's own private handlers and protected On... methods, as the events would.</summary>
Public Module Вызов
    Public Function Выз(ByVal объект As Object, ByVal имя As String, ParamArray арг() As Object) As Object
        Dim м = объект.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
            First(Function(x) x.Name = имя AndAlso x.GetParameters().Length = арг.Length)
        Return м.Invoke(объект, арг)
    End Function

    Public ReadOnly Property ИниОтчёта As String
        Get
            Return Path.Combine(Ui.Папка, "Настройки", "НастрОтчёта.ini")
        End Get
    End Property
End Module

<Collection("UI")>
Public Class ReportTests
    Private Shared ReadOnly Снимок As String = Ui.Папка & "\Отчёты\02.01.2001\08-10-10    1    Первый    Замёрз КОНКРЕТНО 1 раз.png"

    Private Shared Function Видимые(ByVal ф As ObviLin.Отчёт) As String()
        Return ф.Tabl_Ot4et.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells("Время").Value)).ToArray()
    End Function

    Private Shared Sub Нажать(ByVal список As ComboBox, ByVal пункт As String)
        Выз(список, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        список.SelectedItem = пункт
    End Sub

    <Fact>
    Public Sub AnotherDateShowsRowsThatFilterColourTimeAndPreview()
        Dim папка = Path.Combine(Ui.Папка, "Отчёты")
        Directory.CreateDirectory(Path.Combine(папка, "02.01.2001"))
        File.WriteAllLines(Path.Combine(папка, "02.01.2001.txt"), {"08:00:00            Программа ОТКРЫТА",
            "08:10:00    пр    Первый    Замёрз 1 раз", "08:10:10    1    Первый    Замёрз КОНКРЕТНО 1 раз",
            "08:12:00    О    Первый    ОТТАЯЛ", "09:00:05    пр    Второй    нет Fn предв", "09:00:10    1    Второй    нет Fn 1 раз", "09:03:00    В    Второй    Fn восстановлена"})
        Using б As New Bitmap(8, 8) : б.Save(Снимок.Replace("\", "/")) : End Using
        File.Delete(ИниОтчёта)
        Dim ф As ObviLin.Отчёт = Nothing
        Ui.Run(Sub()
                   ф = New ObviLin.Отчёт()
                   ф.Show()
                   ф.PickDate_Clndr.SetDate(New Date(2001, 1, 2))
                   Assert.Equal("02.01.2001", ф.AnotherDate_Lbl.Text)
                   ' The refresh button reloads the date on show.
                   ф.ОбновитьТаблицу_кн.PerformClick()
                   Assert.Equal("08:00:00", Видимые(ф)(0))
                   Assert.Equal(7, Видимые(ф).Length)
                   Assert.Equal(Color.OrangeRed, ф.Tabl_Ot4et("Событие", 2).Style.BackColor)
                   Assert.Equal(Color.Aquamarine, ф.Tabl_Ot4et("Событие", 3).Style.BackColor)

                   Нажать(ф.Kanal_CB, "Второй")
                   Assert.Equal({"09:00:05", "09:00:10", "09:03:00"}, Видимые(ф))
                   Нажать(ф.Sobitie_CB, "нет Fn")
                   Assert.Equal({"09:00:10"}, Видимые(ф))
                   ' With every row filtered out there is no current row for Delete to remove.
                   Нажать(ф.Kanal_CB, "Первый")
                   Assert.Empty(Видимые(ф))
                   Выз(ф, "Tabl_Ot4et_KeyDown", ф.Tabl_Ot4et, New KeyEventArgs(Keys.Delete))
                   Нажать(ф.Kanal_CB, "ВСЕ каналы")
                   Нажать(ф.Sobitie_CB, "Замёрз КОНКРЕТНО  &  нет Fn")
                   Assert.Equal({"08:10:10", "09:00:05", "09:00:10"}, Видимые(ф))
                   ф.VseStroki_кн.PerformClick()
                   Выз(ф.СкрытьНеконкретные_ЛКн, "OnClick", EventArgs.Empty)
                   Выз(Элемент(Of Control)(ф, "СкрытьДействия_ЛКн"), "OnClick", EventArgs.Empty)
                   Assert.Equal({"08:10:10", "08:12:00", "09:00:10", "09:03:00"}, Видимые(ф))

                   ф.Tabl_Ot4et.ClearSelection()
                   ф.Tabl_Ot4et("Событие", 5).Selected = True
                   ф.Tabl_Ot4et("Событие", 6).Selected = True
                   Выз(ф.DlitAvarii_lbl, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.Equal("00:02:50", ф.DlitAvarii_lbl.Text)

                   ' Other tests' lines in today's file must not send the form back to today.
                   ф.ОбновлОтчёта_тмр.Stop()
                   ф.Tabl_Ot4et.CurrentCell = ф.Tabl_Ot4et("Событие", 2)
               End Sub)
        Ui.Pump(300)
        Ui.Run(Sub()
                   Assert.Equal(Снимок, ф.PB.ImageLocation)
                   Assert.True(ф.PB.Visible)
                   ф.НаПЭ_V.Checked = True
                   Assert.Equal(Снимок, ObviLin.My.MyProject.Forms.SCREENs.Duty_PB.ImageLocation)
                   Assert.Equal(Снимок, ObviLin.My.MyProject.Forms.Prosmotr.PictBox_PB.ImageLocation)
                   ф.НаПЭ_V.Checked = False
                   ф.Close() : ф.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TodaysReportRefreshesByItself()
        File.Delete(ИниОтчёта)
        ObviLin.ЗаписВотчёт.ЗаписВотчётт("23:59:57            Программа ОТКРЫТА")
        Dim строка = "23:59:58            автообновление " & Guid.NewGuid().ToString()
        Ui.Run(Sub()
                   Dim ф As New ObviLin.Отчёт()
                   ф.Show()
                   Assert.Equal("Сегодня", ф.AnotherDate_Lbl.Text)
                   Выз(ф, "ОбновлОтчёта_тмр_Tick", ф, EventArgs.Empty)
                   ObviLin.ЗаписВотчёт.ЗаписВотчётт(строка)
                   File.SetLastWriteTime(Ui.ОтчётСегодня, DateTime.Now.AddMinutes(1))
                   Выз(ф, "ОбновлОтчёта_тмр_Tick", ф, EventArgs.Empty)
                   Assert.Equal(строка.Substring(20), ф.Tabl_Ot4et("Событие", ф.Tabl_Ot4et.RowCount - 1).Value)
                   ф.Close() : ф.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowSettingsAreSavedAndReadBack()
        Ui.Run(Sub()
                   Dim ф As New ObviLin.Отчёт()
                   ф.Show()
                   ф.Location = New Point(234, 123) : ф.Height = 500 : ф.Width += 4
                   Dim ширина = ф.Width
                   ф.Kanal_CB.Text = "Первый" : ф.Sobitie_CB.Text = "ОТТАЯЛ"
                   ф.ИспБыстрПросмотр_V.Checked = False : ф.АвтоОбновлТаблОтчёта_V.Checked = False
                   ф.SaveNastrOt4eta_кн.PerformClick()
                   ф.Close() : ф.Dispose()
                   Dim н As New ObviLin.Отчёт()
                   н.Show()
                   Assert.Equal(New Point(234, 123), н.Location)
                   Assert.Equal({ширина, 500}, {н.Width, н.Height})
                   Assert.Equal("Первый", н.Kanal_CB.Text)
                   Assert.Equal("ОТТАЯЛ", н.Sobitie_CB.Text)
                   Assert.False(н.ИспБыстрПросмотр_V.Checked)
                   Assert.False(н.АвтоОбновлТаблОтчёта_V.Checked)
                   н.Close() : н.Dispose()
               End Sub)
        File.Delete(ИниОтчёта)
    End Sub

    <Fact>
    Public Sub MinimiseAndTrayGoThroughShowWindow()
        File.Delete(ИниОтчёта)
        Dim ф As ObviLin.Отчёт = Nothing
        Ui.Run(Sub()
                   ф = New ObviLin.Отчёт()
                   ф.Show()
               End Sub)
        Ui.Pump(300)
        Ui.Run(Sub() Элемент(Of Button)(ф, "Svernut_кн").PerformClick())
        Ui.Pump(300)
        Ui.Run(Sub()
                   Assert.Equal(FormWindowState.Minimized, ф.WindowState)
                   Элемент(Of Button)(ф, "ToTray_кн").PerformClick()
                   Assert.False(ф.Visible)
                   Assert.True(ф.NotifyIconn.Visible)
                   Выз(ф, "NotifyIconn_клк", ф.NotifyIconn, EventArgs.Empty)
               End Sub)
        Ui.Pump(300)
        Ui.Run(Sub()
                   Assert.True(ф.Visible)
                   Assert.False(ф.NotifyIconn.Visible)
                   Assert.Equal(FormWindowState.Normal, ф.WindowState)
                   ф.Close() : ф.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub OldReportsAreDeletedAfterTheirDays()
        Dim папка = Path.Combine(Ui.Папка, "Отчёты")
        Dim старый = Path.Combine(папка, DateTime.Today.AddDays(-20).ToString("dd.MM.yyyy"))
        Dim свежий = Path.Combine(папка, DateTime.Today.AddDays(-3).ToString("dd.MM.yyyy"))
        For Each п In {старый, свежий}
            Directory.CreateDirectory(п)
            File.WriteAllText(Path.Combine(п, "снимок.png"), "")
            File.WriteAllText(п & ".txt", "")
        Next
        File.WriteAllText(Path.Combine(папка, "заметки.txt"), "")
        Ui.Run(Sub()
                   Dim хранить = ObviLin.My.MyProject.Forms.Настр.HranitOt4eti_CB
                   Dim было = хранить.Text
                   хранить.Text = "--"
                   Выз(ObviLin.My.MyProject.Forms.Фест, "УдалениеОтчётов_тмр_Tick", Nothing, EventArgs.Empty)
                   Assert.True(File.Exists(старый & ".txt"))
                   хранить.Text = "14"
                   Выз(ObviLin.My.MyProject.Forms.Фест, "УдалениеОтчётов_тмр_Tick", Nothing, EventArgs.Empty)
                   хранить.Text = было
               End Sub)
        Assert.False(File.Exists(старый & ".txt"))
        Assert.False(Directory.Exists(старый))
        Assert.True(File.Exists(свежий & ".txt"))
        Assert.True(File.Exists(Path.Combine(свежий, "снимок.png")))
        Assert.True(File.Exists(Path.Combine(папка, "заметки.txt")))
    End Sub
End Class
