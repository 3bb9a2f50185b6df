Imports System.Net
Imports System.Text

''' <summary>
''' The local servers and the modem stand-in that the SMS, e-mail and registration tests start
''' and stop, and a way to put back the settings they change.
''' </summary>
Public Module SmsStands

    Public Function СвободныйПорт() As Integer
        Dim л As New Sockets.TcpListener(IPAddress.Loopback, 0)
        л.Start()
        СвободныйПорт = CType(л.LocalEndpoint, IPEndPoint).Port
        л.Stop()
    End Function

    ''' <summary>A program whose output is gathered in Вывод; it is ready when its port answers.</summary>
    Public Class Программа
        Implements IDisposable
        Private ReadOnly П As Process
        Private ReadOnly Буфер As New StringBuilder

        Public Sub New(ByVal файл As String, ByVal аргументы As String, Optional ByVal порт As Integer = 0)
            П = New Process With {.StartInfo = New ProcessStartInfo(файл, аргументы) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            AddHandler П.OutputDataReceived, Sub(s, e)
                                                 SyncLock Буфер
                                                     Буфер.AppendLine(e.Data)
                                                 End SyncLock
                                             End Sub
            П.Start()
            П.BeginOutputReadLine()
            Dim конец = DateTime.Now.AddSeconds(10)
            While порт > 0 AndAlso DateTime.Now < конец
                Try
                    Using к As New Sockets.TcpClient("127.0.0.1", порт)
                    End Using
                    Exit While
                Catch
                    Threading.Thread.Sleep(100)
                End Try
            End While
        End Sub

        Public ReadOnly Property Вывод As String
            Get
                SyncLock Буфер
                    Return Буфер.ToString()
                End SyncLock
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not П.HasExited Then П.Kill()
            П.WaitForExit(3000)
        End Sub
    End Class

    ''' <summary>An SMTP server of Debian's python3-aiosmtpd, which prints each letter it gets.</summary>
    Public Function ПочтовыйСервер(ByVal порт As Integer) As Программа
        Return New Программа("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & порт, порт)
    End Function

    ''' <summary>An HTTP server: records each request's path and query and answers with Ответ.</summary>
    Public Class ВебСервер
        Implements IDisposable
        Private ReadOnly Л As New HttpListener
        Public ReadOnly Запросы As New List(Of String)
        Public Ответ As Func(Of HttpListenerRequest, String)

        Public Sub New(ByVal порт As Integer)
            Л.Prefixes.Add("http://127.0.0.1:" & порт & "/")
            Л.Start()
            Л.BeginGetContext(AddressOf Принять, Nothing)
        End Sub

        Private Sub Принять(ByVal р As IAsyncResult)
            Dim к As HttpListenerContext
            Try
                к = Л.EndGetContext(р)
                Л.BeginGetContext(AddressOf Принять, Nothing)
            Catch
                Exit Sub
            End Try
            SyncLock Запросы
                Запросы.Add(Uri.UnescapeDataString(к.Request.RawUrl))
            End SyncLock
            Dim б = Encoding.UTF8.GetBytes(Ответ(к.Request))
            к.Response.ContentType = "text/html; charset=utf-8"
            к.Response.OutputStream.Write(б, 0, б.Length)
            к.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Л.Close()
        End Sub
    End Class

    ''' <summary>Remembers the text or tick of the given controls; Вернуть puts them back and empties the given tables.</summary>
    Public Class Снимок
        Private ReadOnly Возвраты As New List(Of Action)

        Public Sub New(ParamArray ByVal элементы() As Control)
            For Each э In элементы
                Dim к = э
                If TypeOf к Is CheckBox Then
                    Dim v = CType(к, CheckBox).Checked
                    Возвраты.Add(Sub() CType(к, CheckBox).Checked = v)
                ElseIf TypeOf к Is DataGridView Then
                    Возвраты.Add(Sub() CType(к, DataGridView).Rows.Clear())
                ElseIf TypeOf к Is RadioButton Then
                    Dim v = CType(к, RadioButton).Checked
                    If v Then Возвраты.Add(Sub() CType(к, RadioButton).Checked = True)
                Else
                    Dim v = к.Text
                    Возвраты.Add(Sub() к.Text = v)
                End If
            Next
        End Sub

        Public Sub Вернуть()
            Ui.Run(Sub() Возвраты.ForEach(Sub(д) д()))
        End Sub
    End Class

    ''' <summary>Waits until the server has printed the given number of letters.</summary>
    Public Function Письма(ByVal сервер As Программа, ByVal сколько As Integer) As String()
        Dim конец = DateTime.Now.AddSeconds(10), п As String()
        Do
            п = сервер.Вывод.Split({"---------- MESSAGE FOLLOWS ----------"}, StringSplitOptions.None).Skip(1).ToArray()
            If п.Length >= сколько AndAlso п.Last().Contains("END MESSAGE") OrElse DateTime.Now > конец Then Return п
            Threading.Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>The text of a letter's base64 parts.</summary>
    Public Function Раскодировать(ByVal письмо As String) As String
        Dim итог As New StringBuilder, кусок As New StringBuilder
        For Each л In (письмо & vbLf).Split(ChrW(10)).Select(Function(x) x.TrimEnd(ChrW(13)))
            If л.Length >= 4 AndAlso RegularExpressions.Regex.IsMatch(л, "^[A-Za-z0-9+/]+=*$") Then
                кусок.Append(л)
            ElseIf кусок.Length > 0 Then
                итог.Append(Encoding.UTF8.GetString(Convert.FromBase64String(кусок.ToString())))
                кусок.Clear()
            End If
        Next
        Return итог.ToString()
    End Function

    ''' <summary>A control of a form by its name, for the forms that keep theirs private.</summary>
    Public Function Элемент(Of T As Control)(ByVal форма As Form, ByVal имя As String) As T
        Return CType(форма.Controls.Find(имя, True)(0), T)
    End Function

    Public ReadOnly Property ПапкаПрограммы As String
        Get
            Return Path.GetFullPath(Path.Combine(Ui.Папка, "..", "..", "..", "..", "src", "bin", "Debug"))
        End Get
    End Property
End Module
