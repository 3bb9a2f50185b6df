Partial Class Фест
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Фест))
        Me.SoundCheck_кн = New System.Windows.Forms.Button
        Me.StartAll_кн = New System.Windows.Forms.Button
        Me.ControlFn_кн = New System.Windows.Forms.Button
        Me.ЭлКлк_Л = New System.Windows.Forms.Label
        Me.OpenOt4eti_кн = New System.Windows.Forms.Button
        Me.StopAll_кн = New System.Windows.Forms.Button
        Me.СохранитьНастр_кн = New System.Windows.Forms.Button
        Me.Nastr_кн = New System.Windows.Forms.Button
        Me.ПоказатьСкрытьФЗД_кн = New System.Windows.Forms.Button
        Me.TreyTrigger_кн = New System.Windows.Forms.Button
        Me.ShowFOTOot4et_кн = New System.Windows.Forms.Button
        Me.SerfingOnOff_кн = New System.Windows.Forms.Button
        Me.Фн_Тмр_НЕ_ИСПОЛЬЗСЯ = New System.Windows.Forms.Timer(Me.components)
        Me.ЭлКлк_Тмр = New System.Windows.Forms.Timer(Me.components)
        Me.ДеньНочь_кн = New System.Windows.Forms.Button
        Me.НазвКанала_Л = New System.Windows.Forms.Label
        Me.ObnovitNastr_кн = New System.Windows.Forms.Button
        Me.ShowTableOt4et_кн = New System.Windows.Forms.Button
        Me.ShowProsmotrForm_кн = New System.Windows.Forms.Button
        Me.AlarmOnOff_ALL_Л = New System.Windows.Forms.Label
        Me.УдалениеОтчётов_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.Свернуть_кн = New System.Windows.Forms.Button
        Me.CloseProg_кн = New System.Windows.Forms.Button
        Me.PlaySOUNDs_кн = New System.Windows.Forms.Button
        Me.StopSound_кн = New System.Windows.Forms.Button
        Me.ЭлКлкSS_Л = New System.Windows.Forms.Label
        Me.ЭлКлкHH_Л = New System.Windows.Forms.Label
        Me.MTLicon_PB = New System.Windows.Forms.PictureBox
        Me.MMMM_Lbl = New System.Windows.Forms.Label
        Me.ИндТаймера_PB = New System.Windows.Forms.PictureBox
        Me.age_LL = New System.Windows.Forms.PictureBox
        Me.age_RR = New System.Windows.Forms.PictureBox
        Me.age_BB = New System.Windows.Forms.PictureBox
        Me.age_TT = New System.Windows.Forms.PictureBox
        Me.ПереключКан_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.Fn_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.ПоказатьСкрытьФР_кн = New System.Windows.Forms.Button
        Me.ПоказатьСкрытьЭкр_кн = New System.Windows.Forms.Button
        Me.Pause_grey_bttn = New System.Windows.Forms.Button
        Me.Pause_red_bttn = New System.Windows.Forms.Button
        Me.ПанельКН = New System.Windows.Forms.Panel
        Me.GrBeholda_кн = New System.Windows.Forms.Button
        Me.GromkProsl_Bttn = New System.Windows.Forms.Button
        Me.ПанельЧАСОВ = New System.Windows.Forms.Panel
        Me.Tablo1 = New System.Windows.Forms.Label
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.DvizhokGrBehold = New System.Windows.Forms.PictureBox
        Me.LynkaZapisi = New System.Windows.Forms.PictureBox
        Me.VolumeBehold_lbl = New System.Windows.Forms.Label
        Me.Zv_lbl = New System.Windows.Forms.Label
        Me.R_lbl = New System.Windows.Forms.Label
        Me.L_lbl = New System.Windows.Forms.Label
        Me.ZakrYrovnaNetZvyka_PB = New System.Windows.Forms.PictureBox
        Me.FonNetZvyka_PB = New System.Windows.Forms.PictureBox
        Me.Zakr_RR = New System.Windows.Forms.PictureBox
        Me.YrovenR_PB = New System.Windows.Forms.PictureBox
        Me.Zakr_LL = New System.Windows.Forms.PictureBox
        Me.YrovenL_PB = New System.Windows.Forms.PictureBox
        Me.Fn_lbl = New System.Windows.Forms.Label
        Me.Fnes_Lbl = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.LR_S4_Zakr_Fn_PB = New System.Windows.Forms.PictureBox
        Me.LR_S4Fn_L_PB = New System.Windows.Forms.PictureBox
        Me.LR_S4_Zakr_R_PB = New System.Windows.Forms.PictureBox
        Me.LR_S4_R_PB = New System.Windows.Forms.PictureBox
        Me.LR_S4_Zakr_L_PB = New System.Windows.Forms.PictureBox
        Me.LR_S4_L_PB = New System.Windows.Forms.PictureBox
        Me.DvizhokBehold = New System.Windows.Forms.TrackBar
        Me.TimerInd = New System.Windows.Forms.Timer(Me.components)
        Me.LR_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.SoundOnOff_V = New System.Windows.Forms.CheckBox
        Me.сф_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.минта = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MTLicon_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ИндТаймера_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ПанельКН.SuspendLayout()
        Me.ПанельЧАСОВ.SuspendLayout()
        CType(Me.DvizhokGrBehold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LynkaZapisi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZakrYrovnaNetZvyka_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FonNetZvyka_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Zakr_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YrovenR_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Zakr_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YrovenL_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4_Zakr_Fn_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4Fn_L_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4_Zakr_R_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4_R_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4_Zakr_L_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LR_S4_L_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DvizhokBehold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SoundCheck_кн
        '
        Me.SoundCheck_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.SoundCheck_кн.BackgroundImage = CType(resources.GetObject("SoundCheck_кн.BackgroundImage"), System.Drawing.Image)
        Me.SoundCheck_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SoundCheck_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoundCheck_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SoundCheck_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SoundCheck_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.SoundCheck_кн.Image = CType(resources.GetObject("SoundCheck_кн.Image"), System.Drawing.Image)
        Me.SoundCheck_кн.Location = New System.Drawing.Point(377, 8)
        Me.SoundCheck_кн.Name = "SoundCheck_кн"
        Me.SoundCheck_кн.Size = New System.Drawing.Size(26, 23)
        Me.SoundCheck_кн.TabIndex = 363
        Me.SoundCheck_кн.UseVisualStyleBackColor = False
        Me.SoundCheck_кн.Visible = False
        '
        'StartAll_кн
        '
        Me.StartAll_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.StartAll_кн.BackgroundImage = CType(resources.GetObject("StartAll_кн.BackgroundImage"), System.Drawing.Image)
        Me.StartAll_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StartAll_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartAll_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.StartAll_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.StartAll_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.StartAll_кн.Image = CType(resources.GetObject("StartAll_кн.Image"), System.Drawing.Image)
        Me.StartAll_кн.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.StartAll_кн.Location = New System.Drawing.Point(74, 22)
        Me.StartAll_кн.Name = "StartAll_кн"
        Me.StartAll_кн.Size = New System.Drawing.Size(51, 23)
        Me.StartAll_кн.TabIndex = 346
        Me.TT.SetToolTip(Me.StartAll_кн, "Запустить/остановить контроль каналов" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "на замирание картинки и наличие несущей частоты")
        Me.StartAll_кн.UseVisualStyleBackColor = False
        '
        'ControlFn_кн
        '
        Me.ControlFn_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ControlFn_кн.BackgroundImage = CType(resources.GetObject("ControlFn_кн.BackgroundImage"), System.Drawing.Image)
        Me.ControlFn_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ControlFn_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ControlFn_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ControlFn_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ControlFn_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ControlFn_кн.Image = CType(resources.GetObject("ControlFn_кн.Image"), System.Drawing.Image)
        Me.ControlFn_кн.Location = New System.Drawing.Point(409, 9)
        Me.ControlFn_кн.Name = "ControlFn_кн"
        Me.ControlFn_кн.Size = New System.Drawing.Size(26, 23)
        Me.ControlFn_кн.TabIndex = 353
        Me.ControlFn_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ControlFn_кн.UseVisualStyleBackColor = False
        Me.ControlFn_кн.Visible = False
        '
        'ЭлКлк_Л
        '
        Me.ЭлКлк_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ЭлКлк_Л.Font = New System.Drawing.Font("Arial Narrow", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ЭлКлк_Л.ForeColor = System.Drawing.Color.Gainsboro
        Me.ЭлКлк_Л.Location = New System.Drawing.Point(10, 20)
        Me.ЭлКлк_Л.Name = "ЭлКлк_Л"
        Me.ЭлКлк_Л.Size = New System.Drawing.Size(107, 42)
        Me.ЭлКлк_Л.TabIndex = 358
        Me.ЭлКлк_Л.Text = "00:00"
        Me.ЭлКлк_Л.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.TT.SetToolTip(Me.ЭлКлк_Л, "Текущее время (системное время компьютера)")
        '
        'OpenOt4eti_кн
        '
        Me.OpenOt4eti_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.OpenOt4eti_кн.BackgroundImage = CType(resources.GetObject("OpenOt4eti_кн.BackgroundImage"), System.Drawing.Image)
        Me.OpenOt4eti_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OpenOt4eti_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenOt4eti_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OpenOt4eti_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.OpenOt4eti_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.OpenOt4eti_кн.Image = CType(resources.GetObject("OpenOt4eti_кн.Image"), System.Drawing.Image)
        Me.OpenOt4eti_кн.Location = New System.Drawing.Point(49, 45)
        Me.OpenOt4eti_кн.Name = "OpenOt4eti_кн"
        Me.OpenOt4eti_кн.Size = New System.Drawing.Size(26, 23)
        Me.OpenOt4eti_кн.TabIndex = 354
        Me.TT.SetToolTip(Me.OpenOt4eti_кн, "Открыть папку с отчётами" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "для просмотра текстовых отчётов и снимков отчёта вне программы")
        Me.OpenOt4eti_кн.UseVisualStyleBackColor = False
        '
        'StopAll_кн
        '
        Me.StopAll_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.StopAll_кн.BackgroundImage = My.Resources.Resources.GreenBttnPad
        Me.StopAll_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StopAll_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopAll_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.StopAll_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StopAll_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.StopAll_кн.Image = CType(resources.GetObject("StopAll_кн.Image"), System.Drawing.Image)
        Me.StopAll_кн.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.StopAll_кн.Location = New System.Drawing.Point(74, 22)
        Me.StopAll_кн.Name = "StopAll_кн"
        Me.StopAll_кн.Size = New System.Drawing.Size(51, 23)
        Me.StopAll_кн.TabIndex = 342
        Me.TT.SetToolTip(Me.StopAll_кн, "Запустить/остановить контроль каналов" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "на замирание картинки и наличие несущей частоты")
        Me.StopAll_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастр_кн
        '
        Me.СохранитьНастр_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастр_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастр_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастр_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастр_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастр_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастр_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастр_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастр_кн.Image = CType(resources.GetObject("СохранитьНастр_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастр_кн.Location = New System.Drawing.Point(124, 45)
        Me.СохранитьНастр_кн.Name = "СохранитьНастр_кн"
        Me.СохранитьНастр_кн.Size = New System.Drawing.Size(26, 23)
        Me.СохранитьНастр_кн.TabIndex = 359
        Me.СохранитьНастр_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TT.SetToolTip(Me.СохранитьНастр_кн, "Сохранить размеры и положение панели управления," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "а также, размеры и положение большой и маленькой рамок.")
        Me.СохранитьНастр_кн.UseVisualStyleBackColor = False
        '
        'Nastr_кн
        '
        Me.Nastr_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Nastr_кн.BackgroundImage = CType(resources.GetObject("Nastr_кн.BackgroundImage"), System.Drawing.Image)
        Me.Nastr_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Nastr_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nastr_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Nastr_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Nastr_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Nastr_кн.Image = CType(resources.GetObject("Nastr_кн.Image"), System.Drawing.Image)
        Me.Nastr_кн.Location = New System.Drawing.Point(74, 45)
        Me.Nastr_кн.Name = "Nastr_кн"
        Me.Nastr_кн.Size = New System.Drawing.Size(26, 23)
        Me.Nastr_кн.TabIndex = 349
        Me.Nastr_кн.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TT.SetToolTip(Me.Nastr_кн, "Показать/скрыть окно настроек программы")
        Me.Nastr_кн.UseVisualStyleBackColor = False
        '
        'ПоказатьСкрытьФЗД_кн
        '
        Me.ПоказатьСкрытьФЗД_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПоказатьСкрытьФЗД_кн.BackgroundImage = CType(resources.GetObject("ПоказатьСкрытьФЗД_кн.BackgroundImage"), System.Drawing.Image)
        Me.ПоказатьСкрытьФЗД_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ПоказатьСкрытьФЗД_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ПоказатьСкрытьФЗД_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ПоказатьСкрытьФЗД_кн.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ПоказатьСкрытьФЗД_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПоказатьСкрытьФЗД_кн.Image = CType(resources.GetObject("ПоказатьСкрытьФЗД_кн.Image"), System.Drawing.Image)
        Me.ПоказатьСкрытьФЗД_кн.Location = New System.Drawing.Point(-1, 22)
        Me.ПоказатьСкрытьФЗД_кн.Name = "ПоказатьСкрытьФЗД_кн"
        Me.ПоказатьСкрытьФЗД_кн.Size = New System.Drawing.Size(26, 23)
        Me.ПоказатьСкрытьФЗД_кн.TabIndex = 347
        Me.TT.SetToolTip(Me.ПоказатьСкрытьФЗД_кн, "Показать/скрыть маленькую рамку - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рамку контроля картинок каналов на замирание.")
        Me.ПоказатьСкрытьФЗД_кн.UseVisualStyleBackColor = False
        '
        'TreyTrigger_кн
        '
        Me.TreyTrigger_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TreyTrigger_кн.BackgroundImage = CType(resources.GetObject("TreyTrigger_кн.BackgroundImage"), System.Drawing.Image)
        Me.TreyTrigger_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TreyTrigger_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreyTrigger_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TreyTrigger_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TreyTrigger_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.TreyTrigger_кн.Image = CType(resources.GetObject("TreyTrigger_кн.Image"), System.Drawing.Image)
        Me.TreyTrigger_кн.Location = New System.Drawing.Point(313, 8)
        Me.TreyTrigger_кн.Name = "TreyTrigger_кн"
        Me.TreyTrigger_кн.Size = New System.Drawing.Size(26, 23)
        Me.TreyTrigger_кн.TabIndex = 352
        Me.TreyTrigger_кн.UseVisualStyleBackColor = False
        Me.TreyTrigger_кн.Visible = False
        '
        'ShowFOTOot4et_кн
        '
        Me.ShowFOTOot4et_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ShowFOTOot4et_кн.BackgroundImage = CType(resources.GetObject("ShowFOTOot4et_кн.BackgroundImage"), System.Drawing.Image)
        Me.ShowFOTOot4et_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShowFOTOot4et_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowFOTOot4et_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShowFOTOot4et_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ShowFOTOot4et_кн.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ShowFOTOot4et_кн.Image = CType(resources.GetObject("ShowFOTOot4et_кн.Image"), System.Drawing.Image)
        Me.ShowFOTOot4et_кн.Location = New System.Drawing.Point(409, 34)
        Me.ShowFOTOot4et_кн.Name = "ShowFOTOot4et_кн"
        Me.ShowFOTOot4et_кн.Size = New System.Drawing.Size(26, 23)
        Me.ShowFOTOot4et_кн.TabIndex = 350
        Me.ShowFOTOot4et_кн.UseVisualStyleBackColor = False
        Me.ShowFOTOot4et_кн.Visible = False
        '
        'SerfingOnOff_кн
        '
        Me.SerfingOnOff_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.SerfingOnOff_кн.BackgroundImage = CType(resources.GetObject("SerfingOnOff_кн.BackgroundImage"), System.Drawing.Image)
        Me.SerfingOnOff_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SerfingOnOff_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SerfingOnOff_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SerfingOnOff_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SerfingOnOff_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.SerfingOnOff_кн.Image = CType(resources.GetObject("SerfingOnOff_кн.Image"), System.Drawing.Image)
        Me.SerfingOnOff_кн.Location = New System.Drawing.Point(345, 8)
        Me.SerfingOnOff_кн.Name = "SerfingOnOff_кн"
        Me.SerfingOnOff_кн.Size = New System.Drawing.Size(26, 23)
        Me.SerfingOnOff_кн.TabIndex = 351
        Me.SerfingOnOff_кн.UseVisualStyleBackColor = False
        Me.SerfingOnOff_кн.Visible = False
        '
        'Фн_Тмр_НЕ_ИСПОЛЬЗСЯ
        '
        Me.Фн_Тмр_НЕ_ИСПОЛЬЗСЯ.Interval = 1000
        '
        'ЭлКлк_Тмр
        '
        Me.ЭлКлк_Тмр.Enabled = True
        '
        'ДеньНочь_кн
        '
        Me.ДеньНочь_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ДеньНочь_кн.BackgroundImage = CType(resources.GetObject("ДеньНочь_кн.BackgroundImage"), System.Drawing.Image)
        Me.ДеньНочь_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ДеньНочь_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ДеньНочь_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ДеньНочь_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ДеньНочь_кн.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ДеньНочь_кн.Location = New System.Drawing.Point(74, -1)
        Me.ДеньНочь_кн.Name = "ДеньНочь_кн"
        Me.ДеньНочь_кн.Size = New System.Drawing.Size(51, 23)
        Me.ДеньНочь_кн.TabIndex = 372
        Me.ДеньНочь_кн.Text = "Ночь"
        Me.TT.SetToolTip(Me.ДеньНочь_кн, resources.GetString("ДеньНочь_кн.ToolTip"))
        Me.ДеньНочь_кн.UseVisualStyleBackColor = False
        '
        'НазвКанала_Л
        '
        Me.НазвКанала_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.НазвКанала_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.НазвКанала_Л.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.НазвКанала_Л.ForeColor = System.Drawing.Color.LimeGreen
        Me.НазвКанала_Л.Location = New System.Drawing.Point(0, 0)
        Me.НазвКанала_Л.Name = "НазвКанала_Л"
        Me.НазвКанала_Л.Size = New System.Drawing.Size(145, 28)
        Me.НазвКанала_Л.TabIndex = 374
        Me.НазвКанала_Л.Text = "Назв. канала"
        Me.НазвКанала_Л.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TT.SetToolTip(Me.НазвКанала_Л, "Название текущего канала." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Второе назначение:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "при клике по названию " & _
                "канала ""сбрасываются""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "все графические оповещения об авариях:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "баннеры, выделения названий кана" & _
                "лов красным и т.п.")
        '
        'ObnovitNastr_кн
        '
        Me.ObnovitNastr_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ObnovitNastr_кн.BackgroundImage = CType(resources.GetObject("ObnovitNastr_кн.BackgroundImage"), System.Drawing.Image)
        Me.ObnovitNastr_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ObnovitNastr_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ObnovitNastr_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ObnovitNastr_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ObnovitNastr_кн.Image = CType(resources.GetObject("ObnovitNastr_кн.Image"), System.Drawing.Image)
        Me.ObnovitNastr_кн.Location = New System.Drawing.Point(99, 45)
        Me.ObnovitNastr_кн.Name = "ObnovitNastr_кн"
        Me.ObnovitNastr_кн.Size = New System.Drawing.Size(26, 23)
        Me.ObnovitNastr_кн.TabIndex = 378
        Me.ObnovitNastr_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.ObnovitNastr_кн, "Обновить размеры и положение панели управления," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "а также, размеры и положение большой и маленькой рамок.")
        Me.ObnovitNastr_кн.UseVisualStyleBackColor = False
        '
        'ShowTableOt4et_кн
        '
        Me.ShowTableOt4et_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ShowTableOt4et_кн.BackgroundImage = CType(resources.GetObject("ShowTableOt4et_кн.BackgroundImage"), System.Drawing.Image)
        Me.ShowTableOt4et_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShowTableOt4et_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowTableOt4et_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShowTableOt4et_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ShowTableOt4et_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ShowTableOt4et_кн.Image = CType(resources.GetObject("ShowTableOt4et_кн.Image"), System.Drawing.Image)
        Me.ShowTableOt4et_кн.Location = New System.Drawing.Point(49, -1)
        Me.ShowTableOt4et_кн.Name = "ShowTableOt4et_кн"
        Me.ShowTableOt4et_кн.Size = New System.Drawing.Size(26, 23)
        Me.ShowTableOt4et_кн.TabIndex = 382
        Me.TT.SetToolTip(Me.ShowTableOt4et_кн, "Показать табличный отчёт")
        Me.ShowTableOt4et_кн.UseVisualStyleBackColor = False
        '
        'ShowProsmotrForm_кн
        '
        Me.ShowProsmotrForm_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ShowProsmotrForm_кн.BackgroundImage = CType(resources.GetObject("ShowProsmotrForm_кн.BackgroundImage"), System.Drawing.Image)
        Me.ShowProsmotrForm_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShowProsmotrForm_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowProsmotrForm_кн.Enabled = False
        Me.ShowProsmotrForm_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShowProsmotrForm_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ShowProsmotrForm_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ShowProsmotrForm_кн.Image = CType(resources.GetObject("ShowProsmotrForm_кн.Image"), System.Drawing.Image)
        Me.ShowProsmotrForm_кн.Location = New System.Drawing.Point(313, 114)
        Me.ShowProsmotrForm_кн.Name = "ShowProsmotrForm_кн"
        Me.ShowProsmotrForm_кн.Size = New System.Drawing.Size(26, 23)
        Me.ShowProsmotrForm_кн.TabIndex = 397
        Me.ShowProsmotrForm_кн.UseVisualStyleBackColor = False
        Me.ShowProsmotrForm_кн.Visible = False
        '
        'AlarmOnOff_ALL_Л
        '
        Me.AlarmOnOff_ALL_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.AlarmOnOff_ALL_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlarmOnOff_ALL_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AlarmOnOff_ALL_Л.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlarmOnOff_ALL_Л.Image = CType(resources.GetObject("AlarmOnOff_ALL_Л.Image"), System.Drawing.Image)
        Me.AlarmOnOff_ALL_Л.Location = New System.Drawing.Point(7, 7)
        Me.AlarmOnOff_ALL_Л.Name = "AlarmOnOff_ALL_Л"
        Me.AlarmOnOff_ALL_Л.Size = New System.Drawing.Size(11, 10)
        Me.AlarmOnOff_ALL_Л.TabIndex = 399
        Me.AlarmOnOff_ALL_Л.Text = "    On"
        Me.AlarmOnOff_ALL_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TT.SetToolTip(Me.AlarmOnOff_ALL_Л, "ОТКЛючить/ВКЛючить все сигналы тревоги" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(звуковые опов" & _
                "ещения об авариях на всех каналах)")
        '
        'УдалениеОтчётов_тмр
        '
        Me.УдалениеОтчётов_тмр.Enabled = True
        Me.УдалениеОтчётов_тмр.Interval = 21600000
        '
        'Свернуть_кн
        '
        Me.Свернуть_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Свернуть_кн.BackgroundImage = CType(resources.GetObject("Свернуть_кн.BackgroundImage"), System.Drawing.Image)
        Me.Свернуть_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Свернуть_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Свернуть_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Свернуть_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Свернуть_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Свернуть_кн.Image = CType(resources.GetObject("Свернуть_кн.Image"), System.Drawing.Image)
        Me.Свернуть_кн.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Свернуть_кн.Location = New System.Drawing.Point(124, 22)
        Me.Свернуть_кн.Name = "Свернуть_кн"
        Me.Свернуть_кн.Size = New System.Drawing.Size(26, 23)
        Me.Свернуть_кн.TabIndex = 401
        Me.TT.SetToolTip(Me.Свернуть_кн, "Свернуть окно панели управления")
        Me.Свернуть_кн.UseVisualStyleBackColor = False
        '
        'CloseProg_кн
        '
        Me.CloseProg_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CloseProg_кн.BackgroundImage = CType(resources.GetObject("CloseProg_кн.BackgroundImage"), System.Drawing.Image)
        Me.CloseProg_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseProg_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseProg_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CloseProg_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CloseProg_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.CloseProg_кн.Image = CType(resources.GetObject("CloseProg_кн.Image"), System.Drawing.Image)
        Me.CloseProg_кн.Location = New System.Drawing.Point(124, -1)
        Me.CloseProg_кн.Name = "CloseProg_кн"
        Me.CloseProg_кн.Size = New System.Drawing.Size(26, 23)
        Me.CloseProg_кн.TabIndex = 402
        Me.TT.SetToolTip(Me.CloseProg_кн, "Выключить (закрыть) программу")
        Me.CloseProg_кн.UseVisualStyleBackColor = False
        '
        'PlaySOUNDs_кн
        '
        Me.PlaySOUNDs_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.PlaySOUNDs_кн.BackgroundImage = CType(resources.GetObject("PlaySOUNDs_кн.BackgroundImage"), System.Drawing.Image)
        Me.PlaySOUNDs_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PlaySOUNDs_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlaySOUNDs_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PlaySOUNDs_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.PlaySOUNDs_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.PlaySOUNDs_кн.Image = CType(resources.GetObject("PlaySOUNDs_кн.Image"), System.Drawing.Image)
        Me.PlaySOUNDs_кн.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PlaySOUNDs_кн.Location = New System.Drawing.Point(345, 34)
        Me.PlaySOUNDs_кн.Name = "PlaySOUNDs_кн"
        Me.PlaySOUNDs_кн.Size = New System.Drawing.Size(49, 23)
        Me.PlaySOUNDs_кн.TabIndex = 404
        Me.PlaySOUNDs_кн.UseVisualStyleBackColor = False
        Me.PlaySOUNDs_кн.Visible = False
        '
        'StopSound_кн
        '
        Me.StopSound_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.StopSound_кн.BackgroundImage = CType(resources.GetObject("StopSound_кн.BackgroundImage"), System.Drawing.Image)
        Me.StopSound_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StopSound_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopSound_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.StopSound_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.StopSound_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.StopSound_кн.Image = CType(resources.GetObject("StopSound_кн.Image"), System.Drawing.Image)
        Me.StopSound_кн.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.StopSound_кн.Location = New System.Drawing.Point(313, 34)
        Me.StopSound_кн.Name = "StopSound_кн"
        Me.StopSound_кн.Size = New System.Drawing.Size(26, 23)
        Me.StopSound_кн.TabIndex = 406
        Me.StopSound_кн.UseVisualStyleBackColor = False
        Me.StopSound_кн.Visible = False
        '
        'ЭлКлкSS_Л
        '
        Me.ЭлКлкSS_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ЭлКлкSS_Л.Font = New System.Drawing.Font("Arial Narrow", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ЭлКлкSS_Л.ForeColor = System.Drawing.Color.Gainsboro
        Me.ЭлКлкSS_Л.Location = New System.Drawing.Point(101, 32)
        Me.ЭлКлкSS_Л.Name = "ЭлКлкSS_Л"
        Me.ЭлКлкSS_Л.Size = New System.Drawing.Size(45, 26)
        Me.ЭлКлкSS_Л.TabIndex = 600
        Me.ЭлКлкSS_Л.Text = ".00"
        Me.ЭлКлкSS_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ЭлКлкHH_Л
        '
        Me.ЭлКлкHH_Л.BackColor = System.Drawing.Color.Transparent
        Me.ЭлКлкHH_Л.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ЭлКлкHH_Л.ForeColor = System.Drawing.SystemColors.Control
        Me.ЭлКлкHH_Л.Location = New System.Drawing.Point(87, 48)
        Me.ЭлКлкHH_Л.Name = "ЭлКлкHH_Л"
        Me.ЭлКлкHH_Л.Size = New System.Drawing.Size(34, 26)
        Me.ЭлКлкHH_Л.TabIndex = 599
        Me.ЭлКлкHH_Л.Text = "HH"
        Me.ЭлКлкHH_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ЭлКлкHH_Л.Visible = False
        '
        'MTLicon_PB
        '
        Me.MTLicon_PB.Image = CType(resources.GetObject("MTLicon_PB.Image"), System.Drawing.Image)
        Me.MTLicon_PB.Location = New System.Drawing.Point(86, 1)
        Me.MTLicon_PB.Name = "MTLicon_PB"
        Me.MTLicon_PB.Size = New System.Drawing.Size(32, 32)
        Me.MTLicon_PB.TabIndex = 602
        Me.MTLicon_PB.TabStop = False
        Me.MTLicon_PB.Visible = False
        '
        'MMMM_Lbl
        '
        Me.MMMM_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.MMMM_Lbl.Enabled = False
        Me.MMMM_Lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.MMMM_Lbl.ForeColor = System.Drawing.Color.Gray
        Me.MMMM_Lbl.Location = New System.Drawing.Point(178, 34)
        Me.MMMM_Lbl.Name = "MMMM_Lbl"
        Me.MMMM_Lbl.Size = New System.Drawing.Size(44, 12)
        Me.MMMM_Lbl.TabIndex = 604
        Me.MMMM_Lbl.Text = "00"
        Me.MMMM_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MMMM_Lbl.Visible = False
        '
        'ИндТаймера_PB
        '
        Me.ИндТаймера_PB.Image = CType(resources.GetObject("ИндТаймера_PB.Image"), System.Drawing.Image)
        Me.ИндТаймера_PB.InitialImage = CType(resources.GetObject("ИндТаймера_PB.InitialImage"), System.Drawing.Image)
        Me.ИндТаймера_PB.Location = New System.Drawing.Point(3, 154)
        Me.ИндТаймера_PB.Name = "ИндТаймера_PB"
        Me.ИндТаймера_PB.Size = New System.Drawing.Size(296, 2)
        Me.ИндТаймера_PB.TabIndex = 606
        Me.ИндТаймера_PB.TabStop = False
        '
        'age_LL
        '
        Me.age_LL.BackColor = System.Drawing.Color.Silver
        Me.age_LL.BackgroundImage = CType(resources.GetObject("age_LL.BackgroundImage"), System.Drawing.Image)
        Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_LL.Location = New System.Drawing.Point(95, 10)
        Me.age_LL.Name = "age_LL"
        Me.age_LL.Size = New System.Drawing.Size(10, 30)
        Me.age_LL.TabIndex = 607
        Me.age_LL.TabStop = False
        '
        'age_RR
        '
        Me.age_RR.BackColor = System.Drawing.Color.Silver
        Me.age_RR.BackgroundImage = CType(resources.GetObject("age_RR.BackgroundImage"), System.Drawing.Image)
        Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_RR.Location = New System.Drawing.Point(185, 10)
        Me.age_RR.Name = "age_RR"
        Me.age_RR.Size = New System.Drawing.Size(10, 30)
        Me.age_RR.TabIndex = 608
        Me.age_RR.TabStop = False
        '
        'age_BB
        '
        Me.age_BB.BackColor = System.Drawing.Color.Silver
        Me.age_BB.BackgroundImage = CType(resources.GetObject("age_BB.BackgroundImage"), System.Drawing.Image)
        Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_BB.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_BB.Location = New System.Drawing.Point(95, 40)
        Me.age_BB.Name = "age_BB"
        Me.age_BB.Size = New System.Drawing.Size(100, 10)
        Me.age_BB.TabIndex = 609
        Me.age_BB.TabStop = False
        '
        'age_TT
        '
        Me.age_TT.BackColor = System.Drawing.Color.Silver
        Me.age_TT.BackgroundImage = CType(resources.GetObject("age_TT.BackgroundImage"), System.Drawing.Image)
        Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_TT.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_TT.Location = New System.Drawing.Point(95, 10)
        Me.age_TT.Name = "age_TT"
        Me.age_TT.Size = New System.Drawing.Size(100, 10)
        Me.age_TT.TabIndex = 610
        Me.age_TT.TabStop = False
        '
        'ПереключКан_тмр
        '
        Me.ПереключКан_тмр.Interval = 1000
        '
        'Fn_тмр
        '
        Me.Fn_тмр.Interval = 200
        '
        'ПоказатьСкрытьФР_кн
        '
        Me.ПоказатьСкрытьФР_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПоказатьСкрытьФР_кн.BackgroundImage = CType(resources.GetObject("ПоказатьСкрытьФР_кн.BackgroundImage"), System.Drawing.Image)
        Me.ПоказатьСкрытьФР_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ПоказатьСкрытьФР_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ПоказатьСкрытьФР_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ПоказатьСкрытьФР_кн.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ПоказатьСкрытьФР_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПоказатьСкрытьФР_кн.Image = CType(resources.GetObject("ПоказатьСкрытьФР_кн.Image"), System.Drawing.Image)
        Me.ПоказатьСкрытьФР_кн.Location = New System.Drawing.Point(24, 22)
        Me.ПоказатьСкрытьФР_кн.Name = "ПоказатьСкрытьФР_кн"
        Me.ПоказатьСкрытьФР_кн.Size = New System.Drawing.Size(26, 23)
        Me.ПоказатьСкрытьФР_кн.TabIndex = 611
        Me.TT.SetToolTip(Me.ПоказатьСкрытьФР_кн, "Показать/скрыть большую рамку - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "рамку съёмки картинок каналов для отображения их на панели экранов.")
        Me.ПоказатьСкрытьФР_кн.UseVisualStyleBackColor = False
        '
        'ПоказатьСкрытьЭкр_кн
        '
        Me.ПоказатьСкрытьЭкр_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПоказатьСкрытьЭкр_кн.BackgroundImage = CType(resources.GetObject("ПоказатьСкрытьЭкр_кн.BackgroundImage"), System.Drawing.Image)
        Me.ПоказатьСкрытьЭкр_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ПоказатьСкрытьЭкр_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ПоказатьСкрытьЭкр_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ПоказатьСкрытьЭкр_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПоказатьСкрытьЭкр_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПоказатьСкрытьЭкр_кн.Image = CType(resources.GetObject("ПоказатьСкрытьЭкр_кн.Image"), System.Drawing.Image)
        Me.ПоказатьСкрытьЭкр_кн.Location = New System.Drawing.Point(49, 22)
        Me.ПоказатьСкрытьЭкр_кн.Name = "ПоказатьСкрытьЭкр_кн"
        Me.ПоказатьСкрытьЭкр_кн.Size = New System.Drawing.Size(26, 23)
        Me.ПоказатьСкрытьЭкр_кн.TabIndex = 612
        Me.TT.SetToolTip(Me.ПоказатьСкрытьЭкр_кн, resources.GetString("ПоказатьСкрытьЭкр_кн.ToolTip"))
        Me.ПоказатьСкрытьЭкр_кн.UseVisualStyleBackColor = False
        '
        'Pause_grey_bttn
        '
        Me.Pause_grey_bttn.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Pause_grey_bttn.BackgroundImage = CType(resources.GetObject("Pause_grey_bttn.BackgroundImage"), System.Drawing.Image)
        Me.Pause_grey_bttn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pause_grey_bttn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pause_grey_bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Pause_grey_bttn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Pause_grey_bttn.ForeColor = System.Drawing.SystemColors.Control
        Me.Pause_grey_bttn.Image = CType(resources.GetObject("Pause_grey_bttn.Image"), System.Drawing.Image)
        Me.Pause_grey_bttn.Location = New System.Drawing.Point(24, 45)
        Me.Pause_grey_bttn.Name = "Pause_grey_bttn"
        Me.Pause_grey_bttn.Size = New System.Drawing.Size(26, 23)
        Me.Pause_grey_bttn.TabIndex = 639
        Me.TT.SetToolTip(Me.Pause_grey_bttn, resources.GetString("Pause_grey_bttn.ToolTip"))
        Me.Pause_grey_bttn.UseVisualStyleBackColor = False
        '
        'Pause_red_bttn
        '
        Me.Pause_red_bttn.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Pause_red_bttn.BackgroundImage = CType(resources.GetObject("Pause_red_bttn.BackgroundImage"), System.Drawing.Image)
        Me.Pause_red_bttn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pause_red_bttn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pause_red_bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Pause_red_bttn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Pause_red_bttn.ForeColor = System.Drawing.SystemColors.Control
        Me.Pause_red_bttn.Image = CType(resources.GetObject("Pause_red_bttn.Image"), System.Drawing.Image)
        Me.Pause_red_bttn.Location = New System.Drawing.Point(24, 45)
        Me.Pause_red_bttn.Name = "Pause_red_bttn"
        Me.Pause_red_bttn.Size = New System.Drawing.Size(26, 23)
        Me.Pause_red_bttn.TabIndex = 640
        Me.Pause_red_bttn.UseVisualStyleBackColor = False
        Me.Pause_red_bttn.Visible = False
        '
        'ПанельКН
        '
        Me.ПанельКН.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ПанельКН.Controls.Add(Me.GrBeholda_кн)
        Me.ПанельКН.Controls.Add(Me.ShowTableOt4et_кн)
        Me.ПанельКН.Controls.Add(Me.GromkProsl_Bttn)
        Me.ПанельКН.Controls.Add(Me.StartAll_кн)
        Me.ПанельКН.Controls.Add(Me.CloseProg_кн)
        Me.ПанельКН.Controls.Add(Me.ДеньНочь_кн)
        Me.ПанельКН.Controls.Add(Me.Pause_grey_bttn)
        Me.ПанельКН.Controls.Add(Me.СохранитьНастр_кн)
        Me.ПанельКН.Controls.Add(Me.Свернуть_кн)
        Me.ПанельКН.Controls.Add(Me.StopAll_кн)
        Me.ПанельКН.Controls.Add(Me.Pause_red_bttn)
        Me.ПанельКН.Controls.Add(Me.ПоказатьСкрытьЭкр_кн)
        Me.ПанельКН.Controls.Add(Me.ПоказатьСкрытьФЗД_кн)
        Me.ПанельКН.Controls.Add(Me.ПоказатьСкрытьФР_кн)
        Me.ПанельКН.Controls.Add(Me.Nastr_кн)
        Me.ПанельКН.Controls.Add(Me.ObnovitNastr_кн)
        Me.ПанельКН.Controls.Add(Me.OpenOt4eti_кн)
        Me.ПанельКН.Controls.Add(Me.AlarmOnOff_ALL_Л)
        Me.ПанельКН.Location = New System.Drawing.Point(87, 62)
        Me.ПанельКН.Name = "ПанельКН"
        Me.ПанельКН.Size = New System.Drawing.Size(152, 70)
        Me.ПанельКН.TabIndex = 641
        '
        'GrBeholda_кн
        '
        Me.GrBeholda_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBeholda_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.GrBeholda_кн.BackgroundImage = CType(resources.GetObject("GrBeholda_кн.BackgroundImage"), System.Drawing.Image)
        Me.GrBeholda_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GrBeholda_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrBeholda_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GrBeholda_кн.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GrBeholda_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.GrBeholda_кн.Image = CType(resources.GetObject("GrBeholda_кн.Image"), System.Drawing.Image)
        Me.GrBeholda_кн.Location = New System.Drawing.Point(24, -1)
        Me.GrBeholda_кн.Name = "GrBeholda_кн"
        Me.GrBeholda_кн.Size = New System.Drawing.Size(26, 23)
        Me.GrBeholda_кн.TabIndex = 665
        Me.TT.SetToolTip(Me.GrBeholda_кн, resources.GetString("GrBeholda_кн.ToolTip"))
        Me.GrBeholda_кн.UseVisualStyleBackColor = False
        '
        'GromkProsl_Bttn
        '
        Me.GromkProsl_Bttn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GromkProsl_Bttn.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.GromkProsl_Bttn.BackgroundImage = CType(resources.GetObject("GromkProsl_Bttn.BackgroundImage"), System.Drawing.Image)
        Me.GromkProsl_Bttn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GromkProsl_Bttn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GromkProsl_Bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GromkProsl_Bttn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GromkProsl_Bttn.ForeColor = System.Drawing.Color.Gainsboro
        Me.GromkProsl_Bttn.Image = My.Resources.Resources.SoundOff
        Me.GromkProsl_Bttn.Location = New System.Drawing.Point(-1, 45)
        Me.GromkProsl_Bttn.Name = "GromkProsl_Bttn"
        Me.GromkProsl_Bttn.Size = New System.Drawing.Size(26, 23)
        Me.GromkProsl_Bttn.TabIndex = 665
        Me.TT.SetToolTip(Me.GromkProsl_Bttn, resources.GetString("GromkProsl_Bttn.ToolTip"))
        Me.GromkProsl_Bttn.UseVisualStyleBackColor = False
        '
        'ПанельЧАСОВ
        '
        Me.ПанельЧАСОВ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ПанельЧАСОВ.Controls.Add(Me.Tablo1)
        Me.ПанельЧАСОВ.Controls.Add(Me.НазвКанала_Л)
        Me.ПанельЧАСОВ.Controls.Add(Me.ЭлКлкSS_Л)
        Me.ПанельЧАСОВ.Controls.Add(Me.ЭлКлк_Л)
        Me.ПанельЧАСОВ.Location = New System.Drawing.Point(87, 2)
        Me.ПанельЧАСОВ.Name = "ПанельЧАСОВ"
        Me.ПанельЧАСОВ.Size = New System.Drawing.Size(152, 72)
        Me.ПанельЧАСОВ.TabIndex = 642
        '
        'Tablo1
        '
        Me.Tablo1.BackColor = System.Drawing.Color.Transparent
        Me.Tablo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tablo1.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Tablo1.ForeColor = System.Drawing.Color.LimeGreen
        Me.Tablo1.Location = New System.Drawing.Point(-86, -1)
        Me.Tablo1.Name = "Tablo1"
        Me.Tablo1.Size = New System.Drawing.Size(238, 129)
        Me.Tablo1.TabIndex = 664
        Me.Tablo1.Text = "Табло 11  Табло 11  Табло 11" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Табло 22  Табло 22  Табло 22" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Табло 33  Табло 33  Табло 33" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Табло 44  Табло 44  Табло 44"
        Me.Tablo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TT
        '
        Me.TT.AutoPopDelay = 12000
        Me.TT.InitialDelay = 400
        Me.TT.IsBalloon = True
        Me.TT.ReshowDelay = 100
        '
        'DvizhokGrBehold
        '
        Me.DvizhokGrBehold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DvizhokGrBehold.Image = CType(resources.GetObject("DvizhokGrBehold.Image"), System.Drawing.Image)
        Me.DvizhokGrBehold.Location = New System.Drawing.Point(1, 74)
        Me.DvizhokGrBehold.Name = "DvizhokGrBehold"
        Me.DvizhokGrBehold.Size = New System.Drawing.Size(16, 22)
        Me.DvizhokGrBehold.TabIndex = 662
        Me.DvizhokGrBehold.TabStop = False
        Me.TT.SetToolTip(Me.DvizhokGrBehold, "Регулятор уровня громкости Behold-а." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Влияет на уровень звука при контроле зву" & _
                "ка." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Т.е. влияет на результат контроля звука." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Рекомендуется ставить на 80-100.")
        '
        'LynkaZapisi
        '
        Me.LynkaZapisi.Image = CType(resources.GetObject("LynkaZapisi.Image"), System.Drawing.Image)
        Me.LynkaZapisi.Location = New System.Drawing.Point(1, 16)
        Me.LynkaZapisi.Name = "LynkaZapisi"
        Me.LynkaZapisi.Size = New System.Drawing.Size(16, 122)
        Me.LynkaZapisi.TabIndex = 661
        Me.LynkaZapisi.TabStop = False
        Me.TT.SetToolTip(Me.LynkaZapisi, "Регулятор уровня громкости Behold-а." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Влияет на уровень звука при контроле зву" & _
                "ка." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Т.е. влияет на результат контроля звука." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Рекомендуется ставить на 80-100.")
        '
        'VolumeBehold_lbl
        '
        Me.VolumeBehold_lbl.AutoSize = True
        Me.VolumeBehold_lbl.BackColor = System.Drawing.Color.Transparent
        Me.VolumeBehold_lbl.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.VolumeBehold_lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.VolumeBehold_lbl.Location = New System.Drawing.Point(-1, 0)
        Me.VolumeBehold_lbl.Name = "VolumeBehold_lbl"
        Me.VolumeBehold_lbl.Size = New System.Drawing.Size(22, 16)
        Me.VolumeBehold_lbl.TabIndex = 663
        Me.VolumeBehold_lbl.Text = "00"
        Me.VolumeBehold_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zv_lbl
        '
        Me.Zv_lbl.AutoSize = True
        Me.Zv_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Zv_lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.Zv_lbl.Location = New System.Drawing.Point(41, 21)
        Me.Zv_lbl.MinimumSize = New System.Drawing.Size(22, 16)
        Me.Zv_lbl.Name = "Zv_lbl"
        Me.Zv_lbl.Size = New System.Drawing.Size(22, 16)
        Me.Zv_lbl.TabIndex = 658
        Me.Zv_lbl.Text = "00"
        Me.Zv_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'R_lbl
        '
        Me.R_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.R_lbl.ForeColor = System.Drawing.Color.Gray
        Me.R_lbl.Location = New System.Drawing.Point(27, 22)
        Me.R_lbl.MinimumSize = New System.Drawing.Size(22, 16)
        Me.R_lbl.Name = "R_lbl"
        Me.R_lbl.Size = New System.Drawing.Size(22, 16)
        Me.R_lbl.TabIndex = 660
        Me.R_lbl.Text = "0"
        Me.R_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_lbl
        '
        Me.L_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.L_lbl.ForeColor = System.Drawing.Color.Gray
        Me.L_lbl.Location = New System.Drawing.Point(19, 22)
        Me.L_lbl.MinimumSize = New System.Drawing.Size(22, 16)
        Me.L_lbl.Name = "L_lbl"
        Me.L_lbl.Size = New System.Drawing.Size(22, 16)
        Me.L_lbl.TabIndex = 659
        Me.L_lbl.Text = "0"
        Me.L_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ZakrYrovnaNetZvyka_PB
        '
        Me.ZakrYrovnaNetZvyka_PB.InitialImage = CType(resources.GetObject("ZakrYrovnaNetZvyka_PB.InitialImage"), System.Drawing.Image)
        Me.ZakrYrovnaNetZvyka_PB.Location = New System.Drawing.Point(28, 38)
        Me.ZakrYrovnaNetZvyka_PB.MaximumSize = New System.Drawing.Size(2, 100)
        Me.ZakrYrovnaNetZvyka_PB.Name = "ZakrYrovnaNetZvyka_PB"
        Me.ZakrYrovnaNetZvyka_PB.Size = New System.Drawing.Size(2, 60)
        Me.ZakrYrovnaNetZvyka_PB.TabIndex = 656
        Me.ZakrYrovnaNetZvyka_PB.TabStop = False
        '
        'FonNetZvyka_PB
        '
        Me.FonNetZvyka_PB.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FonNetZvyka_PB.InitialImage = CType(resources.GetObject("FonNetZvyka_PB.InitialImage"), System.Drawing.Image)
        Me.FonNetZvyka_PB.Location = New System.Drawing.Point(28, 39)
        Me.FonNetZvyka_PB.MaximumSize = New System.Drawing.Size(2, 97)
        Me.FonNetZvyka_PB.Name = "FonNetZvyka_PB"
        Me.FonNetZvyka_PB.Size = New System.Drawing.Size(2, 97)
        Me.FonNetZvyka_PB.TabIndex = 657
        Me.FonNetZvyka_PB.TabStop = False
        '
        'Zakr_RR
        '
        Me.Zakr_RR.Image = CType(resources.GetObject("Zakr_RR.Image"), System.Drawing.Image)
        Me.Zakr_RR.InitialImage = CType(resources.GetObject("Zakr_RR.InitialImage"), System.Drawing.Image)
        Me.Zakr_RR.Location = New System.Drawing.Point(29, 38)
        Me.Zakr_RR.Name = "Zakr_RR"
        Me.Zakr_RR.Size = New System.Drawing.Size(7, 100)
        Me.Zakr_RR.TabIndex = 646
        Me.Zakr_RR.TabStop = False
        '
        'YrovenR_PB
        '
        Me.YrovenR_PB.Image = CType(resources.GetObject("YrovenR_PB.Image"), System.Drawing.Image)
        Me.YrovenR_PB.Location = New System.Drawing.Point(29, 38)
        Me.YrovenR_PB.Name = "YrovenR_PB"
        Me.YrovenR_PB.Size = New System.Drawing.Size(7, 100)
        Me.YrovenR_PB.TabIndex = 644
        Me.YrovenR_PB.TabStop = False
        '
        'Zakr_LL
        '
        Me.Zakr_LL.Image = CType(resources.GetObject("Zakr_LL.Image"), System.Drawing.Image)
        Me.Zakr_LL.InitialImage = CType(resources.GetObject("Zakr_LL.InitialImage"), System.Drawing.Image)
        Me.Zakr_LL.Location = New System.Drawing.Point(21, 38)
        Me.Zakr_LL.Name = "Zakr_LL"
        Me.Zakr_LL.Size = New System.Drawing.Size(7, 100)
        Me.Zakr_LL.TabIndex = 645
        Me.Zakr_LL.TabStop = False
        '
        'YrovenL_PB
        '
        Me.YrovenL_PB.Image = CType(resources.GetObject("YrovenL_PB.Image"), System.Drawing.Image)
        Me.YrovenL_PB.Location = New System.Drawing.Point(21, 38)
        Me.YrovenL_PB.Name = "YrovenL_PB"
        Me.YrovenL_PB.Size = New System.Drawing.Size(7, 100)
        Me.YrovenL_PB.TabIndex = 643
        Me.YrovenL_PB.TabStop = False
        '
        'Fn_lbl
        '
        Me.Fn_lbl.AutoSize = True
        Me.Fn_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Fn_lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.Fn_lbl.Location = New System.Drawing.Point(63, 21)
        Me.Fn_lbl.MinimumSize = New System.Drawing.Size(22, 16)
        Me.Fn_lbl.Name = "Fn_lbl"
        Me.Fn_lbl.Size = New System.Drawing.Size(22, 16)
        Me.Fn_lbl.TabIndex = 655
        Me.Fn_lbl.Text = "00"
        Me.Fn_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fnes_Lbl
        '
        Me.Fnes_Lbl.AutoSize = True
        Me.Fnes_Lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Fnes_Lbl.ForeColor = System.Drawing.Color.Gray
        Me.Fnes_Lbl.Location = New System.Drawing.Point(63, 7)
        Me.Fnes_Lbl.Name = "Fnes_Lbl"
        Me.Fnes_Lbl.Size = New System.Drawing.Size(23, 16)
        Me.Fnes_Lbl.TabIndex = 654
        Me.Fnes_Lbl.Text = "Fn"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(40, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 16)
        Me.Label18.TabIndex = 653
        Me.Label18.Text = "Зв"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LR_S4_Zakr_Fn_PB
        '
        Me.LR_S4_Zakr_Fn_PB.Image = CType(resources.GetObject("LR_S4_Zakr_Fn_PB.Image"), System.Drawing.Image)
        Me.LR_S4_Zakr_Fn_PB.InitialImage = CType(resources.GetObject("LR_S4_Zakr_Fn_PB.InitialImage"), System.Drawing.Image)
        Me.LR_S4_Zakr_Fn_PB.Location = New System.Drawing.Point(65, 38)
        Me.LR_S4_Zakr_Fn_PB.Name = "LR_S4_Zakr_Fn_PB"
        Me.LR_S4_Zakr_Fn_PB.Size = New System.Drawing.Size(16, 100)
        Me.LR_S4_Zakr_Fn_PB.TabIndex = 651
        Me.LR_S4_Zakr_Fn_PB.TabStop = False
        '
        'LR_S4Fn_L_PB
        '
        Me.LR_S4Fn_L_PB.Image = CType(resources.GetObject("LR_S4Fn_L_PB.Image"), System.Drawing.Image)
        Me.LR_S4Fn_L_PB.Location = New System.Drawing.Point(65, 38)
        Me.LR_S4Fn_L_PB.Name = "LR_S4Fn_L_PB"
        Me.LR_S4Fn_L_PB.Size = New System.Drawing.Size(16, 100)
        Me.LR_S4Fn_L_PB.TabIndex = 652
        Me.LR_S4Fn_L_PB.TabStop = False
        '
        'LR_S4_Zakr_R_PB
        '
        Me.LR_S4_Zakr_R_PB.Image = CType(resources.GetObject("LR_S4_Zakr_R_PB.Image"), System.Drawing.Image)
        Me.LR_S4_Zakr_R_PB.InitialImage = CType(resources.GetObject("LR_S4_Zakr_R_PB.InitialImage"), System.Drawing.Image)
        Me.LR_S4_Zakr_R_PB.Location = New System.Drawing.Point(51, 38)
        Me.LR_S4_Zakr_R_PB.Name = "LR_S4_Zakr_R_PB"
        Me.LR_S4_Zakr_R_PB.Size = New System.Drawing.Size(8, 100)
        Me.LR_S4_Zakr_R_PB.TabIndex = 649
        Me.LR_S4_Zakr_R_PB.TabStop = False
        '
        'LR_S4_R_PB
        '
        Me.LR_S4_R_PB.Image = CType(resources.GetObject("LR_S4_R_PB.Image"), System.Drawing.Image)
        Me.LR_S4_R_PB.Location = New System.Drawing.Point(51, 38)
        Me.LR_S4_R_PB.Name = "LR_S4_R_PB"
        Me.LR_S4_R_PB.Size = New System.Drawing.Size(8, 100)
        Me.LR_S4_R_PB.TabIndex = 650
        Me.LR_S4_R_PB.TabStop = False
        '
        'LR_S4_Zakr_L_PB
        '
        Me.LR_S4_Zakr_L_PB.Image = CType(resources.GetObject("LR_S4_Zakr_L_PB.Image"), System.Drawing.Image)
        Me.LR_S4_Zakr_L_PB.InitialImage = CType(resources.GetObject("LR_S4_Zakr_L_PB.InitialImage"), System.Drawing.Image)
        Me.LR_S4_Zakr_L_PB.Location = New System.Drawing.Point(43, 38)
        Me.LR_S4_Zakr_L_PB.Name = "LR_S4_Zakr_L_PB"
        Me.LR_S4_Zakr_L_PB.Size = New System.Drawing.Size(8, 100)
        Me.LR_S4_Zakr_L_PB.TabIndex = 647
        Me.LR_S4_Zakr_L_PB.TabStop = False
        '
        'LR_S4_L_PB
        '
        Me.LR_S4_L_PB.Image = CType(resources.GetObject("LR_S4_L_PB.Image"), System.Drawing.Image)
        Me.LR_S4_L_PB.Location = New System.Drawing.Point(43, 38)
        Me.LR_S4_L_PB.Name = "LR_S4_L_PB"
        Me.LR_S4_L_PB.Size = New System.Drawing.Size(8, 100)
        Me.LR_S4_L_PB.TabIndex = 648
        Me.LR_S4_L_PB.TabStop = False
        '
        'DvizhokBehold
        '
        Me.DvizhokBehold.BackColor = System.Drawing.Color.Black
        Me.DvizhokBehold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DvizhokBehold.Location = New System.Drawing.Point(2, 165)
        Me.DvizhokBehold.Maximum = 100
        Me.DvizhokBehold.Name = "DvizhokBehold"
        Me.DvizhokBehold.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.DvizhokBehold.Size = New System.Drawing.Size(42, 123)
        Me.DvizhokBehold.TabIndex = 664
        Me.DvizhokBehold.TickFrequency = 5
        Me.DvizhokBehold.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.DvizhokBehold.Value = 42
        Me.DvizhokBehold.Visible = False
        '
        'TimerInd
        '
        Me.TimerInd.Interval = 50
        '
        'LR_тмр
        '
        Me.LR_тмр.Interval = 50
        '
        'SoundOnOff_V
        '
        Me.SoundOnOff_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SoundOnOff_V.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SoundOnOff_V.ForeColor = System.Drawing.SystemColors.Control
        Me.SoundOnOff_V.Location = New System.Drawing.Point(111, 162)
        Me.SoundOnOff_V.Name = "SoundOnOff_V"
        Me.SoundOnOff_V.Size = New System.Drawing.Size(26, 20)
        Me.SoundOnOff_V.TabIndex = 665
        Me.SoundOnOff_V.UseVisualStyleBackColor = True
        Me.SoundOnOff_V.Visible = False
        '
        'сф_тмр
        '
        Me.сф_тмр.Interval = 88000
        '
        'минта
        '
        Me.минта.Interval = 6000
        '
        'Фест
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(241, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.SoundOnOff_V)
        Me.Controls.Add(Me.DvizhokBehold)
        Me.Controls.Add(Me.VolumeBehold_lbl)
        Me.Controls.Add(Me.DvizhokGrBehold)
        Me.Controls.Add(Me.LynkaZapisi)
        Me.Controls.Add(Me.Zv_lbl)
        Me.Controls.Add(Me.R_lbl)
        Me.Controls.Add(Me.L_lbl)
        Me.Controls.Add(Me.ZakrYrovnaNetZvyka_PB)
        Me.Controls.Add(Me.FonNetZvyka_PB)
        Me.Controls.Add(Me.Zakr_RR)
        Me.Controls.Add(Me.YrovenR_PB)
        Me.Controls.Add(Me.Zakr_LL)
        Me.Controls.Add(Me.YrovenL_PB)
        Me.Controls.Add(Me.Fn_lbl)
        Me.Controls.Add(Me.Fnes_Lbl)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.LR_S4_Zakr_Fn_PB)
        Me.Controls.Add(Me.LR_S4Fn_L_PB)
        Me.Controls.Add(Me.LR_S4_Zakr_R_PB)
        Me.Controls.Add(Me.LR_S4_R_PB)
        Me.Controls.Add(Me.LR_S4_Zakr_L_PB)
        Me.Controls.Add(Me.LR_S4_L_PB)
        Me.Controls.Add(Me.ПанельКН)
        Me.Controls.Add(Me.ПанельЧАСОВ)
        Me.Controls.Add(Me.SoundCheck_кн)
        Me.Controls.Add(Me.TreyTrigger_кн)
        Me.Controls.Add(Me.age_TT)
        Me.Controls.Add(Me.age_BB)
        Me.Controls.Add(Me.age_RR)
        Me.Controls.Add(Me.ShowProsmotrForm_кн)
        Me.Controls.Add(Me.age_LL)
        Me.Controls.Add(Me.ИндТаймера_PB)
        Me.Controls.Add(Me.MMMM_Lbl)
        Me.Controls.Add(Me.MTLicon_PB)
        Me.Controls.Add(Me.ЭлКлкHH_Л)
        Me.Controls.Add(Me.StopSound_кн)
        Me.Controls.Add(Me.PlaySOUNDs_кн)
        Me.Controls.Add(Me.SerfingOnOff_кн)
        Me.Controls.Add(Me.ControlFn_кн)
        Me.Controls.Add(Me.ShowFOTOot4et_кн)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(200, 400)
        Me.MaximizeBox = False
        Me.Name = "Фест"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Elvidex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.MTLicon_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ИндТаймера_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ПанельКН.ResumeLayout(False)
        Me.ПанельЧАСОВ.ResumeLayout(False)
        CType(Me.DvizhokGrBehold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LynkaZapisi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZakrYrovnaNetZvyka_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FonNetZvyka_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Zakr_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YrovenR_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Zakr_LL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YrovenL_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4_Zakr_Fn_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4Fn_L_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4_Zakr_R_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4_R_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4_Zakr_L_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LR_S4_L_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DvizhokBehold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
