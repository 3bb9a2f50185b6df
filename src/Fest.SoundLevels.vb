Partial Public Class Фест
    Inherits System.Windows.Forms.Form




    Private ChnlNB As Integer

    Private Sub LR_тмр_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_тмр.Tick 'проверяем на прерывистость звука
        'проверяем на прерывистость звука
        Dim ChnlRow As Int16
        Dim VUDataL As Integer = 0
        Dim VUDataR As Integer = 0
        Dim arrVUData(512) As Integer
        player.GetVUData(VUDataL, VUDataR) 'VUDataL - значение громкости левого канала. VUDataR - правого


        ' The text must parse as a nonzero Int16. It is read again on every tick, so edits take
        ' effect immediately.
        Dim ПорогОптвОтчётов As Int16 = Int16.Parse(Настр.Отчётов_CB.Text) 'порог сработок - после каходого порога формируется отчет

        ' ChnlNB counts from 1 and the grid rows from 0.
        ChnlRow = ChnlNB - 1 'нижняя графа в таблице начинается с 0

        If VUDataL < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) Then 'left
            S4radioL += 1
            ' Integer division scales the bar to the ticks left before a report. With a threshold
            ' of 20 and 5 silent ticks the height is 100 - 500 \ 20 = 75. A threshold of 0 throws
            ' here.
            LR_S4_Zakr_L_PB.Height = 100 - S4radioL * 100 \ ПорогОптвОтчётов
            If (S4radioL > ПорогОптвОтчётов) Then
                Настр.СписокКаналов.Item("LL", ChnlRow).Value = Int16.Parse(Настр.СписокКаналов.Item("LL", ChnlRow).Value + 1)
            End If
        Else 'звук норм
            S4radioL = 0
            LR_S4_Zakr_L_PB.Height = 100
        End If

        If VUDataR < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) Then 'right
            S4radioR += 1
            LR_S4_Zakr_R_PB.Height = 100 - S4radioR * 100 \ ПорогОптвОтчётов
            If (S4radioR > ПорогОптвОтчётов) Then
                Настр.СписокКаналов.Item("RR", ChnlRow).Value = Int16.Parse(Настр.СписокКаналов.Item("RR", ChnlRow).Value + 1)
            End If
        Else 'звук норм
            S4radioR = 0
            LR_S4_Zakr_R_PB.Height = 100
        End If


        ' Both sides are silent past the threshold. This gives one combined report and resets both
        ' counters. The text shows only the LL count.
        If VUDataL < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) And VUDataR < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) And S4radioL > ПорогОптвОтчётов And S4radioR > ПорогОптвОтчётов Then
            LR_тмр.Stop()
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
            ПриИзмененииКолваСработок(ВремяОтчёта, ChnlRow, ChnlName, "Нет ЗВУКА" + "  " + Настр.СписокКаналов.Item("LL", ChnlRow).Value.ToString + " раз")
            S4radioL = 0
            S4radioR = 0
            Zv_lbl.Text = "00"

            If (Pause_grey_bttn.Visible = True) Then 'переключение на след канал
                ' 1227 is &H4CB. Nothing passed as the UInt32 lParam arrives as 0.
                Dim HexStr_0 As Integer = 1227 'hex 04cb команда (след канал)
                Dim result As Integer = SendMessageA(hBhWnd, WM_BHCMD, HexStr_0, Nothing)
                ПереключКан_тмр.Start() 'после первого отчета интервалы увеличиваются
            End If
        Else
            ' Only one side is silent. Both counters start again, as above, so the next channel is
            ' measured from zero and a silence of both sides gives the combined report.
            If VUDataL < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) AndAlso S4radioL > ПорогОптвОтчётов Then 'левый сработал по уровню
                LR_тмр.Stop()
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ПриИзмененииКолваСработок(ВремяОтчёта, ChnlRow, ChnlName, "Нет ЗВУКА L" + "  " + Настр.СписокКаналов.Item("LL", ChnlRow).Value.ToString + " раз")
                S4radioL = 0 : S4radioR = 0
                If (Pause_grey_bttn.Visible = True) Then 'переключение на след канал
                    Dim HexStr_0 As Integer = 1227 'hex 04cb команда (след канал)
                    Dim result As Integer = SendMessageA(hBhWnd, WM_BHCMD, HexStr_0, Nothing)
                    ПереключКан_тмр.Start() 'после первого отчета интервалы увеличиваются
                End If
            End If
            If VUDataR < Int32.Parse(Настр.YrovenNetZvyka_CB.Text) AndAlso S4radioR > ПорогОптвОтчётов Then 'правый сработал по уровню
                LR_тмр.Stop()
                ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
                ПриИзмененииКолваСработок(ВремяОтчёта, ChnlRow, ChnlName, "Нет ЗВУКА R" + "  " + Настр.СписокКаналов.Item("RR", ChnlRow).Value.ToString + " раз")
                S4radioL = 0 : S4radioR = 0
                If (Pause_grey_bttn.Visible = True) Then 'переключение на след канал
                    Dim HexStr_0 As Integer = 1227 'hex 04cb команда (след канал)
                    Dim result As Integer = SendMessageA(hBhWnd, WM_BHCMD, HexStr_0, Nothing)
                    ПереключКан_тмр.Start() 'после первого отчета интервалы увеличиваются
                End If
            End If
        End If

        ' A level exactly equal to the threshold is neither silent (the checks above use <) nor
        ' sound here. It still resets the silence counters above but does not count as sound.
        If VUDataL > Int32.Parse(Настр.YrovenNetZvyka_CB.Text) And VUDataR > Int32.Parse(Настр.YrovenNetZvyka_CB.Text) Then
            If (Настр.СписокКаналов.Item("Карт", ChnlRow).Value = 0) Then 'если карты нет - убрать все метки
                ФЗ.ПометитьSCREEN(ChnlName, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)
            End If
            If (Настр.СписокКаналов.Item("LL", ChnlRow).Value = 1 And Настр.СписокКаналов.Item("RR", ChnlRow).Value = 1 And Настр.СписокКаналов.Item("Карт", ChnlRow).Value = 0) Then 'если карты нет - убрать все метки
                ФЗ.ПометитьSCREEN(ChnlName, Color.FromArgb(255, 48, 48, 48), Color.Gainsboro)
            End If

            S4звукЕсть += 1
            ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")

            ' S4звукЕсть is reset only here, so two ticks with sound on both sides are needed.
            ' They do not have to be consecutive.
            If S4звукЕсть >= 2 Then '2 раза обнуляем общий счетчик. Все каналы в норме
                ' "Restored" is reported only if the channel had reached Nсработок silent counts
                ' on either side.
                If Настр.СписокКаналов.Item("LL", ChnlRow).Value >= Nсработок Or Настр.СписокКаналов.Item("RR", ChnlRow).Value >= Nсработок Then
                    Me.BringToFront()
                    ПриИзмененииКолваСработок(ВремяОтчёта, ChnlRow, ChnlName, "Звук ВОССТАНОВЛЕН")
                End If

                Настр.СписокКаналов.Item("LL", ChnlRow).Value = 0
                Настр.СписокКаналов.Item("RR", ChnlRow).Value = 0
                S4звукЕсть = 0
                S4radioL = 0
                S4radioR = 0


                If (Pause_grey_bttn.Visible = True) Then
                    Dim HexStr_0 As Integer = 1227 'hex 04cb команда (след канал)
                    Dim result As Integer = SendMessageA(hBhWnd, WM_BHCMD, HexStr_0, Nothing)
                    LR_тмр.Stop()
                    ПереключКан_тмр.Start() 'переключение на след канал
                End If


                ' After switching channel the sub leaves before the label update below.
                If Pause_grey_bttn.Visible Then Exit Sub
            End If


        End If

        ' Shows the remaining silent ticks of the worse side in tens. A threshold of 50 with a
        ' counter of 23 gives 27 \ 10 = 2.
        If S4radioL > S4radioR Then Zv_lbl.Text = (ПорогОптвОтчётов - S4radioL) \ CType(10.ToString, Long) Else Zv_lbl.Text = (ПорогОптвОтчётов - S4radioR) \ CType(10.ToString, Long)

    End Sub


End Class
