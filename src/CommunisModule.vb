''' <summary>
''' Messages to the user that must outlive the program: shown in a console window, so the caller
''' may End right after. Also the muted channels' list, Инспектис.AlarmOffList.
''' </summary>
Module Communis

    ''' <summary>
    ''' AlarmOffList holds the muted channels' names, each preceded by "•". A name matches only a
    ''' whole entry, so muting "НТВ Плюс" leaves "НТВ" sounding.
    ''' </summary>
    Public Function ЗвукОтключён(ByVal Канал As String) As Boolean
        Return (Инспектис.AlarmOffList & "•").Contains("•" & Канал & "•")
    End Function

    ''' <summary>Takes the channel's whole entry out of AlarmOffList; the other entries stay.</summary>
    Public Sub ВключитьЗвук(ByVal Канал As String)
        Dim Список As String = Replace(Инспектис.AlarmOffList & "•", "•" & Канал & "•", "•")
        Инспектис.AlarmOffList = Список.Substring(0, Список.Length - 1)
    End Sub

    ''' <summary>
    ''' Text holds "&amp;&amp; echo" separated lines, as TStmr.vb passes them to cmd.exe. Never throws.
    ''' </summary>
    Public Sub TeaChana(ByVal Текст As String)
        Try
            Shell("cmd.exe /k echo " & Текст, AppWinStyle.NormalFocus)
        Catch
        End Try
    End Sub

End Module
