''' <summary>
''' Documents and addresses are opened by the desktop's own program: by the shell on Windows, by
''' xdg-open elsewhere, where Mono's Process.Start runs only programs.
''' </summary>
Module ОткрытиеФайлов

    Public Function Открыть(ByVal Путь As String) As Process
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return Process.Start(Путь)
        If Not Путь.Contains("://") Then Путь = Replace(Путь, "\", IO.Path.DirectorySeparatorChar)
        Return Process.Start("xdg-open", """" & Путь & """")
    End Function

End Module
