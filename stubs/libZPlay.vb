' Stand-in for libZPlay, the native audio library the program plays and listens through.
' Only the members the program calls. "wavein://" listens to the stand-in input device, which
' takes its sound from the WAV file (16-bit PCM) named by OBVILIN_WAVEIN, heard in real time from
' StartPlayback on and silent after its end; a file name plays that file. What is heard goes to the
' sound output (System.Media.SoundPlayer) at the player's volume times the master volume, which
' also applies to the rest of a sound already playing; GetVUData measures the samples heard,
' before those volumes.
Namespace libZPlay

    Public Enum TStreamFormat
        sfUnknown = 0
        sfMp3 = 1
        sfOgg = 2
        sfWav = 3
        sfPCM = 4
        sfFLAC = 5
        sfFLACOgg = 6
        sfAC3 = 7
        sfAacADTS = 8
        sfWaveIn = 9
        sfAutodetect = 1000
    End Enum

    Public Enum TFFTGraphParamID
        gpFrequencyScaleVisible = 1
        gpDecibelScaleVisible
        gpFrequencyGridVisible
        gpDecibelGridVisible
    End Enum

    Public Structure TEchoEffect
        Public nLeftDelay As Integer
        Public nLeftSrcVolume As Integer
        Public nLeftEchoVolume As Integer
        Public nRightDelay As Integer
        Public nRightSrcVolume As Integer
        Public nRightEchoVolume As Integer
    End Structure

    Public Delegate Function TCallbackFunc(ByVal objptr As UInteger, ByVal user_data As Integer, ByVal msg As Integer, ByVal param1 As UInteger, ByVal param2 As UInteger) As Integer

    Public Class ZPlay
        Private ЗвукИсточник As String = ""
        Private ВходУстр As Integer = -1
        Private Ошибка As String = ""
        Private ГромкЛ As Integer = 100
        Private ГромкП As Integer = 100
        Private ГромкВыхЛ As Integer = 100
        Private ГромкВыхП As Integer = 100
        Private Отсчёты As Short() = Nothing
        Private Каналов As Integer = 1
        Private Частота As Integer = 44100
        Private Начало As DateTime = DateTime.MaxValue
        Private Звук As System.Media.SoundPlayer

        Public Function OpenFile(ByVal FileName As String, ByVal nFormat As TStreamFormat) As Boolean
            Close()
            Dim путь As String = FileName
            If FileName.StartsWith("wavein://") Then
                If ВходУстр < 0 Then Ошибка = "No wave-in device" : Return False
                путь = Environment.GetEnvironmentVariable("OBVILIN_WAVEIN")
                If String.IsNullOrEmpty(путь) Then
                    ' Nothing is plugged into the stand-in input: it hears silence.
                    Отсчёты = New Short() {} : Каналов = 2 : ЗвукИсточник = FileName
                    Return True
                End If
            End If
            Try
                ЧитатьWav(путь)
            Catch ex As Exception
                Ошибка = ex.Message
                Return False
            End Try
            ЗвукИсточник = FileName
            Return True
        End Function

        Private Sub ЧитатьWav(ByVal путь As String)
            Using r As New IO.BinaryReader(IO.File.OpenRead(путь))
                If New String(r.ReadChars(4)) <> "RIFF" Then Throw New IO.InvalidDataException("Not a RIFF file: " & путь)
                r.ReadInt32()
                If New String(r.ReadChars(4)) <> "WAVE" Then Throw New IO.InvalidDataException("Not a WAVE file: " & путь)
                Dim бит As Integer = 16
                Do While r.BaseStream.Position + 8 <= r.BaseStream.Length
                    Dim id As String = New String(r.ReadChars(4))
                    Dim len As Integer = r.ReadInt32()
                    If id = "fmt " Then
                        r.ReadInt16() : Каналов = r.ReadInt16() : Частота = r.ReadInt32()
                        r.ReadInt32() : r.ReadInt16() : бит = r.ReadInt16()
                        r.BaseStream.Seek(len - 16, IO.SeekOrigin.Current)
                    ElseIf id = "data" Then
                        If бит <> 16 Then Throw New IO.InvalidDataException("Only 16-bit PCM is read: " & путь)
                        Dim n As Integer = Math.Min(len, CInt(r.BaseStream.Length - r.BaseStream.Position)) \ 2
                        Отсчёты = New Short(n - 1) {}
                        For i As Integer = 0 To n - 1
                            Отсчёты(i) = r.ReadInt16()
                        Next
                        Exit Do
                    Else
                        r.BaseStream.Seek(len + (len And 1), IO.SeekOrigin.Current)
                    End If
                Loop
                If Отсчёты Is Nothing Then Throw New IO.InvalidDataException("No data chunk: " & путь)
            End Using
        End Sub

        Public Function StartPlayback() As Boolean
            If ЗвукИсточник = "" Then Return False
            Начало = DateTime.Now
            Звучать()
            Return True
        End Function

        ''' <summary>Sends the rest of the sound, from now on, to the output at the player's volume
        ''' times the master volume; nothing at a volume of 0.</summary>
        Private Sub Звучать()
            If Звук IsNot Nothing Then Звук.Stop()
            Звук = Nothing
            If Отсчёты Is Nothing OrElse DateTime.Now < Начало Then Return
            Dim громк As Integer = Math.Max(0, Math.Min(100, (ГромкЛ + ГромкП) \ 2)) * Math.Max(0, Math.Min(100, (ГромкВыхЛ + ГромкВыхП) \ 2)) \ 100
            Dim с As Integer = CInt(Math.Min(Отсчёты.Length \ Каналов, (DateTime.Now - Начало).TotalSeconds * Частота)) * Каналов
            If громк = 0 OrElse с >= Отсчёты.Length Then Return
            Dim поток As New IO.MemoryStream, w As New IO.BinaryWriter(поток)
            w.Write("RIFF".ToCharArray()) : w.Write(36 + (Отсчёты.Length - с) * 2) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(1S) : w.Write(CShort(Каналов)) : w.Write(Частота) : w.Write(Частота * Каналов * 2) : w.Write(CShort(Каналов * 2)) : w.Write(16S)
            w.Write("data".ToCharArray()) : w.Write((Отсчёты.Length - с) * 2)
            For i As Integer = с To Отсчёты.Length - 1
                w.Write(CShort(Отсчёты(i) * громк \ 100))
            Next
            поток.Position = 0
            Звук = New System.Media.SoundPlayer(поток)
            Try
                Звук.Play()
            Catch ex As Exception
                Ошибка = ex.Message
            End Try
        End Sub

        Public Function Close() As Boolean
            If Звук IsNot Nothing Then Звук.Stop()
            ЗвукИсточник = "" : Отсчёты = Nothing : Звук = Nothing
            Начало = DateTime.MaxValue
            Return True
        End Function

        Public Function GetError() As String
            Return Ошибка
        End Function

        ''' <summary>Peak levels 0..100 of the last 50 ms heard, left and right; 0 before the start
        ''' and past the end of the sound.</summary>
        Public Sub GetVUData(ByRef LeftChannel As Integer, ByRef RightChannel As Integer)
            LeftChannel = 0 : RightChannel = 0
            If Отсчёты Is Nothing OrElse Отсчёты.Length = 0 OrElse DateTime.Now < Начало Then Return
            Dim кадров As Integer = Отсчёты.Length \ Каналов
            Dim конец As Long = CLng((DateTime.Now - Начало).TotalSeconds * Частота)
            If конец > кадров Then Return
            Dim окно As Integer = Частота \ 20
            Dim пикЛ As Integer = 0, пикП As Integer = 0
            For к As Long = Math.Max(0, конец - окно) To конец - 1
                Dim л As Integer = Math.Abs(CInt(Отсчёты(CInt(к * Каналов))))
                Dim п As Integer = If(Каналов > 1, Math.Abs(CInt(Отсчёты(CInt(к * Каналов + 1)))), л)
                If л > пикЛ Then пикЛ = л
                If п > пикП Then пикП = п
            Next
            LeftChannel = пикЛ * 100 \ 32768
            RightChannel = пикП * 100 \ 32768
        End Sub

        Public Function SetWaveInDevice(ByVal nDeviceIndex As Integer) As Boolean
            If nDeviceIndex < 0 OrElse nDeviceIndex >= NAudio.Wave.WaveIn.DeviceCount Then Throw New ArgumentOutOfRangeException("nDeviceIndex")
            ВходУстр = nDeviceIndex
            Return True
        End Function

        Public Function SetWaveOutDevice(ByVal nDeviceIndex As Integer) As Boolean
            Return True
        End Function

        Public Function SetPlayerVolume(ByVal nLeftVolume As Integer, ByVal nRightVolume As Integer) As Boolean
            ГромкЛ = nLeftVolume : ГромкП = nRightVolume
            Return True
        End Function

        Public Sub GetPlayerVolume(ByRef nLeftVolume As Integer, ByRef nRightVolume As Integer)
            nLeftVolume = ГромкЛ : nRightVolume = ГромкП
        End Sub

        Public Sub GetMasterVolume(ByRef nLeftVolume As Integer, ByRef nRightVolume As Integer)
            nLeftVolume = ГромкВыхЛ : nRightVolume = ГромкВыхП
        End Sub

        ''' <summary>The output device's volume: what is heard, not what GetVUData measures.</summary>
        Public Function SetMasterVolume(ByVal nLeftVolume As Integer, ByVal nRightVolume As Integer) As Boolean
            ГромкВыхЛ = nLeftVolume : ГромкВыхП = nRightVolume
            Звучать()
            Return True
        End Function

        Public Function SetEchoParam(ByVal pEchoEffect() As TEchoEffect, ByVal nNumberOfEffects As Integer) As Boolean
            Return True
        End Function

        Public Function SetEqualizerPoints(ByVal pnFreqPointArray() As Integer, ByVal nNumOfPoints As Integer) As Boolean
            Return True
        End Function

        Public Function SetFFTGraphParam(ByVal nParamID As TFFTGraphParamID, ByVal nParamValue As Integer) As Boolean
            Return True
        End Function
    End Class
End Namespace
