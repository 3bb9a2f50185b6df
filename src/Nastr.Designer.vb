Partial Class Настр
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Настр))
        Me.FotoOt4et_Tmr = New System.Windows.Forms.Timer(Me.components)
        Me.Tabb = New System.Windows.Forms.TabControl()
        Me.ОбщНастр = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.УбиратьБаннерыЧерез_CB = New System.Windows.Forms.ComboBox()
        Me.ЖдатьFnЦиклов_нсп = New System.Windows.Forms.ComboBox()
        Me.ВозобновлЗвукОповещ_V = New System.Windows.Forms.CheckBox()
        Me.ЗащитаОтВыходаЗаЭкран_V = New System.Windows.Forms.CheckBox()
        Me.Громк_нсп = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.СработокFnДоТревоги_CB = New System.Windows.Forms.ComboBox()
        Me.OpenNastrKanalov_кн = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ИнтПереключКан_CB = New System.Windows.Forms.ComboBox()
        Me.ПЭсерфинг_V = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ПрозрФЗ_CB = New System.Windows.Forms.ComboBox()
        Me.УбиратьБаннеры_V = New System.Windows.Forms.CheckBox()
        Me.ShowФЗприСработках_V = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.НЕпоказывать_T4k = New System.Windows.Forms.RadioButton()
        Me.Опрогр_кн = New System.Windows.Forms.Button()
        Me.Opisanie_кн = New System.Windows.Forms.Button()
        Me.Свернуть_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрОбщ_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрОбщ_кн = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Help_rtb = New System.Windows.Forms.RichTextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Pitch_CB = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Tempo_CB = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Табло_Общ = New System.Windows.Forms.Label()
        Me.FnTop_Л = New System.Windows.Forms.Label()
        Me.FnLeft_Л = New System.Windows.Forms.Label()
        Me.СтTop_Л = New System.Windows.Forms.Label()
        Me.СтLeft_Л = New System.Windows.Forms.Label()
        Me.Пользовательские_T4k = New System.Windows.Forms.RadioButton()
        Me.СтопКадр_Нсп = New System.Windows.Forms.ComboBox()
        Me.ShowФЗonСтарт_V = New System.Windows.Forms.CheckBox()
        Me.ProgCorner_T4k = New System.Windows.Forms.RadioButton()
        Me.ScreenCorner_T4k = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.СтопКадр_Л = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Inst_CB = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FnТмрИнтервал_нсп = New System.Windows.Forms.ComboBox()
        Me.ПикатьПриПредвПоЗамиранию_V = New System.Windows.Forms.CheckBox()
        Me.Koeff_Nadpis = New System.Windows.Forms.Label()
        Me.РазДоСработкиНОЧЬЮ_нисп = New System.Windows.Forms.ComboBox()
        Me.РазДоСработкиДНЁМ_нисп = New System.Windows.Forms.ComboBox()
        Me.Коэф_НСп = New System.Windows.Forms.ComboBox()
        Me.Каналы = New System.Windows.Forms.TabPage()
        Me.SoundTest_PB = New System.Windows.Forms.PictureBox()
        Me.LR_V = New System.Windows.Forms.CheckBox()
        Me.Карт_V = New System.Windows.Forms.CheckBox()
        Me.Проверить_ВКЛ_ОТКЛ_кн = New System.Windows.Forms.Button()
        Me.НазвРстTest_PB = New System.Windows.Forms.PictureBox()
        Me.Fn_V = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Табло_Кан = New System.Windows.Forms.Label()
        Me.ОбновитьСписокКаналовИзBehold_кн = New System.Windows.Forms.Button()
        Me.ВыбратьПрофильАканаловBehold_кн = New System.Windows.Forms.Button()
        Me.Behold_Aini_TB = New System.Windows.Forms.TextBox()
        Me.СвернутьK_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрК_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрК_кн = New System.Windows.Forms.Button()
        Me.СписокКаналов = New System.Windows.Forms.DataGridView()
        Me.N = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Канал = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V_Fn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.СработокДоАварии = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Карт = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V_Карт = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V_LR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Звук = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Откл = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Вкл = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.КонтрольЗС = New System.Windows.Forms.TabPage()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ИнтИзмерУр_ТБ = New System.Windows.Forms.TextBox()
        Me.КонтролироватьЗС_V = New System.Windows.Forms.CheckBox()
        Me.Отчётов_CB = New System.Windows.Forms.ComboBox()
        Me.Int_LR_CB = New System.Windows.Forms.ComboBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ПикатьПриПредвПоЗвуку_V = New System.Windows.Forms.CheckBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.РазПоЗвукуНОЧЬЮ_нисп = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.РазПоЗвукуДНЁМ_нисп = New System.Windows.Forms.ComboBox()
        Me.ОбновитьНастрЗС_кн = New System.Windows.Forms.Button()
        Me.СвернутьЗС_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрЗС_кн = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Int_LR_lbl = New System.Windows.Forms.Label()
        Me.ГрПрослПриСтарте_V = New System.Windows.Forms.CheckBox()
        Me.ОбновитьВЫХустрва_кн = New System.Windows.Forms.Button()
        Me.ОбновитьВХустрва_кн = New System.Windows.Forms.Button()
        Me.OutDevice_LB = New System.Windows.Forms.ListBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.InDevice_LB = New System.Windows.Forms.ListBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.YrovenNetZvyka_CB = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Экраны = New System.Windows.Forms.TabPage()
        Me.УровеньСерого_нисп = New System.Windows.Forms.ComboBox()
        Me.ОттенокЧёрного_lbl = New System.Windows.Forms.Label()
        Me.ПерезапускатьКаждыйЧас_V = New System.Windows.Forms.CheckBox()
        Me.ГлюкРоссии_V = New System.Windows.Forms.CheckBox()
        Me.ПУгориз_тчк = New System.Windows.Forms.RadioButton()
        Me.ПУвертик_тчк = New System.Windows.Forms.RadioButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ПоказыватьРамкуSCREENs_V = New System.Windows.Forms.CheckBox()
        Me.ЭкранBeholdаНаМесте1гоКанала_V = New System.Windows.Forms.CheckBox()
        Me.Табло_Экр = New System.Windows.Forms.Label()
        Me.ОбновитьЭкраны_кн = New System.Windows.Forms.Button()
        Me.СвернутьЭ_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрЭ_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрЭ_кн = New System.Windows.Forms.Button()
        Me.РазмерЭкрУменьш_кн = New System.Windows.Forms.Button()
        Me.РазмерЭкрУвелич_кн = New System.Windows.Forms.Button()
        Me.Vert_CB = New System.Windows.Forms.ComboBox()
        Me.Horiz_CB = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.VisotaEkranov_Lbl = New System.Windows.Forms.Label()
        Me.TBscreen_W_TB = New System.Windows.Forms.TextBox()
        Me.TBscreen_H_TB = New System.Windows.Forms.TextBox()
        Me.УровеньСерого_lbl = New System.Windows.Forms.Label()
        Me.Фотоотчёт = New System.Windows.Forms.TabPage()
        Me.EkraniKanalov_T4k = New System.Windows.Forms.RadioButton()
        Me.СвернутьФО_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрФО_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрФО_кн = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.HranitOt4eti_CB = New System.Windows.Forms.ComboBox()
        Me.HranitOt4eti_Lbl = New System.Windows.Forms.Label()
        Me.ОбластьСъёмки_Л = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FotoOt4et_V = New System.Windows.Forms.CheckBox()
        Me.ДелатьДежСнимки_V = New System.Windows.Forms.CheckBox()
        Me.FotoZatvorSnd_V = New System.Windows.Forms.CheckBox()
        Me.ZonaWholeScreen_T4k = New System.Windows.Forms.RadioButton()
        Me.ZonaWorking_T4k = New System.Windows.Forms.RadioButton()
        Me.ZonaProsmotra_T4k = New System.Windows.Forms.RadioButton()
        Me.KolvoSnyatuh_Lbl = New System.Windows.Forms.Label()
        Me.KadrovOt4eta_CB = New System.Windows.Forms.ComboBox()
        Me.ScreenShot_кн = New System.Windows.Forms.Button()
        Me.KadrovOt4eta_Lbl = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TabPage()
        Me.Прикр_Восст_звук_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Восст_Fn_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Конкр_звук_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Восст_карт_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Предв_звук_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Конкр_Fn_V = New System.Windows.Forms.CheckBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Прикр_Конкр_карт_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Предв_Fn_V = New System.Windows.Forms.CheckBox()
        Me.Прикр_Предв_карт_V = New System.Windows.Forms.CheckBox()
        Me.Об_email_в_отчёт_V = New System.Windows.Forms.CheckBox()
        Me.emВОССТзв_V = New System.Windows.Forms.CheckBox()
        Me.emНЕТзв_V = New System.Windows.Forms.CheckBox()
        Me.SSL_V = New System.Windows.Forms.CheckBox()
        Me.EmFnVosst_V = New System.Windows.Forms.CheckBox()
        Me.СвернутьEm_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрEm_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрEm_кн = New System.Windows.Forms.Button()
        Me.Sending_Box = New System.Windows.Forms.Label()
        Me.ProgressEM = New System.Windows.Forms.ProgressBar()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Порт = New System.Windows.Forms.TextBox()
        Me.ОтКого = New System.Windows.Forms.TextBox()
        Me.Пароль = New System.Windows.Forms.TextBox()
        Me.ИмяУчЗаписи = New System.Windows.Forms.TextBox()
        Me.ИмяСервера = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ТемаEM_ТБ = New System.Windows.Forms.TextBox()
        Me.СброситьЦветаEm_Кн = New System.Windows.Forms.Button()
        Me.EM_По_Нисп = New System.Windows.Forms.ComboBox()
        Me.EM_С_Нисп = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.EMоттаял_V = New System.Windows.Forms.CheckBox()
        Me.EmFnProp_V = New System.Windows.Forms.CheckBox()
        Me.EMконкретно_V = New System.Windows.Forms.CheckBox()
        Me.Tabl_EM = New System.Windows.Forms.DataGridView()
        Me.ИмяПолучателя = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ЭлПочта = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V_EM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClearTableEM_кн = New System.Windows.Forms.Button()
        Me.ТекстEM_ТБ = New System.Windows.Forms.TextBox()
        Me.ЗнаковEm_Л = New System.Windows.Forms.Label()
        Me.Табло_Em = New System.Windows.Forms.Label()
        Me.ОтправитьEm_Кн = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.СМС = New System.Windows.Forms.TabPage()
        Me.смсВОССТзв_V = New System.Windows.Forms.CheckBox()
        Me.смсНЕТзв_V = New System.Windows.Forms.CheckBox()
        Me.ПаузаМеждуСМС_lbl2 = New System.Windows.Forms.Label()
        Me.ПаузаМеждуСМС_нисп = New System.Windows.Forms.ComboBox()
        Me.ПаузаМеждуСМС_lbl = New System.Windows.Forms.Label()
        Me.http_Шлюз_тчк = New System.Windows.Forms.RadioButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CMCot4et_CB = New System.Windows.Forms.ComboBox()
        Me.CMCot4etOK_V = New System.Windows.Forms.CheckBox()
        Me.Модем_тчк = New System.Windows.Forms.RadioButton()
        Me.Шлюз_тчк = New System.Windows.Forms.RadioButton()
        Me.СМСFnVosst_V = New System.Windows.Forms.CheckBox()
        Me.КлючПроекта_ТБ = New System.Windows.Forms.TextBox()
        Me.Проект_ТБ = New System.Windows.Forms.TextBox()
        Me.КлючПроекта_Л = New System.Windows.Forms.Label()
        Me.Проект_Л = New System.Windows.Forms.Label()
        Me.СброситьЦветаСМС_Кн = New System.Windows.Forms.Button()
        Me.СМС_По_Нисп = New System.Windows.Forms.ComboBox()
        Me.СМС_С_Нисп = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.СМСбаланс_V = New System.Windows.Forms.CheckBox()
        Me.СМСоттаял_V = New System.Windows.Forms.CheckBox()
        Me.СМСFnProp_V = New System.Windows.Forms.CheckBox()
        Me.СМСконкретно_V = New System.Windows.Forms.CheckBox()
        Me.Баланс_Л = New System.Windows.Forms.Label()
        Me.Руб_Л = New System.Windows.Forms.Label()
        Me.Tabl_СМС = New System.Windows.Forms.DataGridView()
        Me.Nтелефона = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Получатель = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ОператорСС = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Регион = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Стоимость = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClearTableСМС_кн = New System.Windows.Forms.Button()
        Me.ТекстСМС_ТБ = New System.Windows.Forms.TextBox()
        Me.Знаков_Л = New System.Windows.Forms.Label()
        Me.ТекущийБаланс_Л = New System.Windows.Forms.Label()
        Me.Табло_СМС_eeee = New System.Windows.Forms.Label()
        Me.ОтправитьСМС_Кн = New System.Windows.Forms.Button()
        Me.СвернутьСМС_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрСМС_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрСМС_кн = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Full_CMC_T4k = New System.Windows.Forms.RadioButton()
        Me.Short_CMC_T4k = New System.Windows.Forms.RadioButton()
        Me.СМС_http = New System.Windows.Forms.TabPage()
        Me.Transliter_HTTP_V = New System.Windows.Forms.CheckBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CMCpause_CB = New System.Windows.Forms.ComboBox()
        Me.CMCpause_lbl = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ВстроенныйБраузер_V = New System.Windows.Forms.RadioButton()
        Me.ВнешнийБраузер_V = New System.Windows.Forms.RadioButton()
        Me.Браузер_ТБ = New System.Windows.Forms.TextBox()
        Me.Browserrrr_lbl = New System.Windows.Forms.Label()
        Me.http_сервер_ТБ = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.СвернутьHTTP_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрHTTP_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрHTTP_кн = New System.Windows.Forms.Button()
        Me.Full_http_ТБ = New System.Windows.Forms.TextBox()
        Me.WebBrowserr = New System.Windows.Forms.WebBrowser()
        Me.Табло_СМС_http = New System.Windows.Forms.Label()
        Me.ПВ_ТБ = New System.Windows.Forms.TextBox()
        Me.Browser_lbl = New System.Windows.Forms.Label()
        Me.ПB_лбл = New System.Windows.Forms.Label()
        Me.USB_modem = New System.Windows.Forms.TabPage()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Port_CB = New System.Windows.Forms.ComboBox()
        Me.Potok_CB = New System.Windows.Forms.ComboBox()
        Me.Podskazki_V = New System.Windows.Forms.CheckBox()
        Me.GL_bttn = New System.Windows.Forms.Button()
        Me.Transliter_USB_V = New System.Windows.Forms.CheckBox()
        Me.RefreshPorts_bttn = New System.Windows.Forms.Button()
        Me.ClosePort_кн = New System.Windows.Forms.Button()
        Me.Connect_bttn = New System.Windows.Forms.Button()
        Me.Tablo_USB = New System.Windows.Forms.Label()
        Me.СвернутьUSB_кн = New System.Windows.Forms.Button()
        Me.ОбновитьНастрUSB_кн = New System.Windows.Forms.Button()
        Me.СохранитьНастрUSB_кн = New System.Windows.Forms.Button()
        Me.Potok_lbl = New System.Windows.Forms.Label()
        Me.Port_lbl = New System.Windows.Forms.Label()
        Me.ДежСнимки_5мин_тчк = New System.Windows.Forms.RadioButton()
        Me.ДежСнимки_2мин_тчк = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Tabb.SuspendLayout()
        Me.ОбщНастр.SuspendLayout()
        Me.Каналы.SuspendLayout()
        CType(Me.SoundTest_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.НазвРстTest_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.СписокКаналов, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.КонтрольЗС.SuspendLayout()
        Me.Экраны.SuspendLayout()
        Me.Фотоотчёт.SuspendLayout()
        Me.Email.SuspendLayout()
        CType(Me.Tabl_EM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.СМС.SuspendLayout()
        CType(Me.Tabl_СМС, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.СМС_http.SuspendLayout()
        Me.USB_modem.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FotoOt4et_Tmr
        '
        Me.FotoOt4et_Tmr.Interval = 4000
        '
        'Tabb
        '
        Me.Tabb.Controls.Add(Me.ОбщНастр)
        Me.Tabb.Controls.Add(Me.Каналы)
        Me.Tabb.Controls.Add(Me.КонтрольЗС)
        Me.Tabb.Controls.Add(Me.Экраны)
        Me.Tabb.Controls.Add(Me.Фотоотчёт)
        Me.Tabb.Controls.Add(Me.Email)
        Me.Tabb.Controls.Add(Me.СМС)
        Me.Tabb.Controls.Add(Me.СМС_http)
        Me.Tabb.Controls.Add(Me.USB_modem)
        Me.Tabb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Tabb.Location = New System.Drawing.Point(-2, -1)
        Me.Tabb.Name = "Tabb"
        Me.Tabb.SelectedIndex = 0
        Me.Tabb.Size = New System.Drawing.Size(802, 601)
        Me.Tabb.TabIndex = 396
        '
        'ОбщНастр
        '
        Me.ОбщНастр.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбщНастр.Controls.Add(Me.Label60)
        Me.ОбщНастр.Controls.Add(Me.УбиратьБаннерыЧерез_CB)
        Me.ОбщНастр.Controls.Add(Me.ЖдатьFnЦиклов_нсп)
        Me.ОбщНастр.Controls.Add(Me.ВозобновлЗвукОповещ_V)
        Me.ОбщНастр.Controls.Add(Me.ЗащитаОтВыходаЗаЭкран_V)
        Me.ОбщНастр.Controls.Add(Me.Громк_нсп)
        Me.ОбщНастр.Controls.Add(Me.Label48)
        Me.ОбщНастр.Controls.Add(Me.Label26)
        Me.ОбщНастр.Controls.Add(Me.СработокFnДоТревоги_CB)
        Me.ОбщНастр.Controls.Add(Me.OpenNastrKanalov_кн)
        Me.ОбщНастр.Controls.Add(Me.Label1)
        Me.ОбщНастр.Controls.Add(Me.Label42)
        Me.ОбщНастр.Controls.Add(Me.ИнтПереключКан_CB)
        Me.ОбщНастр.Controls.Add(Me.ПЭсерфинг_V)
        Me.ОбщНастр.Controls.Add(Me.Label41)
        Me.ОбщНастр.Controls.Add(Me.ПрозрФЗ_CB)
        Me.ОбщНастр.Controls.Add(Me.УбиратьБаннеры_V)
        Me.ОбщНастр.Controls.Add(Me.ShowФЗприСработках_V)
        Me.ОбщНастр.Controls.Add(Me.Label36)
        Me.ОбщНастр.Controls.Add(Me.Label40)
        Me.ОбщНастр.Controls.Add(Me.НЕпоказывать_T4k)
        Me.ОбщНастр.Controls.Add(Me.Опрогр_кн)
        Me.ОбщНастр.Controls.Add(Me.Opisanie_кн)
        Me.ОбщНастр.Controls.Add(Me.Свернуть_кн)
        Me.ОбщНастр.Controls.Add(Me.ОбновитьНастрОбщ_кн)
        Me.ОбщНастр.Controls.Add(Me.СохранитьНастрОбщ_кн)
        Me.ОбщНастр.Controls.Add(Me.Label12)
        Me.ОбщНастр.Controls.Add(Me.Help_rtb)
        Me.ОбщНастр.Controls.Add(Me.Label34)
        Me.ОбщНастр.Controls.Add(Me.Label33)
        Me.ОбщНастр.Controls.Add(Me.Label32)
        Me.ОбщНастр.Controls.Add(Me.Label30)
        Me.ОбщНастр.Controls.Add(Me.Label31)
        Me.ОбщНастр.Controls.Add(Me.Pitch_CB)
        Me.ОбщНастр.Controls.Add(Me.Label28)
        Me.ОбщНастр.Controls.Add(Me.Label29)
        Me.ОбщНастр.Controls.Add(Me.Tempo_CB)
        Me.ОбщНастр.Controls.Add(Me.Label25)
        Me.ОбщНастр.Controls.Add(Me.Label24)
        Me.ОбщНастр.Controls.Add(Me.Label8)
        Me.ОбщНастр.Controls.Add(Me.Табло_Общ)
        Me.ОбщНастр.Controls.Add(Me.FnTop_Л)
        Me.ОбщНастр.Controls.Add(Me.FnLeft_Л)
        Me.ОбщНастр.Controls.Add(Me.СтTop_Л)
        Me.ОбщНастр.Controls.Add(Me.СтLeft_Л)
        Me.ОбщНастр.Controls.Add(Me.Пользовательские_T4k)
        Me.ОбщНастр.Controls.Add(Me.СтопКадр_Нсп)
        Me.ОбщНастр.Controls.Add(Me.ShowФЗonСтарт_V)
        Me.ОбщНастр.Controls.Add(Me.ProgCorner_T4k)
        Me.ОбщНастр.Controls.Add(Me.ScreenCorner_T4k)
        Me.ОбщНастр.Controls.Add(Me.Label9)
        Me.ОбщНастр.Controls.Add(Me.СтопКадр_Л)
        Me.ОбщНастр.Controls.Add(Me.Label13)
        Me.ОбщНастр.Controls.Add(Me.Label11)
        Me.ОбщНастр.Controls.Add(Me.Inst_CB)
        Me.ОбщНастр.Controls.Add(Me.Label4)
        Me.ОбщНастр.Controls.Add(Me.Label5)
        Me.ОбщНастр.Controls.Add(Me.FnТмрИнтервал_нсп)
        Me.ОбщНастр.Controls.Add(Me.ПикатьПриПредвПоЗамиранию_V)
        Me.ОбщНастр.Controls.Add(Me.Koeff_Nadpis)
        Me.ОбщНастр.Controls.Add(Me.РазДоСработкиНОЧЬЮ_нисп)
        Me.ОбщНастр.Controls.Add(Me.РазДоСработкиДНЁМ_нисп)
        Me.ОбщНастр.Controls.Add(Me.Коэф_НСп)
        Me.ОбщНастр.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбщНастр.Location = New System.Drawing.Point(4, 22)
        Me.ОбщНастр.Name = "ОбщНастр"
        Me.ОбщНастр.Padding = New System.Windows.Forms.Padding(3)
        Me.ОбщНастр.Size = New System.Drawing.Size(794, 575)
        Me.ОбщНастр.TabIndex = 0
        Me.ОбщНастр.Text = "Общие настройки"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label60.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label60.Location = New System.Drawing.Point(220, 239)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(140, 28)
        Me.Label60.TabIndex = 600
        Me.Label60.Text = "При уверенном приёме" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рекомендуется 1."
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'УбиратьБаннерыЧерез_CB
        '
        Me.УбиратьБаннерыЧерез_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.УбиратьБаннерыЧерез_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.УбиратьБаннерыЧерез_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.УбиратьБаннерыЧерез_CB.ForeColor = System.Drawing.SystemColors.Control
        Me.УбиратьБаннерыЧерез_CB.FormattingEnabled = True
        Me.УбиратьБаннерыЧерез_CB.Items.AddRange(New Object() {"2", "3", "4", "6", "8", "10", "12", "14", "16", "20", "30", "40", "60", "120", "300", "360", "600"})
        Me.УбиратьБаннерыЧерез_CB.Location = New System.Drawing.Point(707, 49)
        Me.УбиратьБаннерыЧерез_CB.Name = "УбиратьБаннерыЧерез_CB"
        Me.УбиратьБаннерыЧерез_CB.Size = New System.Drawing.Size(53, 24)
        Me.УбиратьБаннерыЧерез_CB.TabIndex = 504
        Me.УбиратьБаннерыЧерез_CB.Text = "8"
        '
        'ЖдатьFnЦиклов_нсп
        '
        Me.ЖдатьFnЦиклов_нсп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ЖдатьFnЦиклов_нсп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ЖдатьFnЦиклов_нсп.ForeColor = System.Drawing.Color.Gainsboro
        Me.ЖдатьFnЦиклов_нсп.FormattingEnabled = True
        Me.ЖдатьFnЦиклов_нсп.Items.AddRange(New Object() {"2", "4", "6", "8", "10", "12", "14", "16", "18", "20"})
        Me.ЖдатьFnЦиклов_нсп.Location = New System.Drawing.Point(404, 216)
        Me.ЖдатьFnЦиклов_нсп.Name = "ЖдатьFnЦиклов_нсп"
        Me.ЖдатьFnЦиклов_нсп.Size = New System.Drawing.Size(53, 21)
        Me.ЖдатьFnЦиклов_нсп.TabIndex = 518
        Me.ЖдатьFnЦиклов_нсп.Text = "4"
        '
        'ВозобновлЗвукОповещ_V
        '
        Me.ВозобновлЗвукОповещ_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ВозобновлЗвукОповещ_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ВозобновлЗвукОповещ_V.Checked = True
        Me.ВозобновлЗвукОповещ_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ВозобновлЗвукОповещ_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ВозобновлЗвукОповещ_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ВозобновлЗвукОповещ_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ВозобновлЗвукОповещ_V.Location = New System.Drawing.Point(567, 223)
        Me.ВозобновлЗвукОповещ_V.Name = "ВозобновлЗвукОповещ_V"
        Me.ВозобновлЗвукОповещ_V.Size = New System.Drawing.Size(218, 30)
        Me.ВозобновлЗвукОповещ_V.TabIndex = 599
        Me.ВозобновлЗвукОповещ_V.Text = "Возобновлять звук. оповещение " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "после  восстановления вещания"
        Me.ВозобновлЗвукОповещ_V.UseCompatibleTextRendering = True
        Me.ВозобновлЗвукОповещ_V.UseVisualStyleBackColor = True
        '
        'ЗащитаОтВыходаЗаЭкран_V
        '
        Me.ЗащитаОтВыходаЗаЭкран_V.AutoSize = True
        Me.ЗащитаОтВыходаЗаЭкран_V.Checked = True
        Me.ЗащитаОтВыходаЗаЭкран_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ЗащитаОтВыходаЗаЭкран_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ЗащитаОтВыходаЗаЭкран_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ЗащитаОтВыходаЗаЭкран_V.Location = New System.Drawing.Point(610, 417)
        Me.ЗащитаОтВыходаЗаЭкран_V.Name = "ЗащитаОтВыходаЗаЭкран_V"
        Me.ЗащитаОтВыходаЗаЭкран_V.Size = New System.Drawing.Size(175, 30)
        Me.ЗащитаОтВыходаЗаЭкран_V.TabIndex = 528
        Me.ЗащитаОтВыходаЗаЭкран_V.Text = "Не давать окнам программы" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "выходить за пределы экрана"
        Me.ЗащитаОтВыходаЗаЭкран_V.UseVisualStyleBackColor = True
        '
        'Громк_нсп
        '
        Me.Громк_нсп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Громк_нсп.Enabled = False
        Me.Громк_нсп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Громк_нсп.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Громк_нсп.ForeColor = System.Drawing.Color.Gray
        Me.Громк_нсп.FormattingEnabled = True
        Me.Громк_нсп.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.Громк_нсп.Location = New System.Drawing.Point(696, 182)
        Me.Громк_нсп.MaxDropDownItems = 12
        Me.Громк_нсп.Name = "Громк_нсп"
        Me.Громк_нсп.Size = New System.Drawing.Size(53, 24)
        Me.Громк_нсп.TabIndex = 486
        Me.Громк_нсп.Text = "100"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label48.Location = New System.Drawing.Point(340, 214)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(67, 28)
        Me.Label48.TabIndex = 519
        Me.Label48.Text = "Ждать Fn," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "циклов"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label26.Location = New System.Drawing.Point(2, 239)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(146, 28)
        Me.Label26.TabIndex = 517
        Me.Label26.Text = "Сработок по несущей" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "до   сигнала   тревоги"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'СработокFnДоТревоги_CB
        '
        Me.СработокFnДоТревоги_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СработокFnДоТревоги_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.СработокFnДоТревоги_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СработокFnДоТревоги_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.СработокFnДоТревоги_CB.FormattingEnabled = True
        Me.СработокFnДоТревоги_CB.Items.AddRange(New Object() {"8", "6", "4", "3", "2", "1"})
        Me.СработокFnДоТревоги_CB.Location = New System.Drawing.Point(161, 241)
        Me.СработокFnДоТревоги_CB.MaxDropDownItems = 12
        Me.СработокFnДоТревоги_CB.MaxLength = 2
        Me.СработокFnДоТревоги_CB.Name = "СработокFnДоТревоги_CB"
        Me.СработокFnДоТревоги_CB.Size = New System.Drawing.Size(53, 24)
        Me.СработокFnДоТревоги_CB.TabIndex = 516
        Me.СработокFnДоТревоги_CB.Text = "1"
        '
        'OpenNastrKanalov_кн
        '
        Me.OpenNastrKanalov_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.OpenNastrKanalov_кн.BackgroundImage = CType(resources.GetObject("OpenNastrKanalov_кн.BackgroundImage"), System.Drawing.Image)
        Me.OpenNastrKanalov_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OpenNastrKanalov_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenNastrKanalov_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OpenNastrKanalov_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.OpenNastrKanalov_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.OpenNastrKanalov_кн.Image = CType(resources.GetObject("OpenNastrKanalov_кн.Image"), System.Drawing.Image)
        Me.OpenNastrKanalov_кн.Location = New System.Drawing.Point(759, 376)
        Me.OpenNastrKanalov_кн.Name = "OpenNastrKanalov_кн"
        Me.OpenNastrKanalov_кн.Size = New System.Drawing.Size(26, 25)
        Me.OpenNastrKanalov_кн.TabIndex = 437
        Me.OpenNastrKanalov_кн.UseVisualStyleBackColor = False
        Me.OpenNastrKanalov_кн.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(220, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 28)
        Me.Label1.TabIndex = 515
        Me.Label1.Text = "Рекомендуется 0.8-1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label42.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label42.Location = New System.Drawing.Point(2, 187)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(153, 28)
        Me.Label42.TabIndex = 512
        Me.Label42.Text = "Интервал" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "переключения каналов, с"
        '
        'ИнтПереключКан_CB
        '
        Me.ИнтПереключКан_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ИнтПереключКан_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ИнтПереключКан_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.ИнтПереключКан_CB.FormattingEnabled = True
        Me.ИнтПереключКан_CB.Items.AddRange(New Object() {"0.2", "0.4", "0.6", "0.8", "1", "1.2", "1.4", "1.6", "1.8", "2", "4", "6", "8", "10", "12", "16", "18", "20"})
        Me.ИнтПереключКан_CB.Location = New System.Drawing.Point(161, 191)
        Me.ИнтПереключКан_CB.Name = "ИнтПереключКан_CB"
        Me.ИнтПереключКан_CB.Size = New System.Drawing.Size(53, 21)
        Me.ИнтПереключКан_CB.TabIndex = 511
        Me.ИнтПереключКан_CB.Text = "1"
        '
        'ПЭсерфинг_V
        '
        Me.ПЭсерфинг_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПЭсерфинг_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ПЭсерфинг_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПЭсерфинг_V.Location = New System.Drawing.Point(223, 83)
        Me.ПЭсерфинг_V.Name = "ПЭсерфинг_V"
        Me.ПЭсерфинг_V.Size = New System.Drawing.Size(234, 28)
        Me.ПЭсерфинг_V.TabIndex = 510
        Me.ПЭсерфинг_V.Text = "Полноэкранный серфинг каналов"
        Me.ПЭсерфинг_V.UseCompatibleTextRendering = True
        Me.ПЭсерфинг_V.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label41.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label41.Location = New System.Drawing.Point(2, 30)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(146, 28)
        Me.Label41.TabIndex = 509
        Me.Label41.Text = "Прозрачность" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рамок захвата"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ПрозрФЗ_CB
        '
        Me.ПрозрФЗ_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПрозрФЗ_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ПрозрФЗ_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПрозрФЗ_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПрозрФЗ_CB.FormattingEnabled = True
        Me.ПрозрФЗ_CB.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ПрозрФЗ_CB.Location = New System.Drawing.Point(154, 31)
        Me.ПрозрФЗ_CB.MaxDropDownItems = 12
        Me.ПрозрФЗ_CB.Name = "ПрозрФЗ_CB"
        Me.ПрозрФЗ_CB.Size = New System.Drawing.Size(60, 24)
        Me.ПрозрФЗ_CB.TabIndex = 508
        Me.ПрозрФЗ_CB.Text = "80"
        '
        'УбиратьБаннеры_V
        '
        Me.УбиратьБаннеры_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.УбиратьБаннеры_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.УбиратьБаннеры_V.ForeColor = System.Drawing.SystemColors.Control
        Me.УбиратьБаннеры_V.Location = New System.Drawing.Point(766, 49)
        Me.УбиратьБаннеры_V.Name = "УбиратьБаннеры_V"
        Me.УбиратьБаннеры_V.Size = New System.Drawing.Size(19, 24)
        Me.УбиратьБаннеры_V.TabIndex = 507
        Me.УбиратьБаннеры_V.UseCompatibleTextRendering = True
        Me.УбиратьБаннеры_V.UseVisualStyleBackColor = True
        '
        'ShowФЗприСработках_V
        '
        Me.ShowФЗприСработках_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ShowФЗприСработках_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ShowФЗприСработках_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ShowФЗприСработках_V.Location = New System.Drawing.Point(223, 55)
        Me.ShowФЗприСработках_V.Name = "ShowФЗприСработках_V"
        Me.ShowФЗприСработках_V.Size = New System.Drawing.Size(234, 28)
        Me.ShowФЗприСработках_V.TabIndex = 506
        Me.ShowФЗприСработках_V.Text = "Пoкaзывaть рамки захвата" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "при сработках"
        Me.ShowФЗприСработках_V.UseCompatibleTextRendering = True
        Me.ShowФЗприСработках_V.UseVisualStyleBackColor = True
        Me.ShowФЗприСработках_V.Visible = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.Control
        Me.Label36.Location = New System.Drawing.Point(764, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 28)
        Me.Label36.TabIndex = 505
        Me.Label36.Text = "с"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label36.Visible = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label40.ForeColor = System.Drawing.SystemColors.Control
        Me.Label40.Location = New System.Drawing.Point(652, 39)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(58, 48)
        Me.Label40.TabIndex = 503
        Me.Label40.Text = "Убирать" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "баннеры" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "через,  с"
        '
        'НЕпоказывать_T4k
        '
        Me.НЕпоказывать_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.НЕпоказывать_T4k.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.НЕпоказывать_T4k.ForeColor = System.Drawing.Color.Gainsboro
        Me.НЕпоказывать_T4k.Location = New System.Drawing.Point(481, 89)
        Me.НЕпоказывать_T4k.Name = "НЕпоказывать_T4k"
        Me.НЕпоказывать_T4k.Size = New System.Drawing.Size(151, 18)
        Me.НЕпоказывать_T4k.TabIndex = 502
        Me.НЕпоказывать_T4k.Text = "не показывать"
        Me.НЕпоказывать_T4k.UseVisualStyleBackColor = True
        '
        'Опрогр_кн
        '
        Me.Опрогр_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Опрогр_кн.BackgroundImage = CType(resources.GetObject("Опрогр_кн.BackgroundImage"), System.Drawing.Image)
        Me.Опрогр_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Опрогр_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Опрогр_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Опрогр_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Опрогр_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Опрогр_кн.Image = CType(resources.GetObject("Опрогр_кн.Image"), System.Drawing.Image)
        Me.Опрогр_кн.Location = New System.Drawing.Point(642, 3)
        Me.Опрогр_кн.Name = "Опрогр_кн"
        Me.Опрогр_кн.Size = New System.Drawing.Size(36, 25)
        Me.Опрогр_кн.TabIndex = 445
        Me.Опрогр_кн.Text = "        ©"
        Me.Опрогр_кн.UseVisualStyleBackColor = False
        '
        'Opisanie_кн
        '
        Me.Opisanie_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Opisanie_кн.BackgroundImage = CType(resources.GetObject("Opisanie_кн.BackgroundImage"), System.Drawing.Image)
        Me.Opisanie_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Opisanie_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Opisanie_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opisanie_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Opisanie_кн.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Opisanie_кн.Image = CType(resources.GetObject("Opisanie_кн.Image"), System.Drawing.Image)
        Me.Opisanie_кн.Location = New System.Drawing.Point(677, 3)
        Me.Opisanie_кн.Name = "Opisanie_кн"
        Me.Opisanie_кн.Size = New System.Drawing.Size(30, 25)
        Me.Opisanie_кн.TabIndex = 444
        Me.Opisanie_кн.UseVisualStyleBackColor = False
        '
        'Свернуть_кн
        '
        Me.Свернуть_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Свернуть_кн.BackgroundImage = CType(resources.GetObject("Свернуть_кн.BackgroundImage"), System.Drawing.Image)
        Me.Свернуть_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Свернуть_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Свернуть_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Свернуть_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Свернуть_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Свернуть_кн.Image = CType(resources.GetObject("Свернуть_кн.Image"), System.Drawing.Image)
        Me.Свернуть_кн.Location = New System.Drawing.Point(758, 3)
        Me.Свернуть_кн.Name = "Свернуть_кн"
        Me.Свернуть_кн.Size = New System.Drawing.Size(27, 25)
        Me.Свернуть_кн.TabIndex = 441
        Me.Свернуть_кн.UseVisualStyleBackColor = False
        '
        'ОбновитьНастрОбщ_кн
        '
        Me.ОбновитьНастрОбщ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьНастрОбщ_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрОбщ_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьНастрОбщ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьНастрОбщ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьНастрОбщ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьНастрОбщ_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьНастрОбщ_кн.Image = CType(resources.GetObject("ОбновитьНастрОбщ_кн.Image"), System.Drawing.Image)
        Me.ОбновитьНастрОбщ_кн.Location = New System.Drawing.Point(706, 3)
        Me.ОбновитьНастрОбщ_кн.Name = "ОбновитьНастрОбщ_кн"
        Me.ОбновитьНастрОбщ_кн.Size = New System.Drawing.Size(27, 25)
        Me.ОбновитьНастрОбщ_кн.TabIndex = 438
        Me.ОбновитьНастрОбщ_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьНастрОбщ_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастрОбщ_кн
        '
        Me.СохранитьНастрОбщ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастрОбщ_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрОбщ_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастрОбщ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастрОбщ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастрОбщ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастрОбщ_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастрОбщ_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастрОбщ_кн.Image = CType(resources.GetObject("СохранитьНастрОбщ_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастрОбщ_кн.Location = New System.Drawing.Point(732, 3)
        Me.СохранитьНастрОбщ_кн.Name = "СохранитьНастрОбщ_кн"
        Me.СохранитьНастрОбщ_кн.Size = New System.Drawing.Size(27, 25)
        Me.СохранитьНастрОбщ_кн.TabIndex = 435
        Me.СохранитьНастрОбщ_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СохранитьНастрОбщ_кн.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label12.Location = New System.Drawing.Point(483, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 433
        Me.Label12.Text = "Баннеры об авариях:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Help_rtb
        '
        Me.Help_rtb.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Help_rtb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Help_rtb.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Help_rtb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Help_rtb.ForeColor = System.Drawing.Color.Gainsboro
        Me.Help_rtb.Location = New System.Drawing.Point(5, 382)
        Me.Help_rtb.Name = "Help_rtb"
        Me.Help_rtb.ReadOnly = True
        Me.Help_rtb.Size = New System.Drawing.Size(675, 70)
        Me.Help_rtb.TabIndex = 501
        Me.Help_rtb.Text = resources.GetString("Help_rtb.Text")
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label34.Location = New System.Drawing.Point(220, 213)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(140, 28)
        Me.Label34.TabIndex = 500
        Me.Label34.Text = "Рекомендуется 0.2"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label33.Location = New System.Drawing.Point(220, 336)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(187, 28)
        Me.Label33.TabIndex = 499
        Me.Label33.Text = "При кол-ве каналов 10-30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рекомендуется 3-4."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label32.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label32.Location = New System.Drawing.Point(220, 308)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(187, 28)
        Me.Label32.TabIndex = 498
        Me.Label32.Text = "При кол-ве каналов 10-30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рекомендуется 2-3."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(679, 148)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 28)
        Me.Label30.TabIndex = 497
        Me.Label30.Text = "рекомендуется  100-120"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(521, 149)
        Me.Label31.Name = "Label31"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
