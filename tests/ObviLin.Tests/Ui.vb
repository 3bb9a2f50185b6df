Imports System.Threading

''' <summary>
''' All forms of the program live on one thread with a message loop, as in the running program;
''' tests hand their work to it. StartupPath is this folder: each test class that needs settings
''' writes them into Настройки\ here before the forms are made.
''' </summary>
Public Module Ui
    Private Поток As Thread
    Private Хозяин As Form
    Private ReadOnly Готов As New ManualResetEvent(False)

    ''' <summary>The texts of the message boxes the program showed, in order; each is answered OK.</summary>
    Public ReadOnly Сообщения As New List(Of String)

    Private Sub ЗакрытьСообщения(ByVal sender As Object, ByVal e As EventArgs)
        For Each ф As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If ф.GetType().Name = "MessageBoxForm" Then
                Dim поле = ф.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                SyncLock Сообщения
                    Сообщения.Add(If(поле Is Nothing, ф.Text, CStr(поле.GetValue(ф))))
                End SyncLock
                ф.DialogResult = DialogResult.OK
                ф.Close()
            End If
        Next
    End Sub

    Public ReadOnly Property Папка As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public Sub Run(ByVal действие As Action)
        SyncLock Готов
            If Поток Is Nothing Then
                Подготовить()
                Поток = New Thread(Sub()
                                       Хозяин = New Form()
                                       Dim h = Хозяин.Handle
                                       Dim т As New Windows.Forms.Timer With {.Interval = 150}
                                       AddHandler т.Tick, AddressOf ЗакрытьСообщения
                                       т.Start()
                                       Готов.Set()
                                       Application.Run()
                                   End Sub)
                Поток.IsBackground = True
                Поток.SetApartmentState(ApartmentState.STA)
                Поток.Start()
                Готов.WaitOne()
                ' The program starts with its main form, whose Load makes and loads the others.
                Хозяин.Invoke(Sub() ObviLin.My.MyProject.Forms.Фест.Show())
            End If
        End SyncLock
        Dim ошибка As Exception = Nothing
        Хозяин.Invoke(Sub()
                          Try
                              действие()
                          Catch ex As Exception
                              ошибка = ex
                          End Try
                      End Sub)
        If ошибка IsNot Nothing Then Throw New Exception(ошибка.Message, ошибка)
    End Sub

    ''' <summary>
    ''' A tuner profile with three channels, named in the general settings, so that the settings
    ''' form fills its channel list without asking.
    ''' </summary>
    Private Sub Подготовить()
        Dim профиль = Path.Combine(Папка, "BeholdTV", "Channels", "TV", "Moscow.ini")
        Directory.CreateDirectory(Path.GetDirectoryName(профиль))
        File.WriteAllLines(профиль, {"[Channel1]", "SkipThis=0", "Name=Первый", "[Channel2]", "SkipThis=0", "Name=Второй", "[Channel3]", "SkipThis=0", "Name=Третий"})
        File.WriteAllLines(Path.Combine(Папка, "Настройки", "ОбщНастройки.ini"), {"Профиль A-каналов Beholda=" & профиль})
    End Sub

    ''' <summary>Lets the message loop run for a while, e.g. for timers.</summary>
    Public Sub Pump(ByVal мс As Integer)
        Dim конец = DateTime.Now.AddMilliseconds(мс)
        While DateTime.Now < конец
            Run(Sub() Application.DoEvents())
            Thread.Sleep(20)
        End While
    End Sub

    Public ReadOnly Property ОтчётСегодня As String
        Get
            Return Path.Combine(Папка, "Отчёты", DateTime.Today.ToString("dd.MM.yyyy") & ".txt")
        End Get
    End Property

    Public Function ТекстОтчёта() As String
        If Not File.Exists(ОтчётСегодня) Then Return ""
        ' The program's timers hold the file alone while they add a line: then it is read again.
        For раз = 1 To 19
            Try
                Return File.ReadAllText(ОтчётСегодня)
            Catch ex As IOException
                Thread.Sleep(50)
            End Try
        Next
        Return File.ReadAllText(ОтчётСегодня)
    End Function
End Module
