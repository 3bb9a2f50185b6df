' Stand-in for the Windows command interpreter, for the program's Shell("cmd.exe /k echo ...") calls:
' it runs only "echo" commands joined by "&&" and writes their lines to its console.
Module Cmd
    Function Main(ByVal args As String()) As Integer
        Dim строка As String = String.Join(" ", args).Trim()
        If строка.StartsWith("/k ", StringComparison.OrdinalIgnoreCase) OrElse строка.StartsWith("/c ", StringComparison.OrdinalIgnoreCase) Then строка = строка.Substring(3)
        For Each команда As String In строка.Split(New String() {"&&"}, StringSplitOptions.None)
            Dim к As String = команда.Trim()
            If к.StartsWith("echo", StringComparison.OrdinalIgnoreCase) Then
                Console.WriteLine(к.Substring(4).Trim())
            ElseIf к <> "" Then
                Console.Error.WriteLine("'" & к.Split(" "c)(0) & "' is not recognized as a command.")
                Return 1
            End If
        Next
        Return 0
    End Function
End Module
