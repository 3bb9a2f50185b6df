Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Настр

    ''' <summary>
    ''' FnТмрИнтервал_нсп holds seconds ("0.2" to "20"); a comma becomes a point for the invariant
    ''' culture, as ИнтПереключКан_CB does for ПереключКан_тмр. A new value applies at once; text
    ''' typed on the way to one ("", "0") leaves the interval as it was.
    ''' </summary>
    Public Sub НазначитьFnTimerInterval() Handles FnТмрИнтервал_нсп.TextChanged
        Dim Сек As Double
        If Double.TryParse(Replace(FnТмрИнтервал_нсп.Text, ",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Сек) AndAlso Сек > 0 Then Фест.Fn_тмр.Interval = Сек * 1000
    End Sub

    ''' <summary>
    ''' The manual snapshot: DutyFrames given no period keeps this subject.
    ''' </summary>
    Private Sub ScreenShot_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenShot_кн.Click
        Фест.ТемаОтчёта = "Снимок вручную кнопкой"
        DutyFrames("")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' DutyFrames' snapshot, taken once the viewer it may show is up: the chosen zone (the channel
    ''' screens by default) is saved under the name its report line gives, time and subject with
    ''' empty number and channel fields, as Отчёт looks the picture up. It is written through a
    ''' file stream, whose path Mono maps like every other path here.
    ''' </summary>
    Private Sub FotoOt4et_Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotoOt4et_Tmr.Tick
        FotoOt4et_Tmr.Stop()
        Dim Область As Rectangle = SCREENs.Bounds
        If ZonaProsmotra_T4k.Checked Then Область = Prosmotr.Bounds
        If ZonaWorking_T4k.Checked Then Область = My.Computer.Screen.WorkingArea
        If ZonaWholeScreen_T4k.Checked Then Область = My.Computer.Screen.Bounds
        Dim Строка As String = Фест.ВремяОтчёта & "            " & Фест.ТемаОтчёта
        ЗаписВотчёт.ЗаписВотчётт(Строка)
        Try
            Using bmp As New Bitmap(Область.Width, Область.Height, PixelFormat.Format32bppArgb), g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(Область.Location, Point.Empty, Область.Size)
                Using Файл As FileStream = File.Create(Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000") & "\" & Replace(Строка, ":", "-") & ".png")
                    bmp.Save(Файл, ImageFormat.Png)
                End Using
            End Using
            NumberPP += 1
            KolvoSnyatuh_Lbl.Text = NumberPP - 10
        Catch
            ЗаписВотчёт.ЗаписВотчётт(Фест.ВремяОтчёта & "            Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
        End Try
        If ZonaProsmotra_T4k.Checked Then Prosmotr.Hide() : Prosmotr.Opacity = 1
        ScreenShot_кн.Image = My.Resources.Film22_16
    End Sub

    ''' <summary>
    ''' Duty snapshots are taken by Фест's минта while the box is ticked.
    ''' </summary>
    Private Sub ДелатьДежСнимки_V_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ДелатьДежСнимки_V.CheckedChanged
        Фест.минта.Enabled = ДелатьДежСнимки_V.Checked
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' These settings are read where they are used (each alarm, snapshot or report clean-up), so a
    ''' change needs only the click sound and the focus moved off.
    ''' </summary>
    Private Sub НастрФото_Изменена(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotoOt4et_V.CheckedChanged, _
FotoZatvorSnd_V.CheckedChanged, ZonaProsmotra_T4k.CheckedChanged, ZonaWorking_T4k.CheckedChanged, ZonaWholeScreen_T4k.CheckedChanged, _
ПикатьПриПредвПоЗамиранию_V.CheckedChanged, HranitOt4eti_CB.SelectedIndexChanged, KadrovOt4eta_CB.SelectedIndexChanged, СтопКадр_Л.Click
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' The thresholds are taken by the frames when control starts; a new one is given to the open
    ''' frames at once, as StartAll does.
    ''' </summary>
    Private Sub РазДоСработки_нисп_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РазДоСработкиДНЁМ_нисп.SelectedIndexChanged, РазДоСработкиНОЧЬЮ_нисп.SelectedIndexChanged
        For Each frm As Form In Application.OpenForms
            If frm.Name = "ФЗ" Then DirectCast(frm, ФЗ).ОпределяемРазДоСработки()
            If frm.Name = "ФЗД" Then DirectCast(frm, ФЗД).ОпределяемРазДоСработки()
        Next
        Focus_Out()
    End Sub

    Private Sub OpenNastrKanalov_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenNastrKanalov_кн.Click
        Tabb.SelectedTab = Каналы
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' The carrier report's snapshot, taken as Фест takes its own: from the alarm count on it is
    ''' attached to the e-mail when Прикр_Конкр_Fn_V is ticked, before it when Прикр_Предв_Fn_V is.
    ''' </summary>
    Public Sub ScreenShot(ByVal Канал As String, ByVal Раз As Integer)
        If Раз >= Byte.Parse(СработокFnДоТревоги_CB.Text) Then
            Фест.ScreenShot(Прикр_Конкр_Fn_V.Checked)
        Else
            Фест.ScreenShot(Прикр_Предв_Fn_V.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The settings window is hidden; Фест's settings button shows it again.
    ''' </summary>
    Private Sub СвернутьОбщ_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Свернуть_кн.Click
        Me.Visible = False
        PLRs.PlaySound2("Vshick", "BG")
    End Sub

    ''' <summary>
    ''' The match tolerance (Коэф_НСп) and the square side (СтопКадр_Нсп) are read by ФЗД and ФЗ on
    ''' every comparison and saved with the general settings, so a new value needs nothing more here.
    ''' </summary>
    Private Sub Коэф_НСп_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Коэф_НСп.SelectedIndexChanged, _
Коэф_НСп.TextChanged, СтопКадр_Нсп.SelectedIndexChanged, СтопКадр_Нсп.TextChanged
    End Sub

    ''' <summary>
    ''' The settings have no control for the side of the sampling square: nothing to apply.
    ''' </summary>
    Private Sub СторонаКВ_кб_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The silence threshold (0..98) shows on Фест as the thin bar between the level bars, which
    ''' are 100 px high and covered from the top: the bar covers down to the threshold.
    ''' </summary>
    Public Sub YrovenNetZvyka_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YrovenNetZvyka_CB.SelectedIndexChanged
        Dim Уровень As Integer
        If Integer.TryParse(YrovenNetZvyka_CB.Text, Уровень) Then
            Фест.ZakrYrovnaNetZvyka_PB.Height = 100 - Math.Max(0, Math.Min(100, Уровень))
        End If
    End Sub

End Class
