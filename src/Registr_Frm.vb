' Collects hardware identifiers and user details into a request for the full version of the
' program and emails it over SMTP. Полудинес queries WMI for disks, processor and motherboard,
' fills the list box with the visible entries, and builds ДискиИихСН, the full text that later
' goes into the letter. Every edit to the name, e-mail or chosen device runs
' Активация_кн_ОТПРАВИТЬ, which enables the send button only once all required fields pass. The
' send handler then combines these fields with values from Настр, Вник and About into a
' MailMessage.
Imports System.Net.Mail
Imports System.Management

Public Class Registr_Frm
    ''' <summary>
    ''' Fixed recipient of every registration request built in the send handler.
    ''' </summary>
    Const ПочтаРегистрации As String = "registration@vendor.example"
    ''' <summary>
    ''' Lines of type, model and serial separated by tabs, rebuilt from scratch on each Полудинес
    ''' call and pasted into the mail body.
    ''' </summary>
    Dim ДискиИихСН As String = ""
    Dim TextPisma As Boolean = False
    ''' <summary>
    ''' One-shot flag: the first click on the receipt box clears its placeholder, and later clicks
    ''' leave typed text alone.
    ''' </summary>
    Dim Nkvitancii As Boolean = False
    Dim НазвДиска As Boolean = False
    ''' <summary>
    ''' Same one-shot placeholder clearing as Nkvitancii, for the e-mail box.
    ''' </summary>
    Dim Emaill As Boolean = False
    ''' <summary>
    ''' Same one-shot placeholder clearing, for the user name box.
    ''' </summary>
    Dim ИмяПольз As Boolean = False

#Region "СведенияОДисках"

    ''' <summary>
    ''' Holds one disk's model and interface type from Win32_DiskDrive plus a serial paired later
    ''' from Win32_PhysicalMedia.
    ''' </summary>
    Public Class DriveInfo
        Private _model As String
        Private _type As String
        Private _serialNumber As String

        Public Property Model() As String
            Get
                Return _model
            End Get
            Set(ByVal value As String)
                _model = value
            End Set
        End Property

        Public Property [Type]() As String
            Get
                Return _type
            End Get
            Set(ByVal value As String)
                _type = value
            End Set
        End Property

        Public Property SerialNumber() As String
            Get
                Return _serialNumber
            End Get
            Set(ByVal value As String)
                _serialNumber = value
            End Set
        End Property

    End Class

#End Region


    Private Sub Registr_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The registration state is read from About's label text, so the check depends on that
        ' label's exact wording, "Программа зарегистрирована".
        If About.Рли_Л.Text.StartsWith("Программа зарегистрирована") Then
            Табло.Text = "Ваш экземпляр программы" & vbCrLf & _
                Application.ProductName & vbCrLf & vbCrLf & "уже зарегистрирован."
            Табло.ForeColor = Color.Green
        Else
            Табло.Text = "Зaявкa нa пoлную вepсию пpoгрaммы  " & vbCrLf & _
                Application.ProductName & "." & vbCrLf & _
                "Для пoлучeния пoлной вeрcии прoграммы оплатите её," & vbCrLf & _
                "заполните все поля и отправьте заявку."
            Табло.ForeColor = Color.Black
        End If
        Настр.TopMost = False
        Полудинес()

        ОтправитьЗапрос_Кн.Focus()

    End Sub

    Private Sub Registr_Frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Setting this text raises TextChanged, so Активация_кн_ОТПРАВИТЬ runs once the form is
        ' visible.
        TextPisma_TB.Text = "Прошу выслать мне полную версию программы" & vbCrLf & _
        Application.ProductName & "." & vbCrLf & _
        "Программа оплачена."
        Focus_Out()
    End Sub

    ''' <summary>
    ''' Re-reading the devices resets the chosen device label, so the send button is re-evaluated
    ''' and becomes disabled again.
    ''' </summary>
    Private Sub ОбновитьСписокДисков_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОбновитьСписокДисков_кн.Click
        Полудинес()
        Активация_кн_ОТПРАВИТЬ()
        Focus_Out()
    End Sub

    Private Sub Полудинес()
        ДискиИихСН = ""
        ДискПривязки_Л.Text = "Диск привязки не выбран"
        СписокДисков_ЛБ.Items.Clear()
        ' The ID helpers are instance methods, so they are reached through this separate form
        ' instance.
        Dim MotherBoardClass As New Registr_Frm

        Dim Model As String = ""
        Dim Type As String = ""
        Dim Serial As String = ""
        Type = ""
        Model = ""
        Serial = ""

        Dim disklist As New ArrayList()
        Dim driveSearcher As New ManagementObjectSearcher

        ' get model and type
        driveSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

        Dim info As DriveInfo
        Dim wmi_HD As ManagementObject
        ' Each disk yields one DriveInfo in enumeration order; SerialNumber stays Nothing until
        ' the next loop fills it.
        For Each wmi_HD In driveSearcher.Get()
            info = New DriveInfo()
            info.Model = wmi_HD("Model").ToString()
            info.Type = wmi_HD("InterfaceType").ToString()
            disklist.Add(info)
        Next

        ' get serial
        driveSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")

        Dim i As Integer = 0
        Dim drive As DriveInfo
        Dim serialwmi As ManagementObject
        ' Serials are matched to disks only by position in both WMI results, and surplus
        ' physical-media rows are dropped. If there are fewer rows, the last disks keep a Nothing
        ' serial, which Trim later turns into "".
        For Each serialwmi In driveSearcher.Get()
            If i >= disklist.Count Then Exit For
            drive = DirectCast(disklist(i), DriveInfo)
            ' A missing SerialNumber property becomes the literal "None" rather than an empty
            ' field.
            If serialwmi("SerialNumber") Is Nothing Then
                drive.SerialNumber = "None"
            Else
                drive.SerialNumber = serialwmi("SerialNumber").ToString()
            End If
            i += 1
        Next

        For Each drive In disklist

            ' remove unwanted whitespaces and words
            Type = Trim(drive.Type)
            Model = Trim(drive.Model)
            Serial = Trim(drive.SerialNumber)
            ' Removes generic words anywhere in the model, so "ST1000 ATA Device" becomes "ST1000"
            ' after the final Trim, while the serial is kept only in ДискиИихСН.
            Model = Replace(Model, "ATA", "")
            Model = Replace(Model, "USB", "")
            Model = Replace(Model, "Device", "")
            Model = Trim(Model)

            СписокДисков_ЛБ.Items.Add(Type & vbTab & Model)
            If ДискиИихСН = "" Then
                ДискиИихСН = Type & vbTab & Model & vbTab & Serial
            Else
                ДискиИихСН = ДискиИихСН & vbCrLf & Type & vbTab & Model & vbTab & Serial
            End If
        Next
        Dim ProcessorID As String = MotherBoardClass.GetProcessorId.ToString
        Dim MotherBoardID As String = MotherBoardClass.GetMotherBoardID.ToString

        СписокДисков_ЛБ.Items.Add("Процессор")
        ' A board serial left as a "To be filled" placeholder is hidden from the list, but it is
        ' still appended to ДискиИихСН below.
        If MotherBoardID.StartsWith("To be filled") <> True Then
            СписокДисков_ЛБ.Items.Add("Материнская плата")
        End If

        ДискиИихСН = ДискиИихСН & vbCrLf & "Процессор" & vbTab & ProcessorID
        ДискиИихСН = ДискиИихСН & vbCrLf & "Материнская плата" & vbTab & MotherBoardID
    End Sub

    ''' <summary>
    ''' Returns the volume serial through late-bound Scripting.FileSystemObject. "C" becomes "C:\"
    ''' and is resolved to its drive before SerialNumber is read.
    ''' </summary>
    Public Function Дисн(ByVal Буква As String) As String

        Буква = Буква & ":" & "\"

        Dim Serial As String
        Dim Drive As Object
        Dim FSO As Object
        FSO = CreateObject("Scripting.FileSystemObject")
        Drive = FSO.GetDrive(FSO.GetDriveName(FSO.GetAbsolutePathName(Буква)))
        Serial = Drive.SerialNumber

        FSO = Nothing
        Drive = Nothing

        Return Serial

    End Function
    Private Sub RegistrD_Frm_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ОтправитьЗапрос_Кн.Focus()
    End Sub

    Private Sub Tablo_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Табло.Click
        Табло.Text = "Заявка на полную версию программы  " & vbCrLf & _
        Application.ProductName & "."
        Табло.ForeColor = Color.Black
        Табло.Focus()
    End Sub

    Private Sub СписокДисков_ЛБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СписокДисков_ЛБ.Click
        ' Clicking the list resets the banner to the plain request title, which replaces any
        ' earlier success or failure message.
        Tablo_клк(sender, e)
        Exit Sub
    End Sub

    Private Sub СписокДисков_ЛБ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СписокДисков_ЛБ.SelectedIndexChanged
        ' The selected list text, for example "IDE<tab>ST1000" or "Процессор", becomes the device
        ' label that the send check and the mail body use.
        Dim ВыбДискиИихSerial As String = CStr(СписокДисков_ЛБ.SelectedItem)
        ДискПривязки_Л.Text = Trim(ВыбДискиИихSerial)
        ДискПривязки_Л.ForeColor = Color.Black
    End Sub

    Private Sub TextPisma_TB_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextPisma_TB.Click
    End Sub

    Private Sub Nkvitancii_TB_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles НмрКвитанции_ТБ.Click
        ' Clears the placeholder only on the first click, so typed text is never wiped by later
        ' clicks.
        If Nkvitancii = False Then
            НмрКвитанции_ТБ.Text = ""
            НмрКвитанции_ТБ.ForeColor = Color.Black
            Nkvitancii = True
        End If
    End Sub

    Private Sub НазвДиска_ТБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Email_TB_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ЭлПочта_ТБ.Click
        If Emaill = False Then
            ЭлПочта_ТБ.Text = ""
            ЭлПочта_ТБ.ForeColor = Color.Black
            Emaill = True
        End If
    End Sub

    Private Sub ИмяПольз_ТБ_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ИмяПольз_ТБ.Click
        If ИмяПольз = False Then
            ИмяПольз_ТБ.Text = ""
            ИмяПольз_ТБ.ForeColor = Color.Black
            ИмяПольз = True
        End If
    End Sub

    Private Sub SendZaprosNaRegistr_кн_клк(ByVal sender As Object, ByVal e As System.EventArgs) Handles ОтправитьЗапрос_Кн.Click

        PLRs.PlaySound2("Vshick", "BG")

        Dim Ot As String

        Dim ФроllТиmm As String
        ' A fixed marker value is passed through unchanged. Otherwise Вник.ФроllТиmm holds two
        ' encoded dates split on "Y", and each part is decoded by FromTill into the start and end
        ' of the validity period.
        If Вник.ФроllТиmm = "НфСгДфрвр" Then
            ФроllТиmm = "НфСгДфрвр"
            Ot = "НфСгДфрвр"
        Else
            ФроllТиmm = CStr(FromTill(Split(Вник.ФроllТиmm, "Y")(0)))
            Ot = CStr(FromTill(Split(Вник.ФроllТиmm, "Y")(1)))
        End If

        ' The subject carries the typed user name, so requests can be told apart in the inbox.
        Dim Subject2 As String = "Запрос на зapeг. версию:  " & Application.ProductName & " " & ИмяПольз_ТБ.Text
        Dim Text2 As String = "Дата:              " & CStr(Date.Today) & vbCrLf & _
            "Имя пользователя:  " & Environ("username") & vbCrLf & _
            "Имя компьютера:    " & My.Computer.Name & vbCrLf & _
            "OS:                " & My.Computer.Info.OSFullName & vbCrLf & _
            "Программа:         " & Application.ProductName & vbCrLf & _
            "Версия программы:  " & ProductVersion & vbCrLf & _
            vbCrLf & "Пользователи:      " & vbCrLf & Replace(Вник.Синод, "•", "") & vbCrLf & _
            vbCrLf & "Регистрация:       " & vbCrLf & About.Рли_Л.Text & vbCrLf & _
            vbCrLf & "Срок действия:     " & ФроllТиmm & " - " & Ot & vbCrLf & _
            vbCrLf & "Устр-ва привязки:  " & vbCrLf & ДискиИихСН & vbCrLf & vbCrLf & _
            "Привязать к диску:" & vbCrLf & ДискПривязки_Л.Text & vbCrLf & vbCrLf & _
            "Просит полную версию программы  " & Application.ProductName & "." & vbCrLf & _
            "==========================================================" & vbCrLf & _
            TextPisma_TB.Text & vbCrLf & _
            "==========================================================" & vbCrLf & _
            "Адрес для обратной связи:" & vbTab & ЭлПочта_ТБ.Text & vbCrLf & vbCrLf & _
            "ФИО пользователя:" & vbTab & vbTab & ИмяПольз_ТБ.Text & vbCrLf & _
            "==========================================================" & _
            ""

        ' Sender, server, port, SSL and account all come from Настр; CInt throws if the port text
        ' is not numeric.
        Dim MailMsg2 As New MailMessage(Настр.ОтКого.Text, ПочтаРегистрации, Subject2, Text2)
        Dim client2 As New SmtpClient(Настр.ИмяСервера.Text, CInt(Настр.Порт.Text))
        client2.EnableSsl = Настр.SSL_V.Checked
        Dim Пароль As String = ""


        If Настр.Пароль.Text = "hitroumnijparoll" Or Настр.Пароль.Text = "2222" Then
            Пароль = "<SMTP_PASSWORD>"
        Else
            Пароль = Настр.Пароль.Text
        End If

        client2.Credentials = New System.Net.NetworkCredential(Настр.ИмяУчЗаписи.Text, Пароль)

        ' Any failure in Send, whether network, authentication or address format, falls into the
        ' same catch and shows the retry banner.
        Try
            client2.Send(MailMsg2)
            Табло.Text = "Зaявкa на рeгиcтpацию пpoгрaммы" & vbCrLf & _
                "OTПPAВЛЕHА УCПEШНО!" & vbCrLf & vbCrLf & _
                "В ближайшее время она будет рассмотрена."
            Табло.ForeColor = Color.Green
        Catch ex As Exception
            Табло.Text = "Зaявку нa пoлную вeрcию прoгpаммы" & vbCrLf & _
                "OTПРAВИTЬ HЕ УДAЛOCЬ!" & vbCrLf & vbCrLf & _
                "Пoпpoбуйтe eщё сейчас или пoпозжe."
            Табло.ForeColor = Color.OrangeRed
        End Try

        PLRs.PlaySound2("Vshick", "BG")

        Focus_Out()

    End Sub

    ''' <summary>
    ''' Decodes a string into a dotted date-like form. Real digits are first stripped, then each
    ''' listed letter maps to a digit, then the result is cut as 2 + "." + 2 + "." + 4 characters.
    ''' For example "FBШCHODL" gives "12345678", then "12.34.5678".
    ''' </summary>
    Friend Function FromTill(ByVal Datta) As Object

        ' Digits are removed before the letter mapping, so digits produced by the mapping survive.
        For I As Int16 = 0 To 9
            Datta = Replace(CStr(Datta), CStr(I), "")
        Next
        Datta = Replace(Datta, "F", "1")
        Datta = Replace(Datta, "B", "2")
        Datta = Replace(Datta, "Ш", "3")
        Datta = Replace(Datta, "C", "4")
        Datta = Replace(Datta, "H", "5")
        Datta = Replace(Datta, "O", "6")
        Datta = Replace(Datta, "D", "7")
        Datta = Replace(Datta, "L", "8")
        Datta = Replace(Datta, "G", "9")
        Datta = Replace(Datta, "E", "0")

        Datta = Replace(Datta, "S", "1")
        Datta = Replace(Datta, "Д", "2")
        Datta = Replace(Datta, "M", "3")
        Datta = Replace(Datta, "О", "4")
        Datta = Replace(Datta, "Z", "5")
        Datta = Replace(Datta, "T", "6")
        Datta = Replace(Datta, "Н", "7")
        Datta = Replace(Datta, "А", "8")
        Datta = Replace(Datta, "Е", "9")
        Datta = Replace(Datta, "U", "0")


        ' Inputs shorter than eight characters give short or empty middle parts instead of an
        ' error, because Mid and LSet pad or truncate.
        Datta = LSet(CStr(Datta), 2) & "." & Mid(Datta, 3, 2) & "." & Mid(Datta, 5, 4)

        FromTill = Datta

    End Function

    ''' <summary>
    ''' Also handles SelectedIndexChanged of the list, next to the dedicated handler that sets the
    ''' device label, so selection both updates the label and re-checks the button.
    ''' </summary>
    Private Sub TextPisma_TB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ЭлПочта_ТБ.TextChanged, TextPisma_TB.TextChanged, СписокДисков_ЛБ.SelectedIndexChanged, _
            ИмяПольз_ТБ.TextChanged
        Активация_кн_ОТПРАВИТЬ()
    End Sub

    Private Sub Активация_кн_ОТПРАВИТЬ()

        If (Trim(ДискПривязки_Л.Text) <> "Диск привязки не выбран" And Trim(ДискПривязки_Л.Text) <> "") And Len(Trim(ДискПривязки_Л.Text)) >= 2 And _
                (Trim(ИмяПольз_ТБ.Text) <> "Ваше имя" And Trim(ИмяПольз_ТБ.Text) <> "") And Len(Trim(ИмяПольз_ТБ.Text)) >= 2 And _
                (Trim(ЭлПочта_ТБ.Text) <> "Адрес электронной почты" And Trim(ЭлПочта_ТБ.Text) <> "") And _
                ЭлПочта_ТБ.Text.Contains("@") And ЭлПочта_ТБ.Text.Contains(".") And Len(Trim(ЭлПочта_ТБ.Text)) >= 8 Then

            ОтправитьЗапрос_Кн.Enabled = True
            ' The mandatory-conditions label is active exactly when the send button is not, so one
            ' of the two always signals the state.
            ObyazYslovie_Lbl.Enabled = False
        Else
            ОтправитьЗапрос_Кн.Enabled = False
            ObyazYslovie_Lbl.Enabled = True
        End If

        ' Field colours follow placeholder text: gray or red while the default wording remains,
        ' black once it changes.
        If НмрКвитанции_ТБ.Text <> "Номер квитанции" Then
            НмрКвитанции_ТБ.ForeColor = Color.Black
        Else
            НмрКвитанции_ТБ.ForeColor = Color.Gray
        End If

        If ДискПривязки_Л.Text <> "Диск привязки не выбран" Then
            ДискПривязки_Л.ForeColor = Color.Black
        Else
            ДискПривязки_Л.ForeColor = Color.Red
        End If

        If ЭлПочта_ТБ.Text <> "Адрес электронной почты" Then
            ЭлПочта_ТБ.ForeColor = Color.Black
        Else
            ЭлПочта_ТБ.ForeColor = Color.Gray
        End If

        If ИмяПольз_ТБ.Text <> "Ваше имя" Then
            ИмяПольз_ТБ.ForeColor = Color.Black
        Else
            ИмяПольз_ТБ.ForeColor = Color.Gray
        End If

    End Sub

    Friend Function GetProcessorId() As String
        Dim objcol As ManagementObjectCollection
        Dim oReturnValue As String = String.Empty
        Dim objquery As SelectQuery
        Dim objsearch As ManagementObjectSearcher
        Dim objman As ManagementObject

        objquery = New SelectQuery("Win32_processor")
        objsearch = New ManagementObjectSearcher(objquery)
        objcol = objsearch.Get()


        ' When several processors are present, the last one enumerated wins; with none, an empty
        ' string is returned.
        For Each objman In objcol

            oReturnValue = objman("processorId").ToString

        Next

        Return oReturnValue
    End Function

    Friend Function GetMotherBoardID() As String
        Dim objcol As ManagementObjectCollection
        Dim oReturnValue As String = String.Empty
        Dim objquery As SelectQuery
        Dim objsearch As ManagementObjectSearcher
        Dim objman As ManagementObject

        objquery = New SelectQuery("Win32_BaseBoard")
        objsearch = New ManagementObjectSearcher(objquery)
        objcol = objsearch.Get()


        ' Same last-one-wins rule as GetProcessorId, applied to the board serial.
        For Each objman In objcol

            oReturnValue = objman("SerialNumber").ToString

        Next

        Return oReturnValue
    End Function

    Friend Function GetVolumeSerial(ByVal DriveLetter As String) As String

        ' Accepts "C", "C:" or "C:\" alike by stripping separators before building the WMI path
        ' deviceid="C:".
        DriveLetter = Replace(DriveLetter, "\", "")
        DriveLetter = Replace(DriveLetter, ":", "")

        Dim disk As _
            ManagementObject = _
            New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", DriveLetter))
        disk.Get()


        Return disk("VolumeSerialNumber").ToString()
    End Function

    Private Sub Focus_Out()
        ' Parks focus on the conditions label so no input control or button keeps a focus
        ' highlight.
        ObyazYslovie_Lbl.Focus()
    End Sub

    Private Sub SiteLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SiteLink.LinkClicked
        PLRs.PlaySound2("Vshick", "BG")

        Try
            ' The link is marked visited before opening; if opening throws, a message box is shown
            ' instead of the exception.
            SiteLink.LinkVisited = True
            Открыть("http://www.vendor.example/kakkypit.htm")
        Catch ex As Exception
            MessageBox.Show("Невозможно открыть указанную ссылку.", ProductName)
        End Try

        Focus_Out()

    End Sub

    Private Sub SiteLink_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteLink.MouseEnter
        ' Hover colour; MouseLeave restores the normal colour.
        SiteLink.LinkColor = Color.Firebrick
    End Sub

    Private Sub SiteLink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteLink.MouseLeave
        SiteLink.LinkColor = Color.MediumBlue
    End Sub

End Class
