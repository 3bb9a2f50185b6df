''' <summary>
''' The licence state. A fresh copy is unregistered and runs in demo; ФроllТиmm holds the period
''' as Registr_Frm reads it (start Y end), or "НфСгДфрвр" when there is no period.
''' </summary>
Module Вник

    Public ЧДть As String = "Демо"
    Public VNKомli As String = "Демо"
    Public Плзтл As String = ""
    Public ФроllТиmm As String = "НфСгДфрвр"
    ''' <summary>
    ''' The users the copy is bound to, each behind a "•". Empty: bound to nobody.
    ''' </summary>
    Public Синод As String = ""

    ''' <summary>
    ''' A copy bound to nobody cannot count as registered.
    ''' </summary>
    Public Sub ТестСНд()
        If Синод = "" Then
            If ЧДть = "Пуст" Then ЧДть = "Демо"
            If VNKомli = "Пpзргcтp" Then VNKомli = "Демо"
        End If
    End Sub

    ''' <summary>
    ''' False once today is past the end of the period; then today's report gets the expiry line that
    ''' Фест_KeyPress and Отчёт look for.
    ''' </summary>
    Public Function ПровПоДате() As Boolean
        If ФроllТиmm = "НфСгДфрвр" Then Return True
        Dim Конец As Date = CDate(Registr_Frm.FromTill(Split(ФроllТиmm, "Y")(1)))
        If Today <= Конец Then Return True
        ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & "            Пpoбный пeриoд paбoты пpoгpaммы зaкoнчился")
        Return False
    End Function

End Module
