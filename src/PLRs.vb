''' <summary>
''' Hidden form holding the players of the alarm and voice sounds, one per kind of sound, so one
''' kind does not cut off another.
''' </summary>
Public Class PLRs

    ''' <summary>
    ''' "BG" plays name.wav from the player's own folder (SOUNDs; CHANNELs for the channel-name
    ''' player) without waiting, "Wait" waits for its end; any other value names the folder under
    ''' the program folder. A missing file plays nothing.
    ''' </summary>
    Private Sub Играть(ByVal Плеер As AxWMPLib.AxWindowsMediaPlayer, ByVal SoundName As String, ByVal Sposob As String, Optional ByVal СвояПапка As String = "SOUNDs")
        Dim Папка As String = Sposob
        If Sposob = "BG" Or Sposob = "Wait" Then Папка = СвояПапка
        Dim Путь As String = Application.StartupPath & "\" & Папка & "\" & SoundName & ".wav"
        If Not IO.File.Exists(Путь) Then Exit Sub
        Плеер.URL = Путь
        If Sposob = "Wait" Then
            While Плеер.playState = WMPLib.WMPPlayState.wmppsPlaying
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End If
    End Sub

    Public Sub PlaySound(ByVal SoundName As String, ByVal Sposob As String)
        Играть(WMP_1, SoundName, Sposob)
    End Sub

    Public Sub PlaySound2(ByVal SoundName As String, ByVal Sposob As String)
        Играть(WMP_2, SoundName, Sposob)
    End Sub

    Public Sub PlaySound3(ByVal SoundName As String, ByVal Sposob As String)
        Играть(WMP_3, SoundName, Sposob)
    End Sub

    Public Sub PlaySoundF(ByVal SoundName As String, ByVal Sposob As String)
        Играть(WMP_F, SoundName, Sposob)
    End Sub

    Public Sub PlaySoundCH(ByVal SoundName As String, ByVal Sposob As String)
        Играть(WMP_CH, SoundName, Sposob, "CHANNELs")
    End Sub

End Class
