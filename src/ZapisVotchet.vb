''' <summary>
''' The daily report: each line goes to Отчёты\dd.MM.yyyy.txt of today, beside the dated folders.
''' </summary>
Module ЗаписВотчёт

    ''' <summary>
    ''' Lines not yet written; a failed write keeps them for the next call.
    ''' </summary>
    Dim ReportMsg As String = ""

    Public Sub ЗаписВотчётт(ByVal Soobsh As String)
        Dim ПутьОтчёта As String = Application.StartupPath & "\Отчёты\"
        If Not (System.IO.Directory.Exists(ПутьОтчёта)) Then MkDir(ПутьОтчёта)

        If ReportMsg = "" Then ReportMsg = Soobsh Else ReportMsg = ReportMsg & ControlChars.NewLine & Soobsh
        Dim ПутьКОтчёту As String = ПутьОтчёта & Format(Today.Day, "00") & "." & Format(Today.Month, "00") & "." & Format(Today.Year, "0000") & ".txt"
        Dim НомерФайла As Integer = FreeFile()
        Try
            FileOpen(НомерФайла, ПутьКОтчёту, OpenMode.Append)
            PrintLine(НомерФайла, ReportMsg)
            FileClose(НомерФайла) : ReportMsg = ""
        Catch
            FileClose(НомерФайла)
        End Try
    End Sub

End Module
