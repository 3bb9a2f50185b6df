<Collection("UI")>
Public Class StartTests

    <Fact>
    Public Sub ReportLineLandsInTodaysFile()
        Dim строка = "12:00:00            проверка " & Guid.NewGuid().ToString()
        ObviLin.ЗаписВотчёт.ЗаписВотчётт(строка)
        Assert.Contains(строка, ТекстОтчёта())
    End Sub

    <Fact>
    Public Sub MainFormLoadsThroughItsOwnLoad()
        Ui.Run(Sub()
                   Dim ф = ObviLin.My.MyProject.Forms.Фест
                   ф.Show()
               End Sub)
        Ui.Pump(500)
        Assert.Contains("Программа ОТКРЫТА", ТекстОтчёта())
        Ui.Run(Sub() Assert.True(ObviLin.My.MyProject.Forms.Фест.Visible))
    End Sub
End Class
