Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Настр

    ''' <summary>
    ''' FnТмрИнтервал_нсп holds seconds ("0.2" to "20"); the point becomes the comma of the Russian
    ''' culture, as ИнтПереключКан_CB does for ПереключКан_тмр.
    ''' </summary>
    Public Sub НазначитьFnTimerInterval()
        Фест.Fn_тмр.Interval = Double.Parse(Replace(FnТмрИнтервал_нсп.Text, ".", ",")) * 1000
    End Sub

    ''' <summary>
    ''' The carrier report's snapshot of the ФотоКартКан area, named from Фест's report time and
    ''' topic. From the alarm count on it is attached to the e-mail when Прикр_Конкр_Fn_V is ticked,
    ''' before it when Прикр_Предв_Fn_V is.
    ''' </summary>
    Public Sub ScreenShot(ByVal Канал As String, ByVal Раз As Integer)
        Dim s As String = Application.StartupPath & "\Отчёты\" & Now.ToShortDateString
        If Not Directory.Exists(s) Then Directory.CreateDirectory(s)
        Dim Область As Rectangle = ФотоКартКан.Bounds
        Dim Файл As String = s & "\" & Replace(Фест.ВремяОтчёта, ":", "-") & "    " & Фест.ТемаОтчёта & ".png"
        Try
            Dim bmp As New Bitmap(Область.Width, Область.Height, PixelFormat.Format32bppArgb)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(Область.X, Область.Y, 0, 0, Область.Size, CopyPixelOperation.SourceCopy)
            bmp.Save(Файл)
            If Раз >= Byte.Parse(СработокFnДоТревоги_CB.Text) Then
                If Прикр_Конкр_Fn_V.Checked Then Фест.СкриныДляEmail.Add(Файл)
            ElseIf Прикр_Предв_Fn_V.Checked Then
                Фест.СкриныДляEmail.Add(Файл)
            End If
        Catch
            ЗаписВотчёт.ЗаписВотчётт(Фест.ВремяОтчёта & "        " & Канал & "    Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
            Exit Sub
        End Try
        KolvoSnyatuh_Lbl.Text = NumberPP - 10
        ScreenShot_кн.Image = My.Resources.Film22_16
        If FotoZatvorSnd_V.Checked And (Фест.ДеньНочь_кн.ForeColor <> Color.DodgerBlue) Then
            PLRs.PlaySound2("Zatvor", "BG")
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
    ''' The match tolerance is read from Коэф_НСп by ФЗД and ФЗ on every comparison and saved with
    ''' the general settings, so a new value needs nothing more here.
    ''' </summary>
    Private Sub Коэф_НСп_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    Public Sub YrovenNetZvyka_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Уровень As Integer
        If Integer.TryParse(YrovenNetZvyka_CB.Text, Уровень) Then
            Фест.ZakrYrovnaNetZvyka_PB.Height = 100 - Math.Max(0, Math.Min(100, Уровень))
        End If
    End Sub

End Class
