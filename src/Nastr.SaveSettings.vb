' Writes the form's general settings to Настройки\ОбщНастройки.ini under the application's startup
' folder when the save button is clicked. Each setting becomes one "label=value" line. The value
' comes from a control's Text, a check box's Checked state or a list's SelectedIndex, and blank
' lines group related entries. The file is rewritten from scratch on every save, so the labels and
' their order here make up the whole on-disk format, and any code that reads the file must match
' these labels exactly. A runtime error during writing goes to a handler that closes the file and
' shows a message box.
Imports System.IO
Imports System.Math

Partial Public Class Настр
    Inherits System.Windows.Forms.Form

#Region " СОХРАНИТЬ ОБЩИЕ НАСТРОЙКИ"
    ''' <summary>
    ''' Runs as the Click handler of СохранитьНастрОбщ_кн. Both the success path and the error path
    ''' end with Focus_Out(), so the method finishes the same way whether or not the save worked.
    ''' </summary>
    Public Sub СохранитьНастрОбщ_кн_клк(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьНастрОбщ_кн.Click
        ' FreeFile returns the next unused file number for the VB file I/O functions. This one
        ' number is used by every PrintLine and by both FileClose calls below.
        Dim НомерФайла As Byte = FreeFile()
        PLRs.PlaySound2("Vshick", "BG")
        ' The folder is created before the file is opened, because FileOpen in Output mode creates
        ' the file but not a missing directory. This step runs before On Error is set, so the
        ' handler below does not cover it.
        If IO.Directory.Exists(Application.StartupPath + "\Настройки") = False Then
            IO.Directory.CreateDirectory(Trim(Application.StartupPath) + "\Настройки")
        End If
        ' From here on, any runtime error jumps to Ошибка_сохранения instead of propagating. That
        ' includes a failed open, a write error, or non-numeric text passed to the Integer.Parse
        ' further down.
        On Error GoTo Ошибка_сохранения
        ' OpenMode.Output truncates an existing file, so the previous settings are gone once this
        ' call succeeds. If an error occurs later, the file holds only the lines written up to
        ' that point.
        FileOpen(НомерФайла, Application.StartupPath + "\Настройки\ОбщНастройки.ini", OpenMode.Output)
        ' The form's own position and size are stored first, as plain integers, e.g. "Настройки
        ' Top=120".
        PrintLine(НомерФайла, "Настройки Top=" + Top.ToString)
        PrintLine(НомерФайла, "Настройки Left=" + Left.ToString)
        PrintLine(НомерФайла, "Настройки Width=" + Width.ToString)
        PrintLine(НомерФайла, "Настройки Height=" + Height.ToString)
        ' An empty PrintLine writes a blank line that holds no setting and only separates groups
        ' in the file.
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "")
        ' Text and combo-box values are written exactly as shown in the control, including an
        ' empty string. No range or format check is done before saving.
        PrintLine(НомерФайла, "Хранить отчёты=" + HranitOt4eti_CB.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Интервал опроса Fn=" + FnТмрИнтервал_нсп.Text)
        PrintLine(НомерФайла, "Ждать Fn, циклов=" + ЖдатьFnЦиклов_нсп.Text)
        PrintLine(НомерФайла, "Интервал переключения каналов=" + ИнтПереключКан_CB.Text)
        PrintLine(НомерФайла, "Вероятность совпадения=" + Коэф_НСп.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Сработок до сигнала тревоги ДНЁМ=" + РазДоСработкиДНЁМ_нисп.Text)
        PrintLine(НомерФайла, "Сработок до сигнала тревоги НОЧЬЮ=" + РазДоСработкиНОЧЬЮ_нисп.Text)
        PrintLine(НомерФайла, "Сработок по несущей до сигнала тревоги=" + СработокFnДоТревоги_CB.Text)
        PrintLine(НомерФайла, "СТКВ=" + СтопКадр_Нсп.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Прозрачность ФЗ=" + ПрозрФЗ_CB.Text)
        PrintLine(НомерФайла, "")
        ' Checked.ToString writes "True" or "False". Each of these four message-placement options
        ' gets its own line rather than one line naming the selected choice.
        PrintLine(НомерФайла, "Красные сообщения в углу программы=" + ProgCorner_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Красные сообщения в углу экрана=" + ScreenCorner_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Красные сообщения пользовательские=" + Пользовательские_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Красные сообщения НЕ показывать=" + НЕпоказывать_T4k.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Кол-во кадров фотоотчёта=" + KadrovOt4eta_CB.Text)
        PrintLine(НомерФайла, "Вести фотоотчёт=" + FotoOt4et_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Фотоотчёт экранов каналов=" + EkraniKanalov_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Фотоотчёт только зоны просмотра=" + ZonaProsmotra_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Фотоотчёт рабочей зоны экрана=" + ZonaWorking_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Фотоотчёт всего экрана=" + ZonaWholeScreen_T4k.Checked.ToString)

        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Звук фотозатвора ВКЛ=" + FotoZatvorSnd_V.Checked.ToString)
        PrintLine(НомерФайла, "Делать дежурные снимки=" + ДелатьДежСнимки_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Каждые 2 мин=" + ДежСнимки_2мин_тчк.Checked.ToString)
        PrintLine(НомерФайла, "Каждые 5 мин=" + ДежСнимки_5мин_тчк.Checked.ToString)
        '*****************************
        PrintLine(НомерФайла, "")
        ' The labels on this line and the next mix Latin letters and the digit 3 into Cyrillic
        ' words. The text must stay exactly as it is, because any change alters the key written to
        ' the file.
        PrintLine(НомерФайла, "Пoкaзывaть Ф3 при cтapтe прoгрaммы=" + ShowФЗonСтарт_V.Checked.ToString)
        PrintLine(НомерФайла, "Пoкaзывaть Ф3 при сработках=" + ShowФЗприСработках_V.Checked.ToString)
        PrintLine(НомерФайла, "ПОЛНОэкранный серфинг каналов Behold=" + ПЭсерфинг_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Защищать окна от выхода за пределы экрана=" + ЗащитаОтВыходаЗаЭкран_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Контролировать ЗС=" + КонтролироватьЗС_V.Checked.ToString)
        PrintLine(НомерФайла, "Уровень отсутствия звука=" + YrovenNetZvyka_CB.Text)
        PrintLine(НомерФайла, "Интервал LR=" + Int_LR_CB.Text)
        PrintLine(НомерФайла, "Кол-во отчётов=" + Отчётов_CB.Text)
        PrintLine(НомерФайла, "РазПоЗвукуДНЁМ=" + РазПоЗвукуДНЁМ_нисп.Text)
        PrintLine(НомерФайла, "РазПоЗвукуНОЧЬ=" + РазПоЗвукуНОЧЬЮ_нисп.Text)
        PrintLine(НомерФайла, "Пикать при предв.сработках по звуку=" + ПикатьПриПредвПоЗвуку_V.Checked.ToString)
        PrintLine(НомерФайла, "Возобновлять контроль звука после восстановления вещания=" + ВозобновлЗвукОповещ_V.Checked.ToString)
        ' The position in the list is saved instead of the device name, so the stored value
        ' depends on the item order in InDevice_LB and OutDevice_LB. When nothing is selected, -1
        ' is written.
        PrintLine(НомерФайла, "InDevice=" + InDevice_LB.SelectedIndex.ToString)
        PrintLine(НомерФайла, "OutDevice=" + OutDevice_LB.SelectedIndex.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Экранов по горизонтали=" + Horiz_CB.Text)
        PrintLine(НомерФайла, "Экранов по вертикали=" + Vert_CB.Text)
        PrintLine(НомерФайла, "Ширина экранов ТВ-каналов=" + TBscreen_W_TB.Text)
        PrintLine(НомерФайла, "Высота экранов ТВ-каналов=" + TBscreen_H_TB.Text)
        PrintLine(НомерФайла, "Экран Behold-а на месте 1-го канала=" + ЭкранBeholdаНаМесте1гоКанала_V.Checked.ToString)
        PrintLine(НомерФайла, "Показывать рамку панели экранов=" + ПоказыватьРамкуSCREENs_V.Checked.ToString)
        PrintLine(НомерФайла, "ПУ горизонтально=" + ПУгориз_тчк.Checked.ToString)
        PrintLine(НомерФайла, "ПУ вертикально=" + ПУвертик_тчк.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Уровень цвета глюка России=" + УровеньСерого_нисп.Text)
        PrintLine(НомерФайла, "Контролировать Россию на глюк=" + ГлюкРоссии_V.Checked.ToString)
        PrintLine(НомерФайла, "Перезапускать контроль каждый час=" + ПерезапускатьКаждыйЧас_V.Checked.ToString)
        PrintLine(НомерФайла, "Отправлять СМС с=" + СМС_С_Нисп.Text)
        PrintLine(НомерФайла, "Отправлять СМС по=" + СМС_По_Нисп.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "СМС о конкретном замерзании картинки=" + СМСконкретно_V.Checked.ToString)
        PrintLine(НомерФайла, "СМС об оттаянии картинки=" + СМСоттаял_V.Checked.ToString)
        PrintLine(НомерФайла, "СМС об отсутствии Fn=" + СМСFnProp_V.Checked.ToString)
        PrintLine(НомерФайла, "СМС о восстановлении Fn=" + СМСFnVosst_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "СМС об отсутствии звука=" + смсНЕТзв_V.Checked.ToString)
        PrintLine(НомерФайла, "СМС о восстановлении звука=" + смсВОССТзв_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "СМС о необх-ти пополнить баланс=" + СМСбаланс_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "СМС о работоспособности программы=" + CMCot4etOK_V.Checked.ToString)
        PrintLine(НомерФайла, "Периодичность отчёта о работоспособности программы=" + CMCot4et_CB.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Полное СМС=" + Full_CMC_T4k.Checked.ToString)
        PrintLine(НомерФайла, "Короткое СМС=" + Short_CMC_T4k.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Поток=" + Potok_CB.Text)
        PrintLine(НомерФайла, "Порт=" + Port_CB.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Транслитерировать USB=" + Transliter_USB_V.Checked.ToString)
        PrintLine(НомерФайла, "Показывать подсказки=" + Podskazki_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        ' Each delivery-channel option is saved as its own True/False line. The '•' character at
        ' the end of each label is part of the key.
        PrintLine(НомерФайла, "Шлюз•=" + Шлюз_тчк.Checked.ToString)
        PrintLine(НомерФайла, "http-Шлюз•=" + http_Шлюз_тчк.Checked.ToString)
        PrintLine(НомерФайла, "Модем•=" + Модем_тчк.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Пауза между отправками СМС=" + ПаузаМеждуСМС_нисп.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Отправлять E-mail с=" + EM_С_Нисп.Text)
        PrintLine(НомерФайла, "Отправлять E-mail по=" + EM_По_Нисп.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "SSL=" + SSL_V.Checked.ToString)
        PrintLine(НомерФайла, "E-mail о конкретном замерзании картинки=" + EMконкретно_V.Checked.ToString)
        PrintLine(НомерФайла, "E-mail об оттаянии картинки=" + EMоттаял_V.Checked.ToString)
        PrintLine(НомерФайла, "E-mail об отсутствии Fn=" + EmFnProp_V.Checked.ToString)
        PrintLine(НомерФайла, "E-mail о восстановлении Fn=" + EmFnVosst_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "E-mail об отсутствии звука=" + emНЕТзв_V.Checked.ToString)
        PrintLine(НомерФайла, "E-mail о восстановлении звука=" + emВОССТзв_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Записывать в отчёт сообщ об отпр e-mail=" + Об_email_в_отчёт_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Прикр_Предв_карт_V=" + Прикр_Предв_карт_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Конкр_карт_V=" + Прикр_Конкр_карт_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Предв_Fn_V=" + Прикр_Предв_Fn_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Конкр_Fn_V=" + Прикр_Конкр_Fn_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Прикр_Предв_звук_V=" + Прикр_Предв_звук_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Конкр_звук_V=" + Прикр_Конкр_звук_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Восст_карт_V=" + Прикр_Восст_карт_V.Checked.ToString)
        PrintLine(НомерФайла, "Прикр_Восст_Fn_V=" + Прикр_Восст_Fn_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Прикр_Восст_звук_V=" + Прикр_Восст_звук_V.Checked.ToString)
        PrintLine(НомерФайла, "")
        ' Free-text fields such as the server address and browser path are written raw after the
        ' '='. A value that contains a line break would split across lines in the file.
        PrintLine(НомерФайла, "http-сервер=" + http_сервер_ТБ.Text)
        PrintLine(НомерФайла, "Браузер=" + Браузер_ТБ.Text)
        PrintLine(НомерФайла, "Паровоз=" + ПВ_ТБ.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "Транслитерировать HTTP=" + Transliter_HTTP_V.Checked.ToString)
        PrintLine(НомерФайла, "Внешний браузер=" + ВнешнийБраузер_V.Checked.ToString)
        PrintLine(НомерФайла, "Пауза для оправки СМС через внешний браузер=" + CMCpause_CB.Text)
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "")
        PrintLine(НомерФайла, "InstanceBeholda=" + Inst_CB.Text)
        PrintLine(НомерФайла, "Пикать при предв. сработках=" + ПикатьПриПредвПоЗамиранию_V.Checked.ToString)
        PrintLine(НомерФайла, "Громкость звуков=" + Громк_нсп.Text)
        PrintLine(НомерФайла, "Скорость проигр. звуков.оповещ.=" + Tempo_CB.Text)
        PrintLine(НомерФайла, "Высота тона звуков.оповещ.=" + Pitch_CB.Text)
        PrintLine(НомерФайла, "Убирать баннеры V=" + УбиратьБаннеры_V.Checked.ToString)
        PrintLine(НомерФайла, "Убирать баннеры через n c=" + УбиратьБаннерыЧерез_CB.Text)
        ' MtlBRQuality is the only line not taken from a control on this form. Integer.Parse reads
        ' the Text of Инспектис.С4com_Л and picks one of two fixed values using a threshold of
        ' 88000. For example, "90000" writes 2862496 and "87999" writes 2682496. Empty or
        ' non-numeric text raises an error that jumps to the handler, so the file ends without
        ' this line and the next.
        If Integer.Parse(Инспектис.С4com_Л.Text) >= 88000 Then
            PrintLine(НомерФайла, "MtlBRQuality=2862496")
        Else
            PrintLine(НомерФайла, "MtlBRQuality=2682496")
        End If
        PrintLine(НомерФайла, "Профиль A-каналов Beholda=" + Behold_Aini_TB.Text)
        ' Closing here flushes the written lines and frees the file number. The Exit Sub that
        ' follows keeps the success path from running into the error handler.
        FileClose(НомерФайла)
        Focus_Out()
        Exit Sub
Ошибка_сохранения:
        ' On the error path, the same file number is closed so it is not left open, and then the
        ' user is told the save failed. Nothing is retried, and any partly written file stays on
        ' disk.
        FileClose(НомерФайла)
        MsgBox("Ошибка сохранения ОБЩИХ настроек программы." + vbCr + _
               "При повторе ошибки обратитесь к разработчику.", MsgBoxStyle.OkOnly, ProductName)
        Focus_Out()
    End Sub
#End Region ' СОХРАНИТЬ ОБЩИЕ НАСТРОЙКИ
End Class
