' Links the main form to an external program's window through window messages and keeps the form's
' layout and that program's sound settings in an INI file. NastrFromINI reads the file one
' key=value line at a time, and the save handler writes it in the same format, so both must use
' the same key prefixes. The ФЗ capture windows are found by scanning the open forms by name. Each
' one is matched to a row of Настр.СписокКаналов by its channel name, which OpenAll sets when it
' creates the window. The Fn button uses a timer's Enabled flag as its on/off state.
Imports System.Management
Imports System.Linq
Imports System.Threading
Imports System.IO
Imports System.IO.Ports


Imports System.Drawing ' Добавляем общий  Цвета
Imports WMPLib ' это для синхронизации плейера, т.е. добавления и удаления трактов
Imports AxWMPLib ' это для синхронизации плейера, т.е. добавления и удаления трактов
Imports NAudio
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography ' Для проверки целостности файла

Partial Public Class Фест
    Inherits System.Windows.Forms.Form

    'Состояния Beholda
    Private Const WIN_CLASS As String = "TMain"
    ''' <summary>
    ''' Window title searched for when no instance is chosen. With an instance, InstBehold appends a
    ''' dot and the instance text to the title.
    ''' </summary>
    Private Const APP_NAME As String = "BeholdTV"
    'Хэндл окна Beholda'

    ''' <summary> Состояние звука Beholda Вкл/Выкл</summary>
    Public SoundMuteBehold As Boolean
    ''вкл/выкл видимость окон Зрителей/ зрителей  кнопка 'ФЗДБolein_кн' НЕ ИСПОЛЬЗУЕТСЯ

    Private Sub PBx_DblClick(sender As Object, e As EventArgs)
        ' Every ФЗ window gets the same visibility, taken from ФЗвидимы before the toggle. The
        ' flag is only flipped after the loop, so windows that started in different states end up
        ' matching.
        For Each frm As Form In Application.OpenForms()
            If frm.Name = "ФЗ" Then
                If Not ФЗвидимы Then
                    CType(frm, ФЗ).Visible = True
                Else
                    CType(frm, ФЗ).Visible = False
                End If
                ' The size comes from the settings text boxes. There is no Try here, so a
                ' non-numeric entry throws out of the handler.
                CType(frm, ФЗ).Width = (CType(Настр.TBscreen_W_TB.Text, Integer)) 'Ширина экрана
                CType(frm, ФЗ).Height = (CType(Настр.TBscreen_H_TB.Text, Integer)) 'Высота экрана
                For Each ctrl In SCREENs.Controls
                    ' The matching PictureBox is the one whose Name equals the window's Text,
                    ' which is the channel name. If SCREENs is at Left 100, Top 50 and the box is
                    ' at 20, 30, the window goes to Left 120, Top 80.
                    If ctrl.GetType().ToString() = "System.Windows.Forms.PictureBox" And
                   ctrl.Name = frm.Text Then ' Нашли нужную рамку захвата и пересыраем окно ФЗ на неё
                        CType(frm, ФЗ).Top = SCREENs.Top + ctrl.top  ' Выравниваем окно ФЗ относительно рамки захвата канала
                        CType(frm, ФЗ).Left = SCREENs.Left + ctrl.left
                        Exit For
                    End If
                Next
            End If
        Next
        If Not ФЗвидимы Then
            ФЗвидимы = True
        Else
            ФЗвидимы = False
        End If
        ' Sends SCREENs behind so the capture windows just shown are drawn over it.
        SCREENs.SendToBack()
    End Sub

    ''' <summary>
    ''' Loads the form's position, size and the external program's volume and mute state from the
    ''' INI file. The defaults Top 200 and Left 400 are set first, so they stay in place when the
    ''' file or those keys are missing.
    ''' </summary>
    Private Sub NastrFromINI()

        'Считываем настройки из начального файла INI  ----
        Dim ABunchSt() As String = New String(1) {}
        Dim INIreaderLine As String
        Dim FileName As String
        Dim my_File As Byte = CByte(FreeFile())
        FileName = ""
        FileName = Application.StartupPath & "\Настройки\" & Application.ProductName & ".ini"
        Top = 200
        Left = 400
        If System.IO.File.Exists(FileName) = False Then
        Else
            'Считываем настройки из файла INI ------
            Microsoft.VisualBasic.FileOpen(my_File, FileName, OpenMode.Input)
            While Not Microsoft.VisualBasic.EOF(my_File)
                INIreaderLine = LineInput(my_File)
                ' The value is the text between the first and second "=". Lines that match no
                ' prefix, including blank ones, are ignored.
                ABunchSt = INIreaderLine.Split(New Char() {CChar("=")})
                If INIreaderLine.StartsWith("Top=") Then
                    Top = CInt(ABunchSt(1))
                ElseIf INIreaderLine.StartsWith("Left=") Then
                    Left = CInt(ABunchSt(1))
                ElseIf INIreaderLine.StartsWith("Ширина формы") Then 'Ширина экрана
                    Me.Width = CInt(ABunchSt(1))
                ElseIf INIreaderLine.StartsWith("Высота формы") Then 'Высота экрана
                    Me.Height = CInt(ABunchSt(1))
                    '--------
                ElseIf INIreaderLine.StartsWith("Громкость Behold") Then
                    ' The volume is stored as the vertical position of the slider control, not as
                    ' a level.
                    DvizhokGrBehold.Top = CInt(ABunchSt(1))
                ElseIf INIreaderLine.StartsWith("VolumeBehold_lbl.Text=") Then
                    VolumeBehold_lbl.Text = ABunchSt(1)
                ElseIf INIreaderLine.StartsWith("Звук Beholda ВКЛ=") Then
                    '' Вкл\Выкл звук Beholdа /кн Вкл\выкл звук Beholda
                    SoundMuteBehold = CBool(ABunchSt(1))
                    ' Sends command 1306 with the loaded mute flag to the handle in hBhWnd, which
                    ' InstBehold fills, and then shows the matching button icon.
                    Dim wParam As Integer = 1306 'Mute Behold
                    Dim rv As Integer = SendMessageA(hBhWnd, WM_BHCMD, wParam, SoundMuteBehold)
                    If SoundMuteBehold Then GrBeholda_кн.Image = My.Resources.SoundOff
                    If Not SoundMuteBehold Then GrBeholda_кн.Image = My.Resources.SoundOn
                    '-----------
                End If
            End While
            ' Returns after closing, so the Append step below only runs when the file did not
            ' exist.
            FileClose(my_File)
            Exit Sub
        End If
        ' Opening in Append mode creates an empty file, so the next start finds one.
        FileClose(my_File) : Microsoft.VisualBasic.FileOpen(my_File, FileName, OpenMode.Append) : FileClose(my_File)

    End Sub


    '-------------- Сохраняем ИНИ файл основной проги---------------'
    Private Sub СохранитьНастр_кн_клк(sender As Object, e As EventArgs) Handles СохранитьНастр_кн.Click
        Настр.СохранитьНастрОбщ_кн_клк(sender, e)

        PlaySound("Vshick", "BG")
        Dim my_File As Byte = CByte(FreeFile())
        Try
            ' The folder is created first because opening a file for Output does not create
            ' missing directories.
            If (Not System.IO.Directory.Exists(Application.StartupPath & "\Настройки")) Then  'путь к папке Настройки а также на проверку целостности
                System.IO.Directory.CreateDirectory(Trim(Application.StartupPath) & "\Настройки")
            End If
            ' Output mode replaces the file. Each key written here must start with the prefix
            ' NastrFromINI tests for.
            FileOpen(my_File, Application.StartupPath & "\Настройки\" & Application.ProductName & ".ini", OpenMode.Output)  'путь к файлу настроек
            PrintLine(my_File, "Top=" & CStr(Me.Top))
            PrintLine(my_File, "Left=" & CStr(Me.Left))
            PrintLine(my_File, "Ширина формы=" & CStr(Me.Width))
            PrintLine(my_File, "Высота формы=" & CStr(Me.Height))
            PrintLine(my_File, "")
            PrintLine(my_File, "Громкость Behold=" & CStr(DvizhokGrBehold.Top))
            PrintLine(my_File, "VolumeBehold_lbl.Text=" & VolumeBehold_lbl.Text)
            ' Boolean.ToString writes "True" or "False", which CBool parses back on load.
            PrintLine(my_File, "Звук Beholda ВКЛ=" & SoundMuteBehold.ToString)
        Catch
            Tablo1.Text = "Ошибка сохранения настроек основного окна программы." & ControlChars.NewLine & "При повторе ошибки обратитесь к разработчику."
            Tablo1.ForeColor = Color.OrangeRed
        End Try
        ' FileClose sits outside the Try so the file number is released even when writing fails.
        FileClose(my_File)
        ФЗД.СохрНастрФЗД()


        PLRs.PlaySound2("Vshick", "BG")

        Focus_Out()
    End Sub

    ''' <summary>
    ''' Finds the external window by class and title and stores its handle in hBhWnd. It sends
    ''' command 1246 and then 1309, and returns only the reply to the second command.
    ''' </summary>
    Public Function InstBehold() As Integer
        ' Проверка инстанса 
        If Настр.Inst_CB.Text <> "" Then hBhWnd = FindWindow(WIN_CLASS, "BeholdTV." & Настр.Inst_CB.Text) _
        Else hBhWnd = FindWindow(WIN_CLASS, APP_NAME) ' Полчение хэндла от окна Beholda

        ' проверка запуска инстанса
        Dim wParam As Integer = 1246 'Запуск
        Dim rv As Integer = SendMessageA(hBhWnd, WM_BHCMD, wParam, 0)
        ' проверка запуска инстанса
        wParam = 1309
        rv = SendMessageA(hBhWnd, WM_BHCMD, wParam, 0)
        Return rv
    End Function

    '---------------- Открываем ВСЕ рамки каналов ----------------------
    Public Sub OpenAll()
        ' Creates one ФЗ window for each visible channel row. It sets both the caption and the
        ' label to the channel name, because the other handlers match on these.
        For row As Integer = 0 To (Настр.СписокКаналов.Rows.Count - 1)

            If Настр.СписокКаналов.Rows(row).Visible = True Then
                '-------------------
                Try
                    Dim New_ФЗ As ФЗ = New ФЗ
                    New_ФЗ.Text = Настр.СписокКаналов.Item("Канал", row).Value
                    New_ФЗ.ChanalName_lbl.Text = Настр.СписокКаналов.Item("Канал", row).Value

                    ' The window is shown and then hidden, so it is loaded but starts out
                    ' invisible until PBx_DblClick shows it.
                    New_ФЗ.Show()
                    If Настр.ПЭсерфинг_V.Checked = True Then

                    End If
                    New_ФЗ.Visible = False
                Catch
                    MessageBox.Show("Рамка захвата канала  " + Настр.СписокКаналов.Item("Канал", row).Value + vbCr + "не запущена или запущена с ошибкой.", Me.ProductName & ":  Проверка запуска рамок каналов")
                End Try
            End If
            ' This sits outside the visibility test, so the sound plays once for every row, hidden
            ' rows included.
            PLRs.PlaySound2("Vshick", "BG")


        Next
    End Sub

    '-------------- кн Fn ------------------
    Public Sub ControlFn_кн_клк(sender As Object, e As EventArgs) Handles ControlFn_кн.Click
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
        ' Every row's Fn cell is reset to "0" before either branch runs, so both switching on and
        ' switching off clear earlier values.
        For row As Integer = 0 To (Настр.СписокКаналов.Rows.Count - 1)
            Настр.СписокКаналов.Item("Fn", row).Value = "0"
            Настр.СписокКаналов.Item("Fn", row).Style.ForeColor = Color.FromKnownColor(KnownColor.Info)
        Next


        ' The timer's Enabled flag is the only record of whether Fn control is on.
        If Not Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Enabled Then
            Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Enabled = True
            ControlFn_кн.BackgroundImage = My.Resources.GreenBttnPad
            НазвКанала_Л.ForeColor = Color.LimeGreen
            НазвКанала_Л.Text = ""


            Try
                For Each frm As Form In Application.OpenForms()

                    If frm.Name = "ФЗ" Then
                        For row As Integer = 0 To (Настр.СписокКаналов.Rows.Count - 1)
                            ' Only windows whose channel row has V_Fn set get the "on" image. Any
                            ' exception while scanning the forms is swallowed.
                            If CType(frm, ФЗ).ChanalName_lbl.Text = Настр.СписокКаналов.Item("Канал", row).Value _
                           AndAlso Настр.СписокКаналов.Item("V_Fn", row).Value = True Then
                                CType(frm, ФЗ).FnOnOff_lbl.Image = My.Resources.Fn_On

                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
            End Try


            Focus_Out()
            ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & _
                    "            Контроль Fn всех каналов ВКЛючен")
        Else
            Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Enabled = False
            ' Switching off sets the "off" image on every ФЗ window, whatever its V_Fn value.
            Try
                For Each frm As Form In Application.OpenForms()
                    If frm.Name = "ФЗ" Then
                        CType(frm, ФЗ).FnOnOff_lbl.Image = My.Resources.Fn_Off
                    End If
                Next
            Catch ex As Exception

            End Try
            ControlFn_кн.BackgroundImage = My.Resources.BttnPad
            ' Puts the form icon back when control is switched off.
            Icon = My.Resources.Ico_32
            ЗаписВотчёт.ЗаписВотчётт(Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00") & _
                    "            Контроль Fn всех каналов ВЫКЛючен")
        End If
        PLRs.PlaySound2("Vshick", "BG")
        Focus_Out()
    End Sub

End Class
