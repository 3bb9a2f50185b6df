''' <summary>
''' Hidden service panel: the clock that ТСтмр keeps, the demo counter and the channels whose
''' alarms are off. Shown by a double click on Фест's clock.
''' </summary>
Public Class Инспектис

    ''' <summary>
    ''' Channel names, each behind a "•", whose alarm sounds are off.
    ''' </summary>
    Public AlarmOffList As String = ""

    ''' <summary>
    ''' The trial or registration check: confirms the licence state and starts ТСтмр's timers
    ''' (clock, period check and demo counters).
    ''' </summary>
    Public Sub ПровДемоРгстр()
        Вник.ТестСНд()
        ТСтмр.Пикетон.Enabled = True
        С4тсф_Л.Text = Вник.ЧДть
        С4мм_Л.Text = CStr(Ктон.MM00)
    End Sub

End Class
