Imports System.IO

Partial Public Class Фест

    ''' <summary>
    ''' A missing file plays nothing. "BG" plays in the background, "Wait" blocks until the sound ends;
    ''' any other mode plays nothing.
    ''' </summary>
    Public Sub PlaySound(ByVal SoundName As String, ByVal Sposob As String)
        Dim StartPath As String = Application.StartupPath & "\SOUNDs\" & SoundName & ".wav"
        If File.Exists(StartPath) Then
            If Sposob = "BG" Then My.Computer.Audio.Play(StartPath, AudioPlayMode.Background)
            If Sposob = "Wait" Then My.Computer.Audio.Play(StartPath, AudioPlayMode.WaitToComplete)
        End If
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
