' Turns the alert texts collected in the form's fields into timed SMS and e-mail notices, and
' handles two label events. СМСув goes through six categories in a fixed order: frozen, thawed, no
' sound, sound restored, missing Fn and Fn restored. Each category has a text field and a counter
' that other code fills in. For each one it builds a short SMS text and a full log text, and sends
' the SMS through ТС when the category option and the hour window in Настр allow it. At the end it
' may pass the collected log to Настр.Send_Em, then clears every field and counter for the next
' call.
Imports System.Math

Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each category sits in its own Try whose Catch discards the error. So a failure, such as an
    ''' hour box holding text DateTime.Parse rejects, drops only that category from both SMS and
    ''' log. ДатаВрем_На_СМС joins the short texts with "•", and s_to_SMS_лог_файл joins the full
    ''' prefixed texts with new lines.
    ''' </summary>
    Private Sub СМСув()
        Dim s_to_SMS As String = ""
        Dim stm As String = ""
        Dim ДатаВрем_На_СМС As String = ""
        stm = ""
        Dim s_to_SMS_лог_файл As String = ""
        ДатаВрем_На_СМС = ""

        ' The time is always 5 characters ("HH:mm"), and the length budget of every category
        ' depends on that.
        stm = Format(Now.Hour, "00") + ":" + Format(Now.Minute, "00")
        Try
            If СМСзам <> "" Then
                ' The budget is 70 minus the time, the label and 5 more. With the 12-character "
                ' Замёрзли: " that is 70 - 17 - 5 = 48. A longer list is cut to indexes 0..48, its
                ' first 49 characters. A list of 48 or fewer goes through whole.
                If Len(СМСзам) > (70 - (stm.Length + "  Замёрзли: ".Length) - 1 - 4) Then
                    For k As Integer = 0 To (70 - (stm.Length + "  Замёрзли: ".Length) - 1 - 4)
                        s_to_SMS += СМСзам(k)
                    Next
                Else
                    s_to_SMS = СМСзам
                End If
                ' The field itself gets the same prefix over the uncut list, and that becomes this
                ' category's log entry.
                s_to_SMS = stm + "            Замёрзли " + СМСзамN.ToString + ": " + s_to_SMS
                СМСзам = stm + "            Замёрзли " + СМСзамN.ToString + ": " + СМСзам
                ' Parsing only an hour yields that hour on today's date. So the window cannot span
                ' midnight: a start hour later than the end hour matches no moment and sends
                ' nothing. "24" maps to 23:59:59 because hour 24 would not parse.
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                ' An SMS goes out only when the category's SMS option is ticked. The window is
                ' hour-based, on today's date, and allows 8 seconds past the end hour. Outside it
                ' no SMS goes out, but the alert still goes into the log text below.
                If Настр.СМСконкретно_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                ДатаВрем_На_СМС = s_to_SMS
                s_to_SMS_лог_файл = СМСзам
            End If
        Catch ex As Exception
        End Try
        Try
            If СМСотт <> "" Then
                If Len(СМСотт) > (70 - (stm.Length + "  Оттаяли: ".Length) - 1 - 4) Then
                    ' The reset is needed because s_to_SMS still holds the previous category's
                    ' text and the loop appends to it.
                    s_to_SMS = ""
                    For k As Integer = 0 To (70 - (stm.Length + "  Оттаяли: ".Length) - 1 - 4)
                        s_to_SMS += СМСотт(k)
                    Next
                Else
                    s_to_SMS = СМСотт
                End If
                s_to_SMS = stm + "            Оттаяли " + СМСоттN.ToString + ": " + s_to_SMS
                СМСотт = stm + "            Оттаяли " + СМСоттN.ToString + ": " + СМСотт
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                If Настр.СМСоттаял_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                ' The first category to reach this point starts the joined text. Later ones add
                ' "•" before theirs, e.g. "...Замёрзли 2: A/B/•...Оттаяли 1: C/".
                If ДатаВрем_На_СМС = "" Then
                    ДатаВрем_На_СМС = s_to_SMS
                Else
                    ДатаВрем_На_СМС += "•" + s_to_SMS
                End If
                If s_to_SMS_лог_файл = "" Then
                    s_to_SMS_лог_файл = СМСотт
                Else
                    s_to_SMS_лог_файл += vbNewLine + СМСотт
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            If смсНЕТзв <> "" Then
                смсНЕТзв = stm + "            нет ЗВУКА " + смсНЕТзвN.ToString + ": " + смсНЕТзв
                ' Unlike the other categories, this one prefixes before cutting, so the prefix
                ' counts against the 47-character budget ("  нет ЗВУКА: " is 13 characters, 70 -
                ' 18 - 5). Spaces are squeezed first: the 12-space gap becomes 3 after the
                ' four-space pass, then 2, then 1.
                s_to_SMS = ""
                смсНЕТзв = Replace(смсНЕТзв, "    ", " ")
                смсНЕТзв = Replace(смсНЕТзв, "  ", " ")
                смсНЕТзв = Replace(смсНЕТзв, "  ", " ")
                If Len(смсНЕТзв) > (70 - (stm.Length + "  нет ЗВУКА: ".Length) - 1 - 4) Then
                    For k As Integer = 0 To (70 - (stm.Length + "  нет ЗВУКА: ".Length) - 1 - 4)
                        s_to_SMS += смсНЕТзв(k)
                    Next
                Else
                    s_to_SMS = смсНЕТзв
                End If
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                If Настр.смсНЕТзв_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                If ДатаВрем_На_СМС = "" Then
                    ДатаВрем_На_СМС = s_to_SMS
                Else
                    ДатаВрем_На_СМС += "•" + s_to_SMS
                End If
                ' The log receives the prefixed, space-squeezed text, not the raw list.
                If s_to_SMS_лог_файл = "" Then
                    s_to_SMS_лог_файл = смсНЕТзв
                Else
                    s_to_SMS_лог_файл += vbNewLine + смсНЕТзв
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            If смсВОССТзв <> "" Then
                If Len(смсВОССТзв) > (70 - (stm.Length + "  звук ВОССТ: ".Length) - 1 - 4) Then
                    s_to_SMS = ""
                    For k As Integer = 0 To (70 - (stm.Length + "  звук ВОССТ: ".Length) - 1 - 4)
                        s_to_SMS += смсВОССТзв(k)
                    Next
                Else
                    s_to_SMS = смсВОССТзв
                End If
                s_to_SMS = stm + "            звук ВОССТ " + смсВОССТзвN.ToString + ": " + s_to_SMS
                смсВОССТзв = stm + "            звук ВОССТ " + смсВОССТзвN.ToString + ": " + смсВОССТзв
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                If Настр.смсВОССТзв_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                If ДатаВрем_На_СМС = "" Then
                    ДатаВрем_На_СМС = s_to_SMS
                Else
                    ДатаВрем_На_СМС += "•" + s_to_SMS
                End If
                If s_to_SMS_лог_файл = "" Then
                    s_to_SMS_лог_файл = смсВОССТзв
                Else
                    s_to_SMS_лог_файл += vbNewLine + смсВОССТзв
                End If
            End If
        Catch ex As Exception
        End Try
        'P1 P2 Fn Vosstanovlena,  Em Net Fn___________________________________________________________________________
        If Настр.СМСFnProp_V.Checked Or Настр.EmFnProp_V.Checked Then
            ' When either the SMS or the e-mail Fn option is ticked, the Fn list is rebuilt from
            ' the channel table. A row counts when its "Fn" cell equals the СработокFnДоТревоги_CB
            ' text or "6", and its "V_Fn" cell is true. Its "Канал" name plus "/" is appended to
            ' СМСfn, and СМСfnN grows by one. With only the e-mail option ticked, the list is
            ' still logged, but the SMS test stays false.
            For i As Integer = 0 To Настр.СписокКаналов.Rows.Count - 1
                If (Настр.СписокКаналов.Item("Fn", i).Value = Настр.СработокFnДоТревоги_CB.Text Or Настр.СписокКаналов.Item("Fn", i).Value = "6") And Настр.СписокКаналов.Item("V_Fn", i).Value = True Then
                    СМСfn = СМСfn + Настр.СписокКаналов.Item("Канал", i).Value + "/"
                    СМСfnN += 1
                End If
            Next
        End If
        Try
            If СМСfn <> "" Then
                If Len(СМСfn) > (70 - (stm.Length + "  Нет Fn: ".Length) - 1 - 4) Then
                    s_to_SMS = ""
                    For k As Integer = 0 To (70 - (stm.Length + "  Нет Fn: ".Length) - 1 - 4)
                        s_to_SMS += СМСfn(k)
                    Next
                Else
                    s_to_SMS = СМСfn
                End If
                s_to_SMS = stm + "            Нет Fn " + СМСfnN.ToString + ": " + s_to_SMS
                СМСfn = stm + "            Нет Fn " + СМСfnN.ToString + ": " + СМСfn
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                If Настр.СМСFnProp_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                If ДатаВрем_На_СМС = "" Then
                    ДатаВрем_На_СМС = s_to_SMS
                Else
                    ДатаВрем_На_СМС += "•" + s_to_SMS
                End If
                If s_to_SMS_лог_файл = "" Then
                    s_to_SMS_лог_файл = СМСfn
                Else
                    s_to_SMS_лог_файл += vbNewLine + СМСfn
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            If СМСFnVosst <> "" Then
                ' This is the longest label: "  Fn восстановлена: " has 20 characters. The budget
                ' is 70 - 25 - 5 = 40, so a longer list keeps its first 41 characters.
                If Len(СМСFnVosst) > (70 - (stm.Length + "  Fn восстановлена: ".Length) - 1 - 4) Then
                    s_to_SMS = ""
                    For k As Integer = 0 To (70 - (stm.Length + "  Fn восстановлена: ".Length) - 1 - 4)
                        s_to_SMS += СМСFnVosst(k)
                    Next
                Else
                    s_to_SMS = СМСFnVosst
                End If
                s_to_SMS = stm + "            Fn восстановлена " + СМСFnVosstN.ToString + ": " + s_to_SMS
                СМСFnVosst = stm + "            Fn восстановлена " + СМСFnVosstN.ToString + ": " + СМСFnVosst
                Dim смс_время As DateTime = DateTime.Parse(Настр.СМС_С_Нисп.Text + ":00:00")
                Dim смс_время_дальше As DateTime = Nothing
                If Настр.СМС_По_Нисп.Text = "24" Then
                    смс_время_дальше = DateTime.Parse("23:59:59")
                Else
                    смс_время_дальше = DateTime.Parse(Настр.СМС_По_Нисп.Text + ":00:00")
                End If
                If Настр.СМСFnVosst_V.Checked And Date.Now >= смс_время And Date.Now <= DateAdd(DateInterval.Second, 8, смс_время_дальше) Then ТС.ОтправитьСМС(s_to_SMS)
                If ДатаВрем_На_СМС = "" Then
                    ДатаВрем_На_СМС = s_to_SMS
                Else
                    ДатаВрем_На_СМС += "•" + s_to_SMS
                End If
                If s_to_SMS_лог_файл = "" Then
                    s_to_SMS_лог_файл = СМСFnVosst
                Else
                    s_to_SMS_лог_файл += vbNewLine + СМСFnVosst
                End If
            End If
        Catch ex As Exception
        End Try
        ' The e-mail window uses its own hour boxes, with the same hour-of-today parse and "24"
        ' rule. This part is outside any Try. A parse error here leaves the method before the
        ' fields are cleared, so their texts carry into the next call.
        Dim em_время As DateTime = DateTime.Parse(Настр.EM_С_Нисп.Text + ":00:00")
        Dim em_время_дальше As DateTime = Nothing
        If Настр.EM_По_Нисп.Text = "24" Then
            em_время_дальше = DateTime.Parse("23:59:59")
        Else
            em_время_дальше = DateTime.Parse(Настр.EM_По_Нисп.Text + ":00:00")
        End If
        ' An e-mail needs at least one logged category and a time inside the window plus 8
        ' seconds. The joined short SMS texts serve only as the emptiness test. They are replaced
        ' by the full log with line breaks turned into "•", so Send_Em gets the uncut texts in two
        ' forms.
        If ДатаВрем_На_СМС <> "" And s_to_SMS_лог_файл <> "" Then
            If Date.Now >= em_время And Date.Now <= DateAdd(DateInterval.Second, 8, em_время_дальше) Then
                ДатаВрем_На_СМС = Replace(s_to_SMS_лог_файл, vbNewLine, "•")
                Настр.Send_Em(ДатаВрем_На_СМС, s_to_SMS_лог_файл)
            End If
        End If
        СМСзам = "" : СМСзамN = 0
        СМСотт = "" : СМСоттN = 0
        СМСfn = "" : СМСfnN = 0
        СМСFnVosst = "" : СМСFnVosstN = 0
        смсНЕТзв = "" : смсНЕТзвN = 0
        смсВОССТзв = "" : смсВОССТзвN = 0
        s_to_SMS = ""
    End Sub
    Private Sub ЭлКлк_Л_клк(sender As System.Object, e As System.EventArgs) Handles ЭлКлк_Л.Click

    End Sub

    ''' <summary>
    ''' Marks the label lime green, then closes and disposes Tablo_Fn and Tablo_Static. It also
    ''' clears the screen-label selection in SCREENs, plays a sound through PLRs, and calls
    ''' Focus_Out.
    ''' </summary>
    Private Sub НазвКанала_Л_Click(sender As System.Object, e As System.EventArgs) Handles НазвКанала_Л.Click
        НазвКанала_Л.ForeColor = Drawing.Color.LimeGreen
        Tablo_Fn.Close() : Tablo_Fn.Dispose()
        Tablo_Static.Close() : Tablo_Static.Dispose()
        SCREENs.ОбнулитьВыделениеЭкрановSCREENsЛейблами()
        PLRs.PlaySound2("Vshick", "Wait")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' Every change to ЭлКлк_Л's text, including one made from code, runs
    ''' ПровВремениВклОтклКонтроляРст with the label as sender.
    ''' </summary>
    Private Sub ЭлКлк_Л_TextChanged(sender As System.Object, e As System.EventArgs) Handles ЭлКлк_Л.TextChanged
        ПровВремениВклОтклКонтроляРст(sender)
    End Sub

End Class
