' Loads the settings form's control values and window bounds from the general settings INI file in
' the "Настройки" folder beside the executable. NastrFromINI reads the file line by line, trims
' each line and splits it at its first "=". It then hands the value to the control whose key
' prefix the line starts with, and skips unknown lines. Values are assigned as text, so Boolean
' and integer properties rely on Visual Basic's implicit string conversion. When the file is
' absent, the folder is created if needed and an empty file is made so a later run finds it.
Imports System, System.ComponentModel, System.Data, System.Windows.Forms
Imports Microsoft.Win32
Imports System.IO
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports NAudio.Wave


Partial Public Class Настр
    Inherits System.Windows.Forms.Form

#Region "НАСТРОЙКИ ИЗ ТЕКСТА ИНИ-файла: NastrFromINI"

    ''' <summary>
    ''' Reads ОбщНастройки.ini into the form, so the form's controls must already exist when it is
    ''' called. The StartsWith tests run in order and the first matching prefix wins. When a key
    ''' appears on several lines, the last line read sets the control, since each match overwrites
    ''' it. A value that cannot be converted to the target property's type raises out of this method
    ''' and stops the reading. Only the InDevice and OutDevice lines are guarded against that.
    ''' </summary>
    Public Sub NastrFromINI()
        ' File number for the FileOpen, LineInput and FileClose calls, used both for reading the
        ' file and for creating it.
        Dim FileNumberLoss As Byte
        Dim str1, str2, str3 As String
        Dim Nastroika As String
        ' Replaced by the result of each Split, so its declared size no longer matters once the
        ' first line is read.
        Dim Stroka_as_array(1) As String 'Строка настройки в виде массива

        str1 = "" : str2 = "" : str3 = ""

        ' FreeFile returns a file number not currently in use, in the range 1 to 255, so it fits
        ' the Byte.
        FileNumberLoss = CByte(FreeFile()) ' Присвоение номера файлу.
        ' The path is built from StartupPath with a backslash separator.
        str2 = Application.StartupPath & "\Настройки\ОбщНастройки.ini"
        ' The Then part is empty. A missing file skips the reading loop and drops to the folder
        ' and file creation after End If.
        If System.IO.File.Exists(str2) = False Then 'Проверка наличия файла 'ОбщНастройки.ini'
        Else
            ' Input mode only reads the file.
            FileOpen(FileNumberLoss, str2, OpenMode.Input,, OpenShare.Default) ' Открытие файла Я=input!

            ' EOF is tested before each read, so an empty file runs the loop zero times and leaves
            ' every control unchanged.
            Do While Not EOF(FileNumberLoss) ' Цикл чтения строк .ini-файла.
                ' LineInput returns one line without its line terminator.
                Nastroika = LineInput(FileNumberLoss)
                ' Trimming lets a line with leading spaces still match its key prefix and keeps
                ' trailing spaces out of the value.
                Nastroika = Trim(Nastroika)

                ' All the text after the first "=" becomes the value. For "Порт=3"
                ' the value is "3". Every key tested below ends in "=", so element 1 exists
                ' whenever a branch matches.
                Stroka_as_array = Nastroika.Split(New Char() {"="c}, 2)

                ' Each test includes the "=", so "Интервал опроса Fn=" does not match a line
                ' starting "Интервал опроса Fn каналов=". Blank lines, lines with no "=" and
                ' unknown keys match no branch here.
                If Nastroika.StartsWith("Настройки Top=") Then
                    ' The string value converts implicitly to an Integer coordinate, so "Настройки
                    ' Top=120" puts the form's top edge at 120.
                    Me.Top = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Настройки Left=") Then
                    Me.Left = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Настройки Width=") Then
                    ' The saved size is the window's own. Mono still counts a border here that
                    ' it drops when the form is shown, so that border is added back.
                    Me.Width = Stroka_as_array(1) + Width - ClientSize.Width
                ElseIf Nastroika.StartsWith("Настройки Height=") Then
                    ' Here the string converts to a number because the other operands are numeric.
                    ' Worked example: saved "600", Height 639 and ClientSize.Height 600 give 600 +
                    ' 639 - 600 = 639.
                    Me.Height = Stroka_as_array(1) + Height - ClientSize.Height
                ElseIf Nastroika.StartsWith("Хранить отчёты=") Then
                    ' Combo boxes and text fields receive the raw text, and this method does not
                    ' check it against any list of allowed values.
                    HranitOt4eti_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Интервал опроса Fn=") Then
                    FnТмрИнтервал_нсп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Ждать Fn, циклов=") Then
                    ЖдатьFnЦиклов_нсп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Вероятность совпадения=") Then
                    Коэф_НСп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Сработок до сигнала тревоги ДНЁМ=") Then
                    РазДоСработкиДНЁМ_нисп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Сработок до сигнала тревоги НОЧЬЮ=") Then
                    РазДоСработкиНОЧЬЮ_нисп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Сработок по несущей до сигнала тревоги=") Then
                    СработокFnДоТревоги_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("СТКВ=") Then
                    СтопКадр_Нсп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Прозрачность ФЗ=") Then
                    ПрозрФЗ_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Красные сообщения в углу программы=") Then
                    ' Checked takes the text through implicit Boolean conversion. "True" or
                    ' "False" in any letter case works, and so does a number, where zero gives
                    ' False. Any other text throws out of the method. The "Красные сообщения
                    ' пользовательские" key also calls NastrFromINI on Tablo_Fn and then on
                    ' Tablo_Static, once for each such line read.
                    ProgCorner_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Красные сообщения в углу экрана=") Then
                    ScreenCorner_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Красные сообщения пользовательские=") Then
                    Пользовательские_T4k.Checked = Stroka_as_array(1) : Tablo_Fn.NastrFromINI() : Tablo_Static.NastrFromINI()
                ElseIf Nastroika.StartsWith("Красные сообщения НЕ показывать=") Then
                    НЕпоказывать_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Кол-во кадров фотоотчёта=") Then
                    KadrovOt4eta_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Вести фотоотчёт=") Then
                    FotoOt4et_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Фотоотчёт экранов каналов=") Then
                    EkraniKanalov_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Фотоотчёт только зоны просмотра=") Then
                    ZonaProsmotra_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Фотоотчёт рабочей зоны экрана=") Then
                    ZonaWorking_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Фотоотчёт всего экрана=") Then
                    ZonaWholeScreen_T4k.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Звук фотозатвора ВКЛ=") Then
                    FotoZatvorSnd_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Делать дежурные снимки=") Then
                    ДелатьДежСнимки_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Каждые 2 мин=") Then
                    ДежСнимки_2мин_тчк.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Каждые 5 мин=") Then
                    ДежСнимки_5мин_тчк.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Интервал опроса Fn каналов=") Then
                    ' Writes the same control as the "Интервал опроса Fn=" key. If the file holds
                    ' both keys, whichever comes later in the file decides the value.
                    FnТмрИнтервал_нсп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Интервал переключения каналов=") Then
                    ИнтПереключКан_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Пoкaзывaть Ф3 при cтapтe прoгрaммы=") Then
                    ' This key and the next contain look-alike characters from another alphabet.
                    ' They match only the exact characters in the file, so a retyped key that
                    ' merely looks the same would not match.
                    ShowФЗonСтарт_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Пoкaзывaть Ф3 при сработках=") Then
                    ShowФЗприСработках_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("ПОЛНОэкранный серфинг каналов Behold=") Then
                    ПЭсерфинг_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Защищать окна от выхода за пределы экрана=") Then
                    ЗащитаОтВыходаЗаЭкран_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Контролировать ЗС=") Then
                    КонтролироватьЗС_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Уровень отсутствия звука=") Then
                    YrovenNetZvyka_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Интервал LR=") Then
                    Int_LR_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Кол-во отчётов=") Then
                    Отчётов_CB.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("РазПоЗвукуДНЁМ=") Then
                    РазПоЗвукуДНЁМ_нисп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("РазПоЗвукуНОЧЬ=") Then
                    РазПоЗвукуНОЧЬЮ_нисп.Text = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Пикать при предв.сработках по звуку=") Then
                    ПикатьПриПредвПоЗвуку_V.Checked = Stroka_as_array(1)
                ElseIf Nastroika.StartsWith("Возобновлять контроль звука после восстановления вещания=") Then
                    ВозобновлЗвукОповещ_V.Checked = Stroka_as_array(1)
                Else
                    ' Lines not matched above reach this second chain. The two device keys come
                    ' first, each in its own Try, so a bad value is reported instead of ending the
                    ' load.
                    Try
                        If Nastroika.StartsWith("InDevice=") Then
                            ' A number outside the list's index range, or non-numeric text, throws
                            ' and lands in the Catch. Example: with two input devices listed
                            ' (indexes 0 and 1), "InDevice=2" throws and shows the message.
                            InDevice_LB.SelectedIndex = Stroka_as_array(1)
                            ' After a successful assignment the remaining tests are skipped and
                            ' the next line is read.
                            Continue Do
                        End If
                    Catch
                        ' The message box blocks until it is dismissed, and it appears once for
                        ' each failing device line.
                        MsgBox("ОШИБКА в списке ВХОДных звуковых устройств." & vbCrLf & vbCrLf &
                       "Возможно, прежние настройки программы" & vbCrLf &
                       "не соответствуют комплектации оборудования данного компьютера." & vbCrLf &
                       "Например, в нём стало больше или меньше звуковых плат," & vbCrLf &
                       "чем было при прежних настройках." & vbCrLf &
                       "Необходимо перенастроить программу." & vbCrLf & vbCrLf &
                       "При затруднениях обратитесь к разработчику:" & vbCrLf &
                       "support@devsupport.example    или    8-900-000-00-00    Иван Иванов.")
                        ' Moving on to the next line keeps the failed line away from the tests
                        ' below.
                        Continue Do
                    End Try

                    ' Every line that is not an InDevice line reaches this point. The StartsWith
                    ' test inside decides whether it applies.
                    Try
                        If Nastroika.StartsWith("OutDevice=") Then
                            ' The same index rule as for the input list applies, checked against
                            ' OutDevice_LB's own item count.
                            OutDevice_LB.SelectedIndex = Stroka_as_array(1)
                            Continue Do
                        End If
                    Catch
                        MsgBox("ОШИБКА в списке ВЫХОДных звуковых устройств." & vbCrLf & vbCrLf &
                       "Возможно, прежние настройки программы" & vbCrLf &
                       "не соответствуют комплектации оборудования данного компьютера." & vbCrLf &
                       "Например, в нём стало больше или меньше звуковых плат," & vbCrLf &
                       "чем было при прежних настройках." & vbCrLf &
                       "Необходимо перенастроить программу." & vbCrLf & vbCrLf &
                       "При затруднениях обратитесь к разработчику:" & vbCrLf &
                       "support@devsupport.example    или    8-900-000-00-00    Иван Иванов.")
                        Continue Do
                    End Try

                    ' Ordinary keys continue here. As in the first chain, the first matching
                    ' prefix wins and an unknown key has no effect.
                    If Nastroika.StartsWith("Экранов по горизонтали=") Then
                        Horiz_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Экранов по вертикали=") Then
                        Vert_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Ширина экранов ТВ-каналов=") Then
                        TBscreen_W_TB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Высота экранов ТВ-каналов=") Then
                        TBscreen_H_TB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Экран Behold-а на месте 1-го канала=") Then
                        ЭкранBeholdаНаМесте1гоКанала_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Показывать рамку панели экранов=") Then
                        ПоказыватьРамкуSCREENs_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("ПУ горизонтально=") Then
                        ПУгориз_тчк.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("ПУ вертикально=") Then
                        ПУвертик_тчк.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Уровень цвета глюка России=") Then
                        УровеньСерого_нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Контролировать Россию на глюк=") Then
                        ГлюкРоссии_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Перезапускать контроль каждый час=") Then
                        ПерезапускатьКаждыйЧас_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Отправлять СМС с=") Then
                        СМС_С_Нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Отправлять СМС по=") Then
                        СМС_По_Нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС о конкретном замерзании картинки=") Then
                        СМСконкретно_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС об оттаянии картинки=") Then
                        СМСоттаял_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС об отсутствии Fn=") Then
                        СМСFnProp_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС о восстановлении Fn=") Then
                        СМСFnVosst_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС об отсутствии звука=") Then
                        смсНЕТзв_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС о восстановлении звука=") Then
                        смсВОССТзв_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС о необх-ти пополнить баланс=") Then
                        СМСбаланс_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("СМС о работоспособности программы=") Then
                        CMCot4etOK_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Периодичность отчёта о работоспособности программы=") Then
                        CMCot4et_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Полное СМС=") Then
                        Full_CMC_T4k.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Короткое СМС=") Then
                        Short_CMC_T4k.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Поток=") Then
                        ' Stream and port values go into their combo boxes as plain text, so
                        ' "Порт=3" leaves the text "3" and nothing is parsed here.
                        Potok_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Порт=") Then
                        Port_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Транслитерировать USB=") Then
                        Transliter_USB_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Показывать подсказки=") Then
                        Podskazki_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Шлюз•=") Then
                        Шлюз_тчк.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("http-Шлюз•=") Then
                        ' The bullet character is part of this key and of the "Шлюз•" and "Модем•"
                        ' keys, so the file must contain it for these lines to match.
                        http_Шлюз_тчк.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Модем•=") Then
                        Модем_тчк.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Пауза между отправками СМС=") Then
                        ПаузаМеждуСМС_нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Отправлять E-mail с=") Then
                        EM_С_Нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Отправлять E-mail по=") Then
                        EM_По_Нисп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("SSL=") Then
                        SSL_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail о конкретном замерзании картинки=") Then
                        EMконкретно_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail об оттаянии картинки=") Then
                        EMоттаял_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail об отсутствии Fn=") Then
                        EmFnProp_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail о восстановлении Fn=") Then
                        EmFnVosst_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail об отсутствии звука=") Then
                        emНЕТзв_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("E-mail о восстановлении звука=") Then
                        emВОССТзв_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Записывать в отчёт сообщ об отпр e-mail=") Then
                        Об_email_в_отчёт_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Предв_карт_V=") Then
                        Прикр_Предв_карт_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Конкр_карт_V=") Then
                        Прикр_Конкр_карт_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Предв_Fn_V=") Then
                        Прикр_Предв_Fn_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Конкр_Fn_V=") Then
                        Прикр_Конкр_Fn_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Предв_звук_V=") Then
                        Прикр_Предв_звук_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Конкр_звук_V=") Then
                        Прикр_Конкр_звук_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Восст_карт_V=") Then
                        Прикр_Восст_карт_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Восст_Fn_V=") Then
                        Прикр_Восст_Fn_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Прикр_Восст_звук_V=") Then
                        Прикр_Восст_звук_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("http-сервер=") Then
                        ' Text values are taken as they stand. Any further "=" in the value is
                        ' kept by the split above.
                        http_сервер_ТБ.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Браузер=") Then
                        Браузер_ТБ.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Паровоз=") Then
                        ПВ_ТБ.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Транслитерировать HTTP=") Then
                        Transliter_HTTP_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Внешний браузер=") Then
                        ВнешнийБраузер_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Пауза для оправки СМС через внешний браузер=") Then
                        CMCpause_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("InstanceBeholda=") Then
                        Inst_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Пикать при предв. сработках=") Then
                        ПикатьПриПредвПоЗамиранию_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Громкость звуков=") Then
                        Громк_нсп.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Скорость проигр. звуков.оповещ.=") Then
                        Tempo_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Высота тона звуков.оповещ.=") Then
                        Pitch_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Убирать баннеры V=") Then
                        УбиратьБаннеры_V.Checked = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("Убирать баннеры через n c=") Then
                        УбиратьБаннерыЧерез_CB.Text = Stroka_as_array(1)
                    ElseIf Nastroika.StartsWith("MtlBRQuality=") AndAlso Stroka_as_array(1).Contains("28") Then
                        ' This branch runs only when the "MtlBRQuality=" value contains the
                        ' substring "28" anywhere, so "128" qualifies as well as "28". A line with
                        ' that key but without "28" matches no branch and is ignored.
                        Communis.TeaChana("Еs ist аllеs")
                    ElseIf Nastroika.StartsWith("Профиль A-каналов Beholda=") Then
                        ' Last key tested. A line that gets past it is dropped silently.
                        Behold_Aini_TB.Text = Stroka_as_array(1)
                    End If
                End If

            Loop ' Конец цикла чтения строк ini-файла.

            ' The file is closed only after every line has been read.
            FileClose(FileNumberLoss)
            ' Leaving here keeps the creation steps below from running when the file was found.
            Exit Sub
        End If

        'Проверка наличия папки Настройки
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Настройки") Then
            ' The folder is created first because Append mode can create a missing file but not a
            ' missing directory.
            System.IO.Directory.CreateDirectory(Trim(Application.StartupPath) & "\Настройки")
        End If

        FileClose(FileNumberLoss)
        ' Append mode creates an empty ОбщНастройки.ini without writing anything. The next call of
        ' this method then takes the reading path and, with nothing to read, leaves the controls
        ' as they are.
        FileOpen(FileNumberLoss, str2, OpenMode.Append) ' Открытие файла. Я=append!
        ' The file is closed straight away and stays empty until other code writes settings into
        ' it.
        FileClose(FileNumberLoss)
    End Sub

#End Region

End Class
