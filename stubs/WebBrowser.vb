' Stand-in for the built-in browser that sends SMS through the http gateway: Mono's WebBrowser
' makes no request. Navigate fetches the page over HTTP and DocumentText gives it back. A page the
' server answers with an error code is read like any other; when no page can be had, the text is
' the browser's own error page. Compiled into the program, where it takes the place of
' System.Windows.Forms.WebBrowser for the forms that name WebBrowser without its namespace.
Public Class WebBrowser
    Inherits System.Windows.Forms.WebBrowser

    Private Страница As String = ""
    Private Загружено As Boolean

    Public Shadows Sub Navigate(ByVal urlString As String)
        ' A malformed address throws UriFormatException, as the browser does.
        Dim адрес As New Uri(urlString)
        Try
            Using клиент As New Net.WebClient
                клиент.Encoding = System.Text.Encoding.UTF8
                Страница = клиент.DownloadString(адрес)
            End Using
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            Using чтение As New IO.StreamReader(ex.Response.GetResponseStream(), System.Text.Encoding.UTF8)
                Страница = чтение.ReadToEnd()
            End Using
        Catch ex As Net.WebException
            Страница = "Действие отменено" & vbCrLf & ex.Message
        End Try
        Загружено = True
    End Sub

    Public Shadows ReadOnly Property DocumentText As String
        Get
            Return Страница
        End Get
    End Property

    ' Navigate returns with the page loaded, so the page is complete once it has been called.
    Public Shadows ReadOnly Property ReadyState As WebBrowserReadyState
        Get
            Return If(Загружено, WebBrowserReadyState.Complete, WebBrowserReadyState.Uninitialized)
        End Get
    End Property

End Class
