' Stand-in for the Windows Media Player control (AxWMPLib/WMPLib), which is COM and not here.
' Only the members PLRs uses: it plays the WAV file it is given through System.Media.SoundPlayer,
' at the volume of settings.volume (0..100), and reports playing until the sound's length is over.
Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class Settings
        Public Property volume As Integer = 100
        Public Property autoStart As Boolean = True
    End Class

End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control

        Public ReadOnly Property settings As New WMPLib.Settings
        Private Файл As String = ""
        Private Звук As System.Media.SoundPlayer
        Private Конец As DateTime = DateTime.MinValue

        Public Property URL As String
            Get
                Return Файл
            End Get
            Set(ByVal value As String)
                Файл = value
                If settings.autoStart Then Играть()
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                If DateTime.Now < Конец Then Return WMPLib.WMPPlayState.wmppsPlaying
                Return WMPLib.WMPPlayState.wmppsStopped
            End Get
        End Property

        Friend Sub Играть()
            Стоп()
            If Not IO.File.Exists(Файл) Then Return
            Dim данные As Byte() = IO.File.ReadAllBytes(Файл)
            Dim длит As Double = ГромкостьИДлина(данные, Math.Max(0, Math.Min(100, settings.volume)))
            Конец = DateTime.Now.AddSeconds(длит)
            Звук = New System.Media.SoundPlayer(New IO.MemoryStream(данные))
            Try
                Звук.Play()
            Catch
            End Try
        End Sub

        Friend Sub Стоп()
            If Звук IsNot Nothing Then Звук.Stop()
            Конец = DateTime.MinValue
        End Sub

        ''' <summary>Scales 16-bit PCM samples in place; returns the sound's length in seconds.</summary>
        Private Shared Function ГромкостьИДлина(ByVal wav As Byte(), ByVal громк As Integer) As Double
            If wav.Length < 12 OrElse System.Text.Encoding.ASCII.GetString(wav, 0, 4) <> "RIFF" Then Return 0
            Dim поз As Integer = 12, байтВсек As Integer = 0, бит As Integer = 16
            Do While поз + 8 <= wav.Length
                Dim id As String = System.Text.Encoding.ASCII.GetString(wav, поз, 4)
                Dim len As Integer = BitConverter.ToInt32(wav, поз + 4)
                If id = "fmt " Then
                    байтВсек = BitConverter.ToInt32(wav, поз + 16)
                    бит = BitConverter.ToInt16(wav, поз + 22)
                ElseIf id = "data" Then
                    Dim конецДанных As Integer = Math.Min(wav.Length, поз + 8 + len)
                    If бит = 16 AndAlso громк < 100 Then
                        For i As Integer = поз + 8 To конецДанных - 2 Step 2
                            Dim s As Short = CShort(BitConverter.ToInt16(wav, i) * громк \ 100)
                            wav(i) = CByte(s And &HFF) : wav(i + 1) = CByte((s >> 8) And &HFF)
                        Next
                    End If
                    If байтВсек = 0 Then Return 0
                    Return (конецДанных - поз - 8) / байтВсек
                End If
                поз += 8 + len + (len And 1)
            Loop
            Return 0
        End Function
    End Class

End Namespace
