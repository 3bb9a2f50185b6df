' Reacts to a change in a channel's trigger counters and records photo evidence of the screen.
' ПриИзмененииКолваСработок takes a report time, a row of Настр.СписокКаналов, a channel name and
' a message. It then picks one of three outcomes: a restoration (the message contains
' ВОССТАНОВЛЕН), a warning when an LL or RR counter is non-zero but below Nсработок, or an alarm
' when a counter reaches Nсработок. Each outcome logs through ЗаписВотчёт, repaints the
' Tablo_Static board and can mark the screen via ФЗ, play sounds and add the channel to the
' SMS/e-mail lists. Photo reports call ScreenShot once per frame, and it names each PNG from the
' class-level ВремяОтчёта and ТемаОтчёта that the caller must set first.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Media
Imports System.Net.Mail

Partial Public Class Фест
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The background colour of the row's Звук cell acts as state. LimeGreen enables alarm sounds
    ''' and warning beeps, and Moccasin silences restoration announcements. For example, with
    ''' Nсработок = 3, LL = 2 and RR = 0 give a warning and a preliminary photo report. LL = 3 skips
    ''' the warning block and instead turns the LL cell OrangeRed and shows a Tomato board.
    ''' </summary>
    Private Sub ПриИзмененииКолваСработок(ByVal ВремяОтчёта As String, ByVal CurRowNo As Short, ByVal Каналл As String, ByVal Сообщ As String)
        ' Restoration is handled entirely inside this block, and the Exit Sub at its end means the
        ' warning and alarm checks below never run for it.
        If Сообщ.Contains("ВОССТАНОВЛЕН") Then
            If Настр.FotoOt4et_V.Checked Then
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Shooting
                ' Takes one frame per iteration, and a frame count of 0 skips the loop. ТемаОтчёта
                ' must be set before ScreenShot because the file name is built from it, and the
                ' frame number i keeps frames of one event from sharing a name. ScreenShot resets
                ' KolvoSnyatuh_Lbl to NumberPP - 10 on success, so after each frame the label
                ' reads that value plus one.
                For i As Integer = 1 To Int16.Parse(Настр.KadrovOt4eta_CB.Text)
                    ТемаОтчёта = i.ToString & "    " & Каналл & "    " & Сообщ
                    ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                    ' This setting decides whether ScreenShot adds the PNG path to СкриныДляEmail.
                    If Настр.Прикр_Восст_звук_V.Checked Then
                        ScreenShot(True)
                    Else
                        ScreenShot(False)
                    End If
                    Настр.KolvoSnyatuh_Lbl.Text = (Int16.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                Next
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Film22_16
            Else
                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & Каналл & "    " & Сообщ)
            End If

            ' A Moccasin background on the Звук cell silences the three restoration announcements,
            ' which otherwise play one after another.
            If Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor <> Color.FromKnownColor(KnownColor.Moccasin) Then
                PLRs.PlaySound("Весёленькая", "Wait")
                PLRs.PlaySoundCH(Настр.СписокКаналов.Item("Канал", CurRowNo).Value.ToString, "Wait")
                PLRs.PlaySound(Сообщ, "Wait")
            End If

            ' The board is closed, relabelled and resized to the label width, and only then shown
            ' again, with green marking restoration. The same sequence, with other colours, is
            ' repeated for warnings and alarms below.
            Tablo_Static.Close()
            Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & Каналл & "  " & Сообщ
            Tablo_Static.Tablo_lbl.BackColor = Color.FromArgb(192, 255, 192)
            Tablo_Static.Tablo_lbl.ForeColor = Color.FromArgb(48, 48, 48)
            Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
            ' When showing is not disabled, ПЭсерфинг_V keeps the board on top, and focus returns
            ' to Отчёт if it is open.
            If Настр.НЕпоказывать_T4k.Checked = False Then
                Tablo_Static.Show()
                If Настр.ПЭсерфинг_V.Checked Then
                    Tablo_Static.TopMost = True
                    Tablo_Static.BringToFront()
                End If
                If Отчёт.Visible Then Отчёт.Focus()
            End If
            ' The screen is marked in dark colours only when both counters are exactly 1 and Карт
            ' is 0.
            If Настр.СписокКаналов.Item("LL", CurRowNo).Value = 1 And Настр.СписокКаналов.Item("RR", CurRowNo).Value = 1 And Настр.СписокКаналов.Item("Карт", CurRowNo).Value = 0 Then ФЗ.ПометитьSCREEN(Каналл, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)

            ' Sound is switched back to LimeGreen only if the cell is not Moccasin, so a silenced
            ' channel stays silenced.
            If Настр.ВозобновлЗвукОповещ_V.Checked And (Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor <> Color.FromKnownColor(KnownColor.Moccasin)) Then Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor = Color.LimeGreen

            ' Channels are appended with a trailing slash. For example, restoring A and then B
            ' yields A/B/ and raises the count by 2.
            If Настр.смсВОССТзв_V.Checked Or Настр.emВОССТзв_V.Checked Then
                смсВОССТзв = смсВОССТзв & Каналл & "/"
                смсВОССТзвN = смсВОССТзвN + 1
            End If
            Exit Sub
        End If
        ' Any exception here, such as an empty or non-numeric LL cell, is swallowed, which also
        ' skips the DarkGray recolouring below.
        Try
            ' Warning band: LL is non-zero but below Nсработок. The board's channel name comes
            ' from row ChnlNB - 1, while the sound and Карт cells are read from CurRowNo.
            If Настр.СписокКаналов.Item("LL", CurRowNo).Value.ToString <> "0" And Int16.Parse(Настр.СписокКаналов.Item("LL", CurRowNo).Value) < Nсработок Then
                If Настр.ПикатьПриПредвПоЗвуку_V.Checked And Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor = Color.LimeGreen Then PlaySound("Pic", "Wait")
                Tablo_Static.Close()
                ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  " & Сообщ
                Tablo_Static.Tablo_lbl.BackColor = Color.FromArgb(255, 192, 128)
                Tablo_Static.Tablo_lbl.ForeColor = Color.FromArgb(48, 48, 48)
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                If Настр.НЕпоказывать_T4k.Checked = False Then
                    Tablo_Static.Show()
                    If Настр.ПЭсерфинг_V.Checked Then
                        Tablo_Static.TopMost = True
                        Tablo_Static.BringToFront()
                    End If
                    If Отчёт.Visible Then Отчёт.Focus()
                End If
                Tablo_Static.Text = ChnlName & " " & Сообщ
                ' The sand-coloured marking is applied only when Карт is 0.
                If Настр.СписокКаналов.Item("Карт", CurRowNo).Value = 0 Then ФЗ.ПометитьSCREEN(ChnlName, Color.FromArgb(255, 192, 128), Color.Black) 'Песочек занавес
            End If
            Настр.СписокКаналов.Item("LL", CurRowNo).Style.ForeColor = Color.DarkGray
        Catch ex As Exception
        End Try

        Try
            ' Same warning check for the RR counter; if both counters qualify, this board replaces
            ' the LL one.
            If Настр.СписокКаналов.Item("RR", CurRowNo).Value.ToString <> "0" And Int16.Parse(Настр.СписокКаналов.Item("RR", CurRowNo).Value) < Nсработок Then
                If Настр.ПикатьПриПредвПоЗвуку_V.Checked And Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor = Color.LimeGreen Then PlaySound("Pic", "Wait")
                Tablo_Static.Close()
                ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
                Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  " & Сообщ
                Tablo_Static.Tablo_lbl.BackColor = Color.FromArgb(255, 192, 128)
                Tablo_Static.Tablo_lbl.ForeColor = Color.FromArgb(48, 48, 48)
                Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
                If Настр.НЕпоказывать_T4k.Checked = False Then
                    Tablo_Static.Show()
                    If Настр.ПЭсерфинг_V.Checked Then
                        Tablo_Static.TopMost = True
                        Tablo_Static.BringToFront()
                    End If
                    If Отчёт.Visible Then Отчёт.Focus()
                End If
                Tablo_Static.Text = ChnlName & " " & Сообщ
                If Настр.СписокКаналов.Item("Карт", CurRowNo).Value = 0 Then ФЗ.ПометитьSCREEN(ChnlName, Color.FromArgb(255, 192, 128), Color.Black) 'Песочек занавес
            End If
            Настр.СписокКаналов.Item("RR", CurRowNo).Style.ForeColor = Color.DarkGray
        Catch ex As Exception
        End Try

        ' VB's And binds tighter than Or, so this reads as (LL warning) Or (RR warning). And and
        ' Or evaluate both operands, so both cells must parse as Int16 here. This line is outside
        ' any Try, so a parse failure propagates to the caller.
        If Настр.СписокКаналов.Item("LL", CurRowNo).Value.ToString <> "0" And Int16.Parse(Настр.СписокКаналов.Item("LL", CurRowNo).Value) < Nсработок Or Настр.СписокКаналов.Item("RR", CurRowNo).Value.ToString <> "0" And Int16.Parse(Настр.СписокКаналов.Item("RR", CurRowNo).Value) < Nсработок Then
            ' Preliminary photo report, with attachment controlled by Прикр_Предв_звук_V.
            If Настр.FotoOt4et_V.Checked Then
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Shooting
                For i As Integer = 1 To Int16.Parse(Настр.KadrovOt4eta_CB.Text)
                    ТемаОтчёта = i.ToString & "    " & Каналл & "    " & Сообщ
                    ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                    If Настр.Прикр_Предв_звук_V.Checked Then
                        ScreenShot(True)
                    Else
                        ScreenShot(False)
                    End If
                    Настр.KolvoSnyatuh_Lbl.Text = (Int16.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                Next
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Film22_16
            Else
                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & Каналл & "    " & Сообщ)
            End If
        End If
        ' Alarm band: the counter has reached Nсработок. OrangeRed overrides the DarkGray set in
        ' the warning block, and the board turns Tomato.
        If Int16.Parse(Настр.СписокКаналов.Item("LL", CurRowNo).Value) >= Nсработок Then
            Настр.СписокКаналов.Item("LL", CurRowNo).Style.ForeColor = Color.OrangeRed
            Tablo_Static.Close()
            ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
            Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  " & Сообщ
            Tablo_Static.Tablo_lbl.BackColor = Color.Tomato
            Tablo_Static.Tablo_lbl.ForeColor = Color.FromArgb(48, 48, 48)
            Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
            If Настр.НЕпоказывать_T4k.Checked = False Then
                Tablo_Static.Show()
                If Настр.ПЭсерфинг_V.Checked Then
                    Tablo_Static.TopMost = True
                    Tablo_Static.BringToFront()
                End If
                If Отчёт.Visible Then Отчёт.Focus()
            End If
            Tablo_Static.Text = ChnlName & " " & Сообщ
            If Настр.СписокКаналов.Item("Карт", CurRowNo).Value = 0 Then ФЗ.ПометитьSCREEN(ChnlName, Color.Tomato, Color.Black) 'Красный занавес
        End If

        ' RR alarm; if LL also alarmed, this board replaces the LL one.
        If Int16.Parse(Настр.СписокКаналов.Item("RR", CurRowNo).Value) >= Nсработок Then
            Настр.СписокКаналов.Item("RR", CurRowNo).Style.ForeColor = Color.OrangeRed
            Tablo_Static.Close()
            ChnlName = Настр.СписокКаналов.Item("Канал", ChnlNB - 1).Value
            Tablo_Static.Tablo_lbl.Text = ВремяОтчёта & "    " & ChnlName & "  " & Сообщ
            Tablo_Static.Tablo_lbl.BackColor = Color.Tomato
            Tablo_Static.Tablo_lbl.ForeColor = Color.FromArgb(48, 48, 48)
            Tablo_Static.Width = Tablo_Static.Tablo_lbl.Width
            If Настр.НЕпоказывать_T4k.Checked = False Then
                Tablo_Static.Show()
                If Настр.ПЭсерфинг_V.Checked Then
                    Tablo_Static.TopMost = True
                    Tablo_Static.BringToFront()
                End If
                If Отчёт.Visible Then Отчёт.Focus()
            End If
            Tablo_Static.Text = ChnlName & "  " & Сообщ
            If Настр.СписокКаналов.Item("Карт", CurRowNo).Value = 0 Then ФЗ.ПометитьSCREEN(ChnlName, Color.Tomato, Color.FromArgb(48, 48, 48)) 'Красный занавес
        End If

        ' Takes a single photo report per event, even when both counters alarm.
        If Int16.Parse(Настр.СписокКаналов.Item("LL", CurRowNo).Value) >= Nсработок Or Int16.Parse(Настр.СписокКаналов.Item("RR", CurRowNo).Value) >= Nсработок Then
            If Настр.FotoOt4et_V.Checked Then
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Shooting
                For i As Integer = 1 To Int16.Parse(Настр.KadrovOt4eta_CB.Text)
                    ТемаОтчёта = i.ToString & "    " & Каналл & "    " & Сообщ
                    ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "    " & ТемаОтчёта)
                    If Настр.Прикр_Конкр_звук_V.Checked Then
                        ScreenShot(True)
                    Else
                        ScreenShot(False)
                    End If
                    Настр.KolvoSnyatuh_Lbl.Text = (Int16.Parse(Настр.KolvoSnyatuh_Lbl.Text) + 1).ToString
                Next
                Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Film22_16
            Else
                ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & Каналл & "    " & Сообщ)
            End If

            If Настр.смсНЕТзв_V.Checked Or Настр.emНЕТзв_V.Checked Then
                Dim РазПоЗвуку As UInt16
                ' ДеньНочь_кн drawn in DodgerBlue means night mode; otherwise the day threshold
                ' applies.
                If ДеньНочь_кн.ForeColor <> Color.DodgerBlue Then
                    РазПоЗвуку = UInt16.Parse(Настр.РазПоЗвукуДНЁМ_нисп.Text) 'День
                Else
                    РазПоЗвуку = UInt16.Parse(Настр.РазПоЗвукуНОЧЬЮ_нисп.Text) 'ночь
                End If

                ' The channel is queued only when a counter equals the threshold or 6 exactly, so
                ' a rising counter is queued at those steps rather than on every alarm. For
                ' example, with a threshold of 4, counts 4 and 6 queue and 5 does not.
                If (Настр.СписокКаналов.Item("LL", CurRowNo).Value = РазПоЗвуку Or Настр.СписокКаналов.Item("LL", CurRowNo).Value = 6) Or (Настр.СписокКаналов.Item("RR", CurRowNo).Value = РазПоЗвуку Or Настр.СписокКаналов.Item("RR", CurRowNo).Value = 6) Then
                    смсНЕТзв = смсНЕТзв & Каналл & "/"
                    смсНЕТзвN = смсНЕТзвN + 1
                End If
            End If


            ' Alarm sounds play only for channels whose Звук cell is LimeGreen.
            If Настр.СписокКаналов.Item("Звук", CurRowNo).Style.BackColor = Color.LimeGreen Then
                PlaySound("Trevoga", "Wait")
                PLRs.PlaySoundF(Настр.СписокКаналов.Item("Канал", CurRowNo).Value.ToString, "CHANNELs")

                ' The bare Нет ЗВУКА test must come last, since it also matches the L and R
                ' messages.
                If Сообщ.Contains("Нет ЗВУКА L") Then
                    PlaySound("НетЗвукаL", "Wait")
                ElseIf Сообщ.Contains("Нет ЗВУКА R") Then
                    PlaySound("НетЗвукаR", "Wait")
                ElseIf Сообщ.Contains("Нет ЗВУКА") Then
                    PlaySound("НетЗвука", "Wait")
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Captures the area of ФотоКартКан to a PNG in an Отчёты\dd.MM.yyyy folder beside the
    ''' executable, creating that day's folder on first use.
    ''' </summary>
    Public Sub ScreenShot(ByVal Прикреплять As Boolean)
        Dim s As String = Application.StartupPath & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        If Not Directory.Exists(s) Then Directory.CreateDirectory(s)
        ' The control's Bounds are passed directly to CopyFromScreen as screen coordinates.
        Dim Область As Rectangle = ФотоКартКан.Bounds
        Dim g As Graphics = Nothing
        Dim bmp As Bitmap = Nothing
        Try
            bmp = New Bitmap(Область.Width, Область.Height, PixelFormat.Format32bppArgb)
            g = Graphics.FromImage(bmp)
            ' Builds a 32-bit ARGB bitmap of the area's size and copies the screen pixels in at
            ' its origin.
            g.CopyFromScreen(Область.X, Область.Y, 0, 0, Область.Size, CopyPixelOperation.SourceCopy)
            ' Colons in the time become hyphens, since Windows file names cannot contain them. For
            ' example, 14:05:33 becomes 14-05-33, followed by four spaces, the topic and .png.
            bmp.Save(Replace(s & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png", "\", IO.Path.DirectorySeparatorChar))
            ' Only successfully saved files reach СкриныДляEmail, because a failed Save jumps to
            ' Catch first.
            If Прикреплять Then СкриныДляEmail.Add(s & "\" & Replace(ВремяОтчёта, ":", "-") & "    " & ТемаОтчёта & ".png")
        Catch
            ЗаписВотчёт.ЗаписВотчётт(ВремяОтчёта & "        " & НазвКанала_Л.Text & "    Возможно, неверное название снимка экрана или ошибка захвата кадра фотоотчёта.")
            ' Exit Sub still runs Finally, so the graphics and bitmap are released, but the label
            ' reset, icon restore and shutter sound are skipped.
            Exit Sub
        Finally
            If g IsNot Nothing Then g.Dispose()
            If bmp IsNot Nothing Then bmp.Dispose()
        End Try
        Настр.KolvoSnyatuh_Lbl.Text = Настр.NumberPP - 10
        Настр.ScreenShot_кн.Image = Global.ObviLin.My.Resources.Resources.Film22_16
        ' The shutter sound plays only in day mode, using the same DodgerBlue night test as the
        ' thresholds.
        If Настр.FotoZatvorSnd_V.Checked And (ДеньНочь_кн.ForeColor <> Color.DodgerBlue) Then
            PLRs.PlaySound2("Zatvor", "BG")
        End If

    End Sub

End Class
