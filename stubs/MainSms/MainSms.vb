' Stand-in for the SMS service's client library (MainSms.dll) together with the service behind it.
' The account lives in MainSms.account.ini beside this assembly (project=, key=, balance=, created
' with a demo account on first use); each accepted message is charged by its length and appended
' to MainSms.outbox.txt beside it. Only the members the program calls.
Namespace MainSms

    Public Class ResponseBalance
        Public status As String
        Public message As String
        Public balance As Double
    End Class

    Public Class ResponsePrice
        Public status As String
        Public message As String
        Public price As Double
    End Class

    Public Class PhoneInfo
        Public phone As String
        Public name As String
        Public region As String
    End Class

    Public Class ResponseInfo
        Public status As String
        Public message As String
        Public info As New List(Of PhoneInfo)
    End Class

    Public Class ResponseSend
        Public status As String
        Public message As String
        Public count As Integer
        Public price As Double
    End Class

    Public Class Mainsms
        ''' <summary>Price of one part of a message; a part holds 70 characters.</summary>
        Public Const ЦенаЧасти As Double = 1.5
        Private ReadOnly Проект As String
        Private ReadOnly Ключ As String
        Private Shared ReadOnly Папка As String = IO.Path.GetDirectoryName(GetType(Mainsms).Assembly.Location)

        Public Sub New(ByVal project As String, ByVal key As String)
            Проект = If(project, "")
            Ключ = If(key, "")
        End Sub

        Public Shared ReadOnly Property СчётФайл As String
            Get
                Return IO.Path.Combine(Папка, "MainSms.account.ini")
            End Get
        End Property

        Public Shared ReadOnly Property ИсходящиеФайл As String
            Get
                Return IO.Path.Combine(Папка, "MainSms.outbox.txt")
            End Get
        End Property

        Private Function Счёт() As Dictionary(Of String, String)
            If Not IO.File.Exists(СчётФайл) Then
                IO.File.WriteAllLines(СчётФайл, {"project=demo", "key=demo-key", "balance=100"})
            End If
            Dim d As New Dictionary(Of String, String)
            For Each l As String In IO.File.ReadAllLines(СчётФайл)
                Dim i As Integer = l.IndexOf("="c)
                If i > 0 Then d(l.Substring(0, i).Trim) = l.Substring(i + 1).Trim
            Next
            Return d
        End Function

        Private Function Баланс(ByVal d As Dictionary(Of String, String)) As Double
            Return Double.Parse(d("balance"), Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Nothing when project and key match the account, else the error text.</summary>
        Private Function Вход(ByVal d As Dictionary(Of String, String)) As String
            If Проект <> d("project") OrElse Ключ <> d("key") Then Return "Неверный проект или ключ"
            Return Nothing
        End Function

        ''' <summary>Digits only, 11 of them starting with 7 (8 is taken as 7); Nothing when malformed.</summary>
        Public Shared Function Номер(ByVal phone As String) As String
            If phone Is Nothing Then Return Nothing
            Dim цифры As String = ""
            For Each c As Char In phone
                If Char.IsDigit(c) Then
                    цифры &= c
                ElseIf Not " +-()".Contains(c) Then
                    Return Nothing
                End If
            Next
            If цифры.Length = 11 AndAlso цифры.StartsWith("8") Then цифры = "7" & цифры.Substring(1)
            If цифры.Length <> 11 OrElse Not цифры.StartsWith("7") Then Return Nothing
            Return цифры
        End Function

        Public Shared Function Цена(ByVal text As String) As Double
            Dim частей As Integer = Math.Max(1, CInt(Math.Ceiling(If(text, "").Length / 70.0)))
            Return частей * ЦенаЧасти
        End Function

        Public Function balance() As ResponseBalance
            Dim d = Счёт(), r As New ResponseBalance
            r.message = Вход(d)
            If r.message IsNot Nothing Then r.status = "error" : Return r
            r.status = "success" : r.balance = Баланс(d)
            Return r
        End Function

        Public Function price(ByVal phone As String, ByVal text As String) As ResponsePrice
            Dim d = Счёт(), r As New ResponsePrice
            r.message = Вход(d)
            If r.message Is Nothing AndAlso Номер(phone) Is Nothing Then r.message = "Неверный номер телефона"
            If r.message IsNot Nothing Then r.status = "error" : Return r
            r.status = "success" : r.price = Цена(text)
            Return r
        End Function

        Public Function info(ByVal phone As String) As ResponseInfo
            Dim d = Счёт(), r As New ResponseInfo
            r.message = Вход(d)
            Dim н As String = Номер(phone)
            If r.message Is Nothing AndAlso н Is Nothing Then r.message = "Неверный номер телефона"
            If r.message IsNot Nothing Then r.status = "error" : Return r
            Dim п As New PhoneInfo
            п.phone = н
            ' The operator is told by the code after 7: 9xx numbers are mobile, the rest fixed lines.
            п.name = If(н(1) = "9"c, "Мобильный оператор 7" & н.Substring(1, 3), "Городская сеть 7" & н.Substring(1, 3))
            п.region = "Код " & н.Substring(1, 3)
            r.info.Add(п)
            r.status = "success"
            Return r
        End Function

        Public Function send(ByVal project As String, ByVal phone As String, ByVal text As String) As ResponseSend
            Dim d = Счёт(), r As New ResponseSend
            r.message = Вход(d)
            If r.message Is Nothing AndAlso project <> d("project") Then r.message = "Неверный проект"
            Dim н As String = Номер(phone)
            If r.message Is Nothing AndAlso н Is Nothing Then r.message = "Неверный номер телефона"
            If r.message Is Nothing AndAlso String.IsNullOrEmpty(text) Then r.message = "Пустое сообщение"
            Dim ц As Double = Цена(text)
            If r.message Is Nothing AndAlso Баланс(d) < ц Then r.message = "Недостаточно средств"
            If r.message IsNot Nothing Then r.status = "error" : Return r
            d("balance") = (Баланс(d) - ц).ToString(Globalization.CultureInfo.InvariantCulture)
            Dim строки As New List(Of String)
            For Each kv In d
                строки.Add(kv.Key & "=" & kv.Value)
            Next
            IO.File.WriteAllLines(СчётФайл, строки)
            IO.File.AppendAllText(ИсходящиеФайл, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & н & vbTab & text.Replace(vbCrLf, " ").Replace(vbLf, " ") & vbLf)
            r.status = "success" : r.count = 1 : r.price = ц
            Return r
        End Function
    End Class

End Namespace
