Imports System.Windows.Forms
Imports System.IO
Imports System.Threading
Imports System.Media
Imports System.Management


Partial Public Class Настр
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tablo_USB As System.Windows.Forms.Label
    Friend WithEvents N As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Канал As System.Windows.Forms.DataGridViewTextBoxColumn


    Public Sub DutyFrames(ByVal Минут As String)
        ' There is one folder per day under Отчёты, created on the first report of that day.
        Dim FilePath As String = Application.StartupPath() & "\Отчёты\" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000")
        If (Not System.IO.Directory.Exists(FilePath)) Then System.IO.Directory.CreateDirectory(FilePath)
        'есть папка Отчёты с отчётами по датам, в которую будем всё подряд сохранять

        Фест.ВремяОтчёта = Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")

        ' Only "2" and "5" set a subject. Any other value keeps whatever subject Фест already
        ' held.
        If Минут = "2" Then Фест.ТемаОтчёта = "Периодич.фотоотчёт каждые " & Минут & " минуты"
        If Минут = "5" Then Фест.ТемаОтчёта = "Периодич.фотоотчёт каждые " & Минут & " минут"


        If ZonaProsmotra_T4k.Checked = True Then
            ' Opacity is set to 0 before Show, so the window opens without becoming visible.
            Prosmotr.Opacity = 0     'уменьшая прозрачность, отодвинем проблему мерцания iexplorer-а в этом окне
            Prosmotr.Show()
        End If

        FotoOt4et_Tmr.Interval = 200
        FotoOt4et_Tmr.Start()
        ' The shutter sound is suppressed while ДеньНочь_кн is coloured DodgerBlue.
        If (FotoZatvorSnd_V.Checked = True And Not Фест.ДеньНочь_кн.ForeColor = System.Drawing.Color.DodgerBlue) Then
            PLRs.PlaySound2("Zatvor", "BG")
        End If 'звук затвора 

        ScreenShot_кн.Image = My.Resources.Shooting

    End Sub

    Private Sub KolvoSnyatuh_Lbl_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KolvoSnyatuh_Lbl.Click
        KolvoSnyatuh_Lbl.Text = "0"
        ' The label resets to 0 while the counter restarts at 10.
        NumberPP = 10
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()

    End Sub

    Private Sub Inst_CB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inst_CB.SelectedIndexChanged
        Focus_Out()
    End Sub

    Private Sub SelectBehold_Aini_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВыбратьПрофильАканаловBehold_кн.Click
        Dim OFD As New OpenFileDialog
        PLRs.PlaySound2("Vshick", "BG")
        OFD.FileName = Behold_Aini_TB.Text
        Try
            OFD.ShowDialog()
        Catch
        End Try
        Behold_Aini_TB.Text = OFD.FileName
        ' If the dialog is cancelled, FileName keeps the value set above, so the current file is
        ' reloaded.
        RefreshChnlsFromBehold_INI_кн_клк(sender, e)

        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub


    Private Sub RefreshChnlsFromBehold_INI_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОбновитьСписокКаналовИзBehold_кн.Click
        Dim iStr As String
        Dim strChnl As String = ""
        Dim ChnlNom As Short
        Dim чтоДелатьДальше As Boolean = False
        Dim ПолнПутьJustExist As String
        ChnlNom = 0

        PLRs.PlaySound2("Vshick", "BG")

        ПолнПутьJustExist = Trim(Behold_Aini_TB.Text)
        ' An empty or missing path returns before the grid is cleared, so the previous channel
        ' list stays on screen.
        If ПолнПутьJustExist = "" Or File.Exists(ПолнПутьJustExist) = False Then
            MsgBox("Поле пути к файлу ini аналоговых каналов Behold-a не заполнено или" & vbCr & _
             "указанного в этом поле файла не существует." & vbCr & _
            "Программа может работать некорректно.", MsgBoxStyle.OkOnly, Me.ProductName)
            Return
        End If
        СписокКаналов.Rows.Clear()
        СписокКаналов.ClearSelection()

        Try
            ' This frees file number 12 in case an earlier read left it open, so FileOpen on the
            ' same number can go ahead.
            FileClose(12)
            FileOpen(12, ПолнПутьJustExist, OpenMode.Input, OpenAccess.Default)
        Catch
            MsgBox("Ошибка открытия файла ini аналоговых каналов Behold." & vbCr & _
            ПолнПутьJustExist & vbCr & _
            "Возможно, его не существует или он занят другим приложением." & vbCr & _
            "Программа может работать некорректно.", MsgBoxStyle.OkOnly, Me.ProductName)
            Return
        End Try

        ' A channel row is hidden when the line before its Name= is SkipThis=1. After each Name=
        ' the flag is set back to True, so the next channel is also hidden unless a SkipThis=0
        ' comes first. For "SkipThis=0, Name=A, Name=B", A is shown and B is hidden.
        Do While Not EOF(12)
            iStr = LineInput(12)
            ' Lines are compared exactly, so "SkipThis = 1" or a line with trailing spaces does
            ' not change the flag.
            If iStr = "SkipThis=1" Then чтоДелатьДальше = True
            If iStr = "SkipThis=0" Then чтоДелатьДальше = False
            ' Hidden channels are counted too, so the N column gives each channel's position in
            ' the file, not its position among the visible rows.
            If iStr.StartsWith("Name=") Then ChnlNom = ChnlNom + 1
            If iStr.StartsWith("Name=") Then
                СписокКаналов.Rows.Add()
                СписокКаналов("N", СписокКаналов.Rows.Count - 1).Value = ChnlNom.ToString
                СписокКаналов("Канал", СписокКаналов.Rows.Count - 1).Value = iStr.Replace("Name=", "")
                If чтоДелатьДальше = True Then СписокКаналов.Rows(СписокКаналов.Rows.Count - 1).Visible = False
                чтоДелатьДальше = True
            End If
        Loop
        FileClose(12)
        Focus_Out()
    End Sub


    Private Sub НазвРстTest_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles НазвРстTest_PB.Click
        Dim strPath As String
        Dim strNerealChnls As String = ""

        Focus_Out() 'иначе первый проигрываемый заголовок будет выделен
        НазвРстTest_PB.Refresh()

        ' Hidden rows are skipped channels and get no colour and no sound.
        For I = 0 To СписокКаналов.RowCount - 1
            If СписокКаналов.Rows(I).Visible = False Then GoTo ПерейтиКследщ
            ' The channel name is used as the .wav file name as it stands, so it must match the
            ' file name in CHANNELs exactly.
            strPath = Application.StartupPath + "\CHANNELs\" + СписокКаналов("Канал", I).Value + ".wav"
            If File.Exists(strPath) = True Then
                СписокКаналов("Канал", I).Style.BackColor = Color.LimeGreen
                СписокКаналов.Refresh()
                My.Computer.Audio.Play(strPath, AudioPlayMode.WaitToComplete)
            Else
                СписокКаналов("Канал", I).Style.BackColor = Color.Tomato
                СписокКаналов.Refresh()

                ' Missing names are joined with CrLf, one per line in the message below.
                If strNerealChnls = "" Then strNerealChnls = СписокКаналов("Канал", I).Value Else strNerealChnls = strNerealChnls + vbCrLf + СписокКаналов("Канал", I).Value
            End If

ПерейтиКследщ:
        Next

        If strNerealChnls <> "" Then
            PLRs.PlaySound2("Cria", "Wait")
            MsgBox("Звуковые файлы названий ТВ каналов:" & vbCrLf & vbCrLf & strNerealChnls & vbCrLf & vbCrLf & _
                   "не могут быть воспроизведены, т.к. их нет в папке" & vbCrLf & vbCrLf & Application.StartupPath & "\CHANNELs\" & ".", _
                   MsgBoxStyle.OkOnly, Application.ProductName & "    Проверка звук.файлов - названий ТВ каналов")

        Else
            PLRs.PlaySound2("Pic", "Wait")
        End If

        Focus_Out()

    End Sub

    Private Sub Проверить_ВКЛ_ОТКЛ_кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Проверить_ВКЛ_ОТКЛ_кн.Click
        Фест.ПровВремениВклОтклКонтроляРст(sender)
        Focus_Out()
        Табло_Кан.Focus()
    End Sub

    Private Sub Opisanie_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opisanie_кн.Click
        If File.Exists(Application.StartupPath & "\" & "Elvidex_OPISANIE.chm") = True Then
            Открыть(Application.StartupPath & "\" & "Elvidex_OPISANIE.chm")
            PLRs.PlaySound2("Vshick", "BG")
        Else
            MsgBox("Файла описания" & vbCrLf & Application.StartupPath & "\" & "Elvidex_OPISANIE.chm" & vbCrLf & "не существует." & vbCrLf & "Возможно, он был удалён или перемещён пользователем.", MsgBoxStyle.OkOnly, Application.ProductName & ":  вызов файла описания/справки")
        End If
        Focus_Out()
    End Sub

    ''' <summary>
    ''' F1 opens the same help file as the Opisanie_кн button.
    ''' </summary>
    Public Sub Nastr_HotKeys(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            If File.Exists(Application.StartupPath & "\" & "Elvidex_OPISANIE.chm") = True Then
                Открыть(Application.StartupPath & "\" & "Elvidex_OPISANIE.chm")
                PLRs.PlaySound2("Vshick", "BG")
            Else
                MsgBox("Файла описания" & vbCrLf & Application.StartupPath & "\" & "Elvidex_OPISANIE.chm" & vbCrLf & "не существует." & vbCrLf & "Возможно, он был удалён или перемещён пользователем.", MsgBoxStyle.OkOnly, Application.ProductName & ":  вызов файла описания/справки")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Focus_Out is called twice here.
    ''' </summary>
    Private Sub ИнтОпроса_Нсп_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Focus_Out()
        Focus_Out()

    End Sub

    Private Sub ИнтОпроса_Нсп_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ShowФЗonСтарт_V_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowФЗonСтарт_V.CheckedChanged
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

    ''' <summary>
    ''' One handler serves the refresh buttons on several tabs. All of them reload the settings
    ''' through Nastr_Load.
    ''' </summary>
    Private Sub ОбновитьНастр_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОбновитьНастрФО_кн.Click, _
ОбновитьНастрК_кн.Click, _
ОбновитьНастрЭ_кн.Click, _
ОбновитьНастрЗС_кн.Click

        ОбновитьНастрОбщ_кн_клк(sender, e)

        Табло_Кан.Text = ""

        Табло_Кан.Focus()
        Табло_Экр.Focus()
        ОбластьСъёмки_Л.Focus()  'чтобы прямоугольник выделения контрола не маячил на нижеследующей кнопке



    End Sub

    Private Sub ОбновитьНастрОбщ_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОбновитьНастрОбщ_кн.Click


        Nastr_Load(sender, e)

        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()


    End Sub

    ''' <summary>
    ''' Common settings are saved first and the channel list after them.
    ''' </summary>
    Private Sub СохранитьНастр_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрФО_кн.Click, _
СохранитьНастрК_кн.Click, _
СохранитьНастрЭ_кн.Click, _
СохранитьНастрЗС_кн.Click


        СохранитьНастрОбщ_кн_клк(sender, e)

        ТС.СохрСписокКаналов()


        Табло_Кан.Focus()
        Табло_Экр.Focus()
        ОбластьСъёмки_Л.Focus()  'чтобы прямоугольник выделения контрола не маячил на нижеследующей кнопке


    End Sub

    Private Sub Свернуть_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СвернутьФО_кн.Click, _
СвернутьСМС_кн.Click, _
СвернутьK_кн.Click, _
СвернутьEm_кн.Click, _
СвернутьHTTP_кн.Click, _
СвернутьЭ_кн.Click, _
СвернутьЗС_кн.Click, _
СвернутьUSB_кн.Click



        ' Each Focus call moves the focus on, and only the last one, ОбластьСъёмки_Л, keeps it.
        Tablo_USB.Focus()
        Табло_Em.Focus()
        Табло_СМС_eeee.Focus()
        Табло_Кан.Focus()
        Табло_Экр.Focus()

        HTTP_Focus_Out()

        ОбластьСъёмки_Л.Focus() 'чтобы прямоугольник выделения контрола не маячил на нижеследующей кнопке


        СвернутьОбщ_кн_клк(sender, e)


    End Sub

    Private Sub Пояснение_Л_клк(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Текст_ТБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТекстСМС_ТБ.Click
        ' Clicking clears the gray placeholder once. After that the colour is Gainsboro and clicks
        ' keep the text.
        If ТекстСМС_ТБ.ForeColor = System.Drawing.Color.Gray Then ТекстСМС_ТБ.Text = "" : ТекстСМС_ТБ.ForeColor = System.Drawing.Color.Gainsboro
    End Sub

    Private Sub ТекстEM_ТБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТекстEM_ТБ.Click
        If ТекстEM_ТБ.ForeColor = System.Drawing.Color.Gray Then ТекстEM_ТБ.Text = "" : ТекстEM_ТБ.ForeColor = System.Drawing.Color.Gainsboro
    End Sub

    Private Sub ТемаEM_ТБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТемаEM_ТБ.Click
        If ТемаEM_ТБ.ForeColor = System.Drawing.Color.Gray Then ТемаEM_ТБ.Text = "" : ТемаEM_ТБ.ForeColor = System.Drawing.Color.Gainsboro
    End Sub

    Private Sub ТекстСМС_ТБ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТекстСМС_ТБ.TextChanged
        ' Gray marks the placeholder text, which is not counted.
        If ТекстСМС_ТБ.ForeColor <> Color.Gray Then
            Знаков_Л.Text = ТекстСМС_ТБ.Text.Length.ToString & "/" & (70 - ТекстСМС_ТБ.Text.Length).ToString
            If (70 - ТекстСМС_ТБ.Text.Length) < 0 Then Знаков_Л.ForeColor = Color.OrangeRed Else Знаков_Л.ForeColor = Color.LimeGreen

        End If
        ' Any text that does not start with the placeholder wording counts as real input and
        ' leaves the gray state.
        If ТекстСМС_ТБ.Text.StartsWith("Текст сообщения") = False Then ТекстСМС_ТБ.ForeColor = Color.Gainsboro

    End Sub

    Private Sub ТекстEM_ТБ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТекстEM_ТБ.TextChanged
        If ТекстEM_ТБ.ForeColor <> Color.Gray Then ЗнаковEm_Л.Text = ТекстEM_ТБ.Text.Length.ToString
        If ТекстEM_ТБ.Text.StartsWith("Текст сообщения для отправки E-mail вручную") = False Then ТекстEM_ТБ.ForeColor = Color.Gainsboro
    End Sub

    Private Sub ТемаEM_ТБ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ТемаEM_ТБ.TextChanged
        If ТемаEM_ТБ.Text.StartsWith("Тема письма") = False Then ТемаEM_ТБ.ForeColor = Color.Gainsboro
    End Sub

    Private Sub СохрНастрEM_Кн_Клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрEm_кн.Click
        СохранитьНастрОбщ_кн_клк(sender, e)
        ТС.СохрНастрEM()
        EM_Focus_Out()
    End Sub

    Private Sub СохрНастрСМС_Кн_Клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрСМС_кн.Click
        СохранитьНастрОбщ_кн_клк(sender, e)
        ТС.СохрНастрСМС()
        СМС_Focus_Out()
    End Sub

    ''' <summary>
    ''' The HTTP tab saves through the same ТС.СохрНастрСМС routine as the SMS tab.
    ''' </summary>
    Private Sub СохрНастрHTTP_Кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрHTTP_кн.Click
        СохранитьНастрОбщ_кн_клк(sender, e)
        ТС.СохрНастрСМС()
        HTTP_Focus_Out()
    End Sub

    Private Sub СохрНастрUSBmodem_Кн_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрUSB_кн.Click
        СохранитьНастрОбщ_кн_клк(sender, e)
        Tablo_USB.Focus()

    End Sub

    Private Sub ОтправитьСМС_Кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОтправитьСМС_Кн.Click
        Табло_СМС_eeee.Text = ""
        Табло_СМС_http.Text = ""
        Табло_СМС_eeee.ForeColor = System.Drawing.Color.Gainsboro
        Табло_СМС_http.ForeColor = System.Drawing.Color.Gainsboro
        СМСвручную = True
        ТС.ОтправитьСМС(ТекстСМС_ТБ.Text)
        СМСвручную = False
        СМС_Focus_Out()
    End Sub

    ''' <summary>
    ''' A new browser is added at the top left with a height of 100. The designer's WebBrowserr is
    ''' hidden, and MyWBrowser points to the new control.
    ''' </summary>
    Public Sub CreateWebBrowser()
        Dim WBr2 As WebBrowser = New WebBrowser
        With WBr2
            .Left = 0
            .Top = 0
            .Height = 100
            .Visible = True
        End With

        WebBrowserr.Visible = False
        MyWBrowser = WBr2

        Me.Controls.Add(WBr2)
        MyWBrowser.Show()

    End Sub

    Public Sub ОтправитьСМС_http(ByVal ТекстСМС As String, ByVal NтелефонаКОМУ As String)

        Табло_СМС_http.Text = ""
        Табло_СМС_http.ForeColor = System.Drawing.Color.Gainsboro
        СМСвручную = True
        ТекстСМС = Translit(ТекстСМС)

        Табло_СМС_http.Text = ""
        Табло_СМС_http.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        ' For example, server "<server>", text "Privet", phone "123" and key "k" give
        ' "<server>?text=Privet&phone=123&key=k".
        Dim Full_http As String = (http_сервер_ТБ.Text & "?text=" & _
                                                           Uri.EscapeDataString(ТекстСМС) & _
                                                           "&phone=" & NтелефонаКОМУ & _
                                                           "&key=" & ПВ_ТБ.Text)

        Full_http_ТБ.Text = Full_http
        Full_http_ТБ.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        Try
            ' Navigate returns before the gateway answers. The success text only means the URI
            ' parsed and loading started; the catch only handles a malformed URI from New Uri.
            WebBrowserr.Navigate(New Uri(Full_http))
            Табло_СМС_http.Text = "СМС  " & NтелефонаКОМУ & "  отправлено УСПЕШНО"
            Табло_СМС_http.ForeColor = System.Drawing.Color.FromArgb(0, 192, 0)
            http_сервер_ТБ.ForeColor = System.Drawing.Color.FromArgb(0, 192, 0)
        Catch ex As UriFormatException
            Табло_СМС_http.Text = "СМС  " & NтелефонаКОМУ & "  НЕ отправлено" & vbCrLf & ex.Message
            Табло_СМС_http.ForeColor = System.Drawing.Color.OrangeRed
            http_сервер_ТБ.ForeColor = System.Drawing.Color.OrangeRed
            WebBrowserr.Stop()
        End Try

    End Sub

    Private Sub ОтправитьEm_Кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОтправитьEm_Кн.Click
        Табло_Em.Text = ""
        Табло_Em.ForeColor = System.Drawing.Color.Gainsboro
        ' EMвручную marks the Send_Em call as a manual send in the same way.
        EMвручную = True
        Send_Em(ТемаEM_ТБ.Text, ТекстEM_ТБ.Text)
        EMвручную = False
        EM_Focus_Out()
    End Sub


End Class
