Partial Public Class Фест

    ''' <summary>
    ''' The same sounds as the settings form plays: "BG" in the background, "Wait" until the end.
    ''' </summary>
    Public Sub PlaySound(ByVal SoundName As String, ByVal Sposob As String)
        Настр.PlaySound(SoundName, Sposob)
    End Sub

    ''' <summary>
    ''' Listening through the loudspeakers on or off: the output volume only, so the levels the
    ''' sound control measures stay as they are.
    ''' </summary>
    Private Sub GromkProsl_Bttn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GromkProsl_Bttn.Click
        SoundOnOff_V.Checked = Not SoundOnOff_V.Checked
        If SoundOnOff_V.Checked Then player.SetMasterVolume(100, 100) Else player.SetMasterVolume(0, 0)
        GromkProsl_Bttn.Image = If(SoundOnOff_V.Checked, My.Resources.SoundOn, My.Resources.SoundOff)
        PLRs.PlaySound2("Pock", "BG")
        Focus_Out()
    End Sub

    Private Sub PlaySOUNDs_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PlaySOUNDs_кн.Click
        PlayerSTART()
        Focus_Out()
    End Sub

    Private Sub StopSound_кн_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StopSound_кн.Click
        player.Close()
        Focus_Out()
    End Sub

    ''' <summary>
    ''' The icon belongs to the service panel; a click hides the panel, as a click on the clock does.
    ''' </summary>
    Private Sub MTLicon_PB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MTLicon_PB.Click
        ЭлКлк_Л_MouseClick(sender, Nothing)
    End Sub

    ''' <summary>
    ''' The panel comes to the front under the mouse, as the channel screens go to the back.
    ''' </summary>
    Private Sub Фест_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter, Me.MouseHover
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' The four strips frame the panel, as on the other forms.
    ''' </summary>
    Private Sub Фест_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        age_LL.SetBounds(0, 0, 1, Height) : age_RR.SetBounds(Width - 1, 0, 1, Height)
        age_TT.SetBounds(0, 0, Width, 1) : age_BB.SetBounds(0, Height - 1, Width, 1)
        age_TT.BringToFront() : age_RR.BringToFront() : age_BB.BringToFront() : age_LL.BringToFront()
    End Sub

    ''' <summary>
    ''' A click takes the message away, as the panel starts without one.
    ''' </summary>
    Private Sub Tablo1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tablo1.Click
        Tablo1.Text = ""
        Tablo1.Visible = False
    End Sub

    ''' <summary>
    ''' The indicator runs along the panel while control goes on; after a stop it is cleared and the
    ''' timer stops.
    ''' </summary>
    Private Sub TimerInd_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerInd.Tick
        If КонтрольКартВедётся Then
            ИндТаймера_PB.Width = (ИндТаймера_PB.Width + 2) Mod Width
        Else
            ИндТаймера_PB.Width = 0
            TimerInd.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Counts мин ticks down to the next duty snapshot; the period, 2 or 5 minutes, is read from
    ''' the settings at each snapshot.
    ''' </summary>
    Private Sub минта_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles минта.Tick
        мин -= 1
        If мин > 0 Then Exit Sub
        Dim Минут As String = If(Настр.ДежСнимки_2мин_тчк.Checked, "2", "5")
        мин = CUInt(Минут) * 60000 \ минта.Interval
        Настр.DutyFrames(Минут)
    End Sub

    ''' <summary>
    ''' Control of a channel is off from its Откл time ("HH:mm") to its Вкл time, as the frames'
    ''' schedules switch it; such a row gets an OrangeRed Вкл cell, which Fn_тмр_Tick skips. Rows
    ''' without both times, or with equal times, are always on. The clock label sets its text while
    ''' the form is still being made, before there is a channel list to mark.
    ''' </summary>
    Public Sub ПровВремениВклОтклКонтроляРст(ByVal sender As Object)
        If Not Created Then Exit Sub
        Dim Сейчас As String = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00")
        For J As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1
            Dim Вкл As String = "" & Настр.СписокКаналов("Вкл", J).Value
            Dim Откл As String = "" & Настр.СписокКаналов("Откл", J).Value
            Dim Выключен As Boolean = False
            If Вкл <> "" And Откл <> "" Then
                If Откл < Вкл Then
                    Выключен = Сейчас >= Откл And Сейчас < Вкл
                ElseIf Откл > Вкл Then
                    Выключен = Сейчас >= Откл Or Сейчас < Вкл
                End If
            End If
            Настр.СписокКаналов("Вкл", J).Style.ForeColor = If(Выключен, Color.OrangeRed, Color.Empty)
        Next
    End Sub

End Class
