''' <summary>
''' Messages to the user that must outlive the program: shown in a console window, so the caller
''' may End right after.
''' </summary>
Module Communis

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
