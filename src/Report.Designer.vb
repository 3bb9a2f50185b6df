Partial Class Отчёт
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Отчёт))
        Me.Tabl_Ot4et = New System.Windows.Forms.DataGridView
        Me.Время = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexSnimka = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Канал = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Событие = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClearTable_кн = New System.Windows.Forms.Button
        Me.Today_кн = New System.Windows.Forms.Button
        Me.AnotherDate_кн = New System.Windows.Forms.Button
        Me.ElClock_lbl = New System.Windows.Forms.Label
        Me.ElClock_Tmr = New System.Windows.Forms.Timer(Me.components)
        Me.TodayDate_Lbl = New System.Windows.Forms.Label
        Me.Segodnia_Lbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.AnotherDate_Lbl = New System.Windows.Forms.Label
        Me.SaveNastrOt4eta_кн = New System.Windows.Forms.Button
        Me.Sobitie_CB = New System.Windows.Forms.ComboBox
        Me.Kanal_CB = New System.Windows.Forms.ComboBox
        Me.PickDate_Clndr = New System.Windows.Forms.MonthCalendar
        Me.VseStroki_кн = New System.Windows.Forms.Button
        Me.ОбновитьТаблицу_кн = New System.Windows.Forms.Button
        Me.End_кн = New System.Windows.Forms.Button
        Me.ShowProsmotrForm_кн = New System.Windows.Forms.Button
        Me.DlitAvarii_lbl = New System.Windows.Forms.Label
        Me.DlitAvarii_кн = New System.Windows.Forms.Button
        Me.NoOt4etFile_lbl = New System.Windows.Forms.Label
        Me.СкрытьНеконкретные_ЛКн = New System.Windows.Forms.Label
        Me.СкрытьДействия_ЛКн = New System.Windows.Forms.Label
        Me.TreyTrigger_кн = New System.Windows.Forms.Button
        Me.ПоказатьСкрытьФЗД_кн = New System.Windows.Forms.Button
        Me.Home_кн = New System.Windows.Forms.Button
        Me.ОбновлОтчёта_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.TOPicon = New System.Windows.Forms.PictureBox
        Me.Top_lbl = New System.Windows.Forms.Label
        Me.ToTray_кн = New System.Windows.Forms.Button
        Me.Svernut_кн = New System.Windows.Forms.Button
        Me.Off_кн = New System.Windows.Forms.Button
        Me.NotifyIconn = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.АвтоОбновлТаблОтчёта_V = New System.Windows.Forms.CheckBox
        Me.age_TT = New System.Windows.Forms.PictureBox
        Me.age_BB = New System.Windows.Forms.PictureBox
        Me.age_RR = New System.Windows.Forms.PictureBox
        Me.age_LL = New System.Windows.Forms.PictureBox
        Me.PB = New System.Windows.Forms.PictureBox
        Me.Close_кн = New System.Windows.Forms.Label
        Me.НаПЭ_V = New System.Windows.Forms.CheckBox
        Me.ИспБыстрПросмотр_V = New System.Windows.Forms.CheckBox
        Me.НаПЭ_кн = New System.Windows.Forms.Button
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Tabl_Ot4et, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOPicon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tabl_Ot4et
        '
        Me.Tabl_Ot4et.AllowUserToAddRows = False
        Me.Tabl_Ot4et.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.Tabl_Ot4et.BackgroundColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_Ot4et.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Tabl_Ot4et.ColumnHeadersHeight = 20
        Me.Tabl_Ot4et.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Tabl_Ot4et.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Время, Me.IndexSnimka, Me.Канал, Me.Событие})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_Ot4et.DefaultCellStyle = DataGridViewCellStyle4
        Me.Tabl_Ot4et.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.Tabl_Ot4et.Location = New System.Drawing.Point(0, 50)
        Me.Tabl_Ot4et.Name = "Tabl_Ot4et"
        Me.Tabl_Ot4et.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_Ot4et.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Tabl_Ot4et.Size = New System.Drawing.Size(468, 582)
        Me.Tabl_Ot4et.TabIndex = 1
        '
        'Время
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle6.Format = "T"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Время.DefaultCellStyle = DataGridViewCellStyle6
        Me.Время.Frozen = True
        Me.Время.HeaderText = "Время"
        Me.Время.MinimumWidth = 65
        Me.Время.Name = "Время"
        Me.Время.ReadOnly = True
        Me.Время.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Время.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Время.ToolTipText = "Время, в которое произошло данное событие."
        Me.Время.Width = 65
        '
        'IndexSnimka
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.IndexSnimka.DefaultCellStyle = DataGridViewCellStyle7
        Me.IndexSnimka.Frozen = True
        Me.IndexSnimka.HeaderText = "№"
        Me.IndexSnimka.Name = "IndexSnimka"
        Me.IndexSnimka.ReadOnly = True
        Me.IndexSnimka.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndexSnimka.ToolTipText = "Номер снимка из данной серии снимков"
        Me.IndexSnimka.Width = 20
        '
        'Канал
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Канал.DefaultCellStyle = DataGridViewCellStyle1
        Me.Канал.Frozen = True
        Me.Канал.HeaderText = "Канал"
        Me.Канал.MinimumWidth = 68
        Me.Канал.Name = "Канал"
        Me.Канал.ReadOnly = True
        Me.Канал.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Канал.ToolTipText = "Название канала, на котором данное событие было зафиксировано."
        Me.Канал.Width = 92
        '
        'Событие
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Событие.DefaultCellStyle = DataGridViewCellStyle2
        Me.Событие.Frozen = True
        Me.Событие.HeaderText = "Событие"
        Me.Событие.MinimumWidth = 68
        Me.Событие.Name = "Событие"
        Me.Событие.ReadOnly = True
        Me.Событие.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Событие.ToolTipText = "Название зафиксированного события"
        Me.Событие.Width = 272
        '
        'ClearTable_кн
        '
        Me.ClearTable_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ClearTable_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClearTable_кн.BackgroundImage = CType(resources.GetObject("ClearTable_кн.BackgroundImage"), System.Drawing.Image)
        Me.ClearTable_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearTable_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClearTable_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ClearTable_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ClearTable_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ClearTable_кн.Image = CType(resources.GetObject("ClearTable_кн.Image"), System.Drawing.Image)
        Me.ClearTable_кн.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ClearTable_кн.Location = New System.Drawing.Point(2, 664)
        Me.ClearTable_кн.Name = "ClearTable_кн"
        Me.ClearTable_кн.Size = New System.Drawing.Size(103, 24)
        Me.ClearTable_кн.TabIndex = 3
        Me.ClearTable_кн.Text = "Очистить табл"
        Me.ClearTable_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.ClearTable_кн, "Очистить таблицу отчёта")
        Me.ClearTable_кн.UseVisualStyleBackColor = False
        '
        'Today_кн
        '
        Me.Today_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Today_кн.BackgroundImage = CType(resources.GetObject("Today_кн.BackgroundImage"), System.Drawing.Image)
        Me.Today_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Today_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Today_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Today_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Today_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Today_кн.Location = New System.Drawing.Point(105, 664)
        Me.Today_кн.Name = "Today_кн"
        Me.Today_кн.Size = New System.Drawing.Size(72, 24)
        Me.Today_кн.TabIndex = 15
        Me.Today_кн.Text = "СЕГОДНЯ"
        Me.TT.SetToolTip(Me.Today_кн, "Показать отчёт за текущую дату")
        Me.Today_кн.UseVisualStyleBackColor = True
        '
        'AnotherDate_кн
        '
        Me.AnotherDate_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AnotherDate_кн.BackgroundImage = CType(resources.GetObject("AnotherDate_кн.BackgroundImage"), System.Drawing.Image)
        Me.AnotherDate_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AnotherDate_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnotherDate_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AnotherDate_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AnotherDate_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.AnotherDate_кн.Image = CType(resources.GetObject("AnotherDate_кн.Image"), System.Drawing.Image)
        Me.AnotherDate_кн.Location = New System.Drawing.Point(178, 664)
        Me.AnotherDate_кн.Name = "AnotherDate_кн"
        Me.AnotherDate_кн.Size = New System.Drawing.Size(38, 24)
        Me.AnotherDate_кн.TabIndex = 17
        Me.TT.SetToolTip(Me.AnotherDate_кн, "Показать календарь для выбора даты," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "за которую требуется посмотреть отчёт. ")
        Me.AnotherDate_кн.UseVisualStyleBackColor = True
        '
        'ElClock_lbl
        '
        Me.ElClock_lbl.BackColor = System.Drawing.Color.Transparent
        Me.ElClock_lbl.Font = New System.Drawing.Font("Arial Narrow", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ElClock_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.ElClock_lbl.Location = New System.Drawing.Point(350, 20)
        Me.ElClock_lbl.Name = "ElClock_lbl"
        Me.ElClock_lbl.Size = New System.Drawing.Size(108, 30)
        Me.ElClock_lbl.TabIndex = 255
        Me.ElClock_lbl.Text = "00:00:00"
        Me.ElClock_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TT.SetToolTip(Me.ElClock_lbl, "Текущее время  (системное время компьютера)")
        '
        'ElClock_Tmr
        '
        Me.ElClock_Tmr.Enabled = True
        '
        'TodayDate_Lbl
        '
        Me.TodayDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TodayDate_Lbl.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TodayDate_Lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.TodayDate_Lbl.Location = New System.Drawing.Point(231, 23)
        Me.TodayDate_Lbl.Name = "TodayDate_Lbl"
        Me.TodayDate_Lbl.Size = New System.Drawing.Size(111, 27)
        Me.TodayDate_Lbl.TabIndex = 0
        Me.TodayDate_Lbl.Text = "28.08.2008"
        Me.TodayDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.TodayDate_Lbl, "Показывает текущую дату")
        '
        'Segodnia_Lbl
        '
        Me.Segodnia_Lbl.AutoSize = True
        Me.Segodnia_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Segodnia_Lbl.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Segodnia_Lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.Segodnia_Lbl.Location = New System.Drawing.Point(176, 30)
        Me.Segodnia_Lbl.Name = "Segodnia_Lbl"
        Me.Segodnia_Lbl.Size = New System.Drawing.Size(61, 20)
        Me.Segodnia_Lbl.TabIndex = 257
        Me.Segodnia_Lbl.Text = "Сегодня"
        Me.Segodnia_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(4, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 262
        Me.Label1.Text = "Отчёт за"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AnotherDate_Lbl
        '
        Me.AnotherDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.AnotherDate_Lbl.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AnotherDate_Lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.AnotherDate_Lbl.Location = New System.Drawing.Point(60, 23)
        Me.AnotherDate_Lbl.Name = "AnotherDate_Lbl"
        Me.AnotherDate_Lbl.Size = New System.Drawing.Size(113, 27)
        Me.AnotherDate_Lbl.TabIndex = 261
        Me.AnotherDate_Lbl.Text = "28.08.2008"
        Me.AnotherDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.AnotherDate_Lbl, "День, за который отображается отчёт." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Чтобы выбрать другую дату," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "нажмите кнопку календаря внизу этого окна.")
        '
        'SaveNastrOt4eta_кн
        '
        Me.SaveNastrOt4eta_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveNastrOt4eta_кн.BackgroundImage = CType(resources.GetObject("SaveNastrOt4eta_кн.BackgroundImage"), System.Drawing.Image)
        Me.SaveNastrOt4eta_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SaveNastrOt4eta_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveNastrOt4eta_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveNastrOt4eta_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SaveNastrOt4eta_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.SaveNastrOt4eta_кн.Image = CType(resources.GetObject("SaveNastrOt4eta_кн.Image"), System.Drawing.Image)
        Me.SaveNastrOt4eta_кн.Location = New System.Drawing.Point(418, 664)
        Me.SaveNastrOt4eta_кн.Name = "SaveNastrOt4eta_кн"
        Me.SaveNastrOt4eta_кн.Size = New System.Drawing.Size(48, 24)
        Me.SaveNastrOt4eta_кн.TabIndex = 268
        Me.TT.SetToolTip(Me.SaveNastrOt4eta_кн, "Сохранить настройки окна отчёта:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "положение, размеры, состояние птичек и т.п.")
        Me.SaveNastrOt4eta_кн.UseVisualStyleBackColor = True
        '
        'Sobitie_CB
        '
        Me.Sobitie_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sobitie_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Sobitie_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sobitie_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sobitie_CB.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Sobitie_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Sobitie_CB.FormattingEnabled = True
        Me.Sobitie_CB.Location = New System.Drawing.Point(179, 639)
        Me.Sobitie_CB.MaxDropDownItems = 16
        Me.Sobitie_CB.Name = "Sobitie_CB"
        Me.Sobitie_CB.Size = New System.Drawing.Size(286, 24)
        Me.Sobitie_CB.TabIndex = 271
        Me.Sobitie_CB.Text = "ВСЕ события"
        Me.TT.SetToolTip(Me.Sobitie_CB, "Выборка по СОБЫТИЮ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Показываем в таблице только выбранные в списке типы СОБЫТ" & _
                "Ий. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Kanal_CB
        '
        Me.Kanal_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Kanal_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Kanal_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Kanal_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Kanal_CB.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Kanal_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Kanal_CB.FormattingEnabled = True
        Me.Kanal_CB.Location = New System.Drawing.Point(3, 639)
        Me.Kanal_CB.MaxDropDownItems = 16
        Me.Kanal_CB.Name = "Kanal_CB"
        Me.Kanal_CB.Size = New System.Drawing.Size(173, 24)
        Me.Kanal_CB.TabIndex = 270
        Me.Kanal_CB.Text = "ВСЕ каналы"
        Me.TT.SetToolTip(Me.Kanal_CB, "Выборка по КАНАЛу." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Показываем в таблице данные только выбранного в списке КАНАЛа.")
        '
        'PickDate_Clndr
        '
        Me.PickDate_Clndr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PickDate_Clndr.BackColor = System.Drawing.SystemColors.Window
        Me.PickDate_Clndr.CalendarDimensions = New System.Drawing.Size(2, 1)
        Me.PickDate_Clndr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PickDate_Clndr.Location = New System.Drawing.Point(85, 475)
        Me.PickDate_Clndr.MaxSelectionCount = 1
        Me.PickDate_Clndr.Name = "PickDate_Clndr"
        Me.PickDate_Clndr.TabIndex = 283
        Me.PickDate_Clndr.TodayDate = New Date(0)
        Me.PickDate_Clndr.Visible = False
        '
        'VseStroki_кн
        '
        Me.VseStroki_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VseStroki_кн.BackgroundImage = CType(resources.GetObject("VseStroki_кн.BackgroundImage"), System.Drawing.Image)
        Me.VseStroki_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.VseStroki_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VseStroki_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.VseStroki_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VseStroki_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.VseStroki_кн.Location = New System.Drawing.Point(216, 664)
        Me.VseStroki_кн.Name = "VseStroki_кн"
        Me.VseStroki_кн.Size = New System.Drawing.Size(71, 24)
        Me.VseStroki_кн.TabIndex = 284
        Me.VseStroki_кн.Text = "Все строки"
        Me.TT.SetToolTip(Me.VseStroki_кн, "Показать ВСЕ строки отчёта")
        Me.VseStroki_кн.UseVisualStyleBackColor = True
        '
        'ОбновитьТаблицу_кн
        '
        Me.ОбновитьТаблицу_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьТаблицу_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьТаблицу_кн.BackgroundImage = CType(resources.GetObject("ОбновитьТаблицу_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьТаблицу_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьТаблицу_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьТаблицу_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьТаблицу_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ОбновитьТаблицу_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьТаблицу_кн.Image = CType(resources.GetObject("ОбновитьТаблицу_кн.Image"), System.Drawing.Image)
        Me.ОбновитьТаблицу_кн.Location = New System.Drawing.Point(388, 664)
        Me.ОбновитьТаблицу_кн.Name = "ОбновитьТаблицу_кн"
        Me.ОбновитьТаблицу_кн.Size = New System.Drawing.Size(30, 24)
        Me.ОбновитьТаблицу_кн.TabIndex = 379
        Me.ОбновитьТаблицу_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.ОбновитьТаблицу_кн, resources.GetString("ОбновитьТаблицу_кн.ToolTip"))
        Me.ОбновитьТаблицу_кн.UseVisualStyleBackColor = False
        '
        'End_кн
        '
        Me.End_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.End_кн.BackgroundImage = CType(resources.GetObject("End_кн.BackgroundImage"), System.Drawing.Image)
        Me.End_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.End_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.End_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.End_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.End_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.End_кн.Image = CType(resources.GetObject("End_кн.Image"), System.Drawing.Image)
        Me.End_кн.Location = New System.Drawing.Point(352, 664)
        Me.End_кн.Name = "End_кн"
        Me.End_кн.Size = New System.Drawing.Size(36, 24)
        Me.End_кн.TabIndex = 380
        Me.End_кн.Text = "    End"
        Me.TT.SetToolTip(Me.End_кн, "Переместиться в конец таблицы")
        Me.End_кн.UseVisualStyleBackColor = True
        '
        'ShowProsmotrForm_кн
        '
        Me.ShowProsmotrForm_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShowProsmotrForm_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ShowProsmotrForm_кн.BackgroundImage = CType(resources.GetObject("ShowProsmotrForm_кн.BackgroundImage"), System.Drawing.Image)
        Me.ShowProsmotrForm_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShowProsmotrForm_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowProsmotrForm_кн.Enabled = False
        Me.ShowProsmotrForm_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShowProsmotrForm_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ShowProsmotrForm_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ShowProsmotrForm_кн.Image = CType(resources.GetObject("ShowProsmotrForm_кн.Image"), System.Drawing.Image)
        Me.ShowProsmotrForm_кн.Location = New System.Drawing.Point(28, 614)
        Me.ShowProsmotrForm_кн.Name = "ShowProsmotrForm_кн"
        Me.ShowProsmotrForm_кн.Size = New System.Drawing.Size(26, 24)
        Me.ShowProsmotrForm_кн.TabIndex = 398
        Me.ShowProsmotrForm_кн.UseVisualStyleBackColor = False
        Me.ShowProsmotrForm_кн.Visible = False
        '
        'DlitAvarii_lbl
        '
        Me.DlitAvarii_lbl.BackColor = System.Drawing.Color.Transparent
        Me.DlitAvarii_lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DlitAvarii_lbl.Font = New System.Drawing.Font("Arial Narrow", 21.75!)
        Me.DlitAvarii_lbl.ForeColor = System.Drawing.Color.DodgerBlue
        Me.DlitAvarii_lbl.Location = New System.Drawing.Point(350, 20)
        Me.DlitAvarii_lbl.Name = "DlitAvarii_lbl"
        Me.DlitAvarii_lbl.Size = New System.Drawing.Size(108, 30)
        Me.DlitAvarii_lbl.TabIndex = 399
        Me.DlitAvarii_lbl.Text = "00:00:00"
        Me.DlitAvarii_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TT.SetToolTip(Me.DlitAvarii_lbl, resources.GetString("DlitAvarii_lbl.ToolTip"))
        '
        'DlitAvarii_кн
        '
        Me.DlitAvarii_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DlitAvarii_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.DlitAvarii_кн.BackgroundImage = CType(resources.GetObject("DlitAvarii_кн.BackgroundImage"), System.Drawing.Image)
        Me.DlitAvarii_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DlitAvarii_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DlitAvarii_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DlitAvarii_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DlitAvarii_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.DlitAvarii_кн.Image = CType(resources.GetObject("DlitAvarii_кн.Image"), System.Drawing.Image)
        Me.DlitAvarii_кн.Location = New System.Drawing.Point(406, 582)
        Me.DlitAvarii_кн.Name = "DlitAvarii_кн"
        Me.DlitAvarii_кн.Size = New System.Drawing.Size(30, 24)
        Me.DlitAvarii_кн.TabIndex = 400
        Me.DlitAvarii_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DlitAvarii_кн.UseVisualStyleBackColor = False
        Me.DlitAvarii_кн.Visible = False
        '
        'NoOt4etFile_lbl
        '
        Me.NoOt4etFile_lbl.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NoOt4etFile_lbl.BackColor = System.Drawing.Color.OrangeRed
        Me.NoOt4etFile_lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NoOt4etFile_lbl.Font = New System.Drawing.Font("Arial Narrow", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.NoOt4etFile_lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NoOt4etFile_lbl.Location = New System.Drawing.Point(0, 298)
        Me.NoOt4etFile_lbl.Name = "NoOt4etFile_lbl"
        Me.NoOt4etFile_lbl.Size = New System.Drawing.Size(468, 126)
        Me.NoOt4etFile_lbl.TabIndex = 401
        Me.NoOt4etFile_lbl.Text = "Отчёта на данную дату не существует"
        Me.NoOt4etFile_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TT.SetToolTip(Me.NoOt4etFile_lbl, "При клике по этому сообщению оно закроется")
        Me.NoOt4etFile_lbl.Visible = False
        '
        'СкрытьНеконкретные_ЛКн
        '
        Me.СкрытьНеконкретные_ЛКн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.СкрытьНеконкретные_ЛКн.BackColor = System.Drawing.Color.SandyBrown
        Me.СкрытьНеконкретные_ЛКн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СкрытьНеконкретные_ЛКн.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СкрытьНеконкретные_ЛКн.Location = New System.Drawing.Point(288, 665)
        Me.СкрытьНеконкретные_ЛКн.Name = "СкрытьНеконкретные_ЛКн"
        Me.СкрытьНеконкретные_ЛКн.Size = New System.Drawing.Size(27, 10)
        Me.СкрытьНеконкретные_ЛКн.TabIndex = 404
        Me.СкрытьНеконкретные_ЛКн.Text = "•"
        Me.СкрытьНеконкретные_ЛКн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TT.SetToolTip(Me.СкрытьНеконкретные_ЛКн, "Скрыть оранжевые строки отчёта," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "т.е. предварительные сработки.")
        '
        'СкрытьДействия_ЛКн
        '
        Me.СкрытьДействия_ЛКн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.СкрытьДействия_ЛКн.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.СкрытьДействия_ЛКн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СкрытьДействия_ЛКн.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.СкрытьДействия_ЛКн.Location = New System.Drawing.Point(288, 677)
        Me.СкрытьДействия_ЛКн.Name = "СкрытьДействия_ЛКн"
        Me.СкрытьДействия_ЛКн.Size = New System.Drawing.Size(27, 10)
        Me.СкрытьДействия_ЛКн.TabIndex = 405
        Me.СкрытьДействия_ЛКн.Text = "•"
        Me.TT.SetToolTip(Me.СкрытьДействия_ЛКн, resources.GetString("СкрытьДействия_ЛКн.ToolTip"))
        '
        'TreyTrigger_кн
        '
        Me.TreyTrigger_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreyTrigger_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TreyTrigger_кн.BackgroundImage = CType(resources.GetObject("TreyTrigger_кн.BackgroundImage"), System.Drawing.Image)
        Me.TreyTrigger_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TreyTrigger_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreyTrigger_кн.Enabled = False
        Me.TreyTrigger_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TreyTrigger_кн.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TreyTrigger_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.TreyTrigger_кн.Image = CType(resources.GetObject("TreyTrigger_кн.Image"), System.Drawing.Image)
        Me.TreyTrigger_кн.Location = New System.Drawing.Point(3, 614)
        Me.TreyTrigger_кн.Name = "TreyTrigger_кн"
        Me.TreyTrigger_кн.Size = New System.Drawing.Size(26, 24)
        Me.TreyTrigger_кн.TabIndex = 406
        Me.TreyTrigger_кн.UseVisualStyleBackColor = False
        Me.TreyTrigger_кн.Visible = False
        '
        'ПоказатьСкрытьФЗД_кн
        '
        Me.ПоказатьСкрытьФЗД_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ПоказатьСкрытьФЗД_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПоказатьСкрытьФЗД_кн.BackgroundImage = CType(resources.GetObject("ПоказатьСкрытьФЗД_кн.BackgroundImage"), System.Drawing.Image)
        Me.ПоказатьСкрытьФЗД_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ПоказатьСкрытьФЗД_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ПоказатьСкрытьФЗД_кн.Enabled = False
        Me.ПоказатьСкрытьФЗД_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ПоказатьСкрытьФЗД_кн.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ПоказатьСкрытьФЗД_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПоказатьСкрытьФЗД_кн.Image = CType(resources.GetObject("ПоказатьСкрытьФЗД_кн.Image"), System.Drawing.Image)
        Me.ПоказатьСкрытьФЗД_кн.Location = New System.Drawing.Point(53, 614)
        Me.ПоказатьСкрытьФЗД_кн.Name = "ПоказатьСкрытьФЗД_кн"
        Me.ПоказатьСкрытьФЗД_кн.Size = New System.Drawing.Size(26, 23)
        Me.ПоказатьСкрытьФЗД_кн.TabIndex = 407
        Me.ПоказатьСкрытьФЗД_кн.UseVisualStyleBackColor = False
        Me.ПоказатьСкрытьФЗД_кн.Visible = False
        '
        'Home_кн
        '
        Me.Home_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Home_кн.BackgroundImage = CType(resources.GetObject("Home_кн.BackgroundImage"), System.Drawing.Image)
        Me.Home_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Home_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Home_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Home_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Home_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.Home_кн.Image = CType(resources.GetObject("Home_кн.Image"), System.Drawing.Image)
        Me.Home_кн.Location = New System.Drawing.Point(316, 664)
        Me.Home_кн.Name = "Home_кн"
        Me.Home_кн.Size = New System.Drawing.Size(36, 24)
        Me.Home_кн.TabIndex = 408
        Me.Home_кн.Text = "    Home"
        Me.TT.SetToolTip(Me.Home_кн, "Переместиться в начало таблицы")
        Me.Home_кн.UseVisualStyleBackColor = True
        '
        'ОбновлОтчёта_тмр
        '
        Me.ОбновлОтчёта_тмр.Interval = 2000
        '
        'TOPicon
        '
        Me.TOPicon.BackColor = System.Drawing.Color.Transparent
        Me.TOPicon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TOPicon.Image = CType(resources.GetObject("TOPicon.Image"), System.Drawing.Image)
        Me.TOPicon.Location = New System.Drawing.Point(4, 2)
        Me.TOPicon.Name = "TOPicon"
        Me.TOPicon.Size = New System.Drawing.Size(16, 16)
        Me.TOPicon.TabIndex = 586
        Me.TOPicon.TabStop = False
        '
        'Top_lbl
        '
        Me.Top_lbl.BackColor = System.Drawing.Color.Transparent
        Me.Top_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Top_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.Top_lbl.Image = CType(resources.GetObject("Top_lbl.Image"), System.Drawing.Image)
        Me.Top_lbl.Location = New System.Drawing.Point(-2, 0)
        Me.Top_lbl.Name = "Top_lbl"
        Me.Top_lbl.Size = New System.Drawing.Size(478, 20)
        Me.Top_lbl.TabIndex = 585
        Me.Top_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToTray_кн
        '
        Me.ToTray_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToTray_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ToTray_кн.BackgroundImage = CType(resources.GetObject("ToTray_кн.BackgroundImage"), System.Drawing.Image)
        Me.ToTray_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToTray_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ToTray_кн.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ToTray_кн.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToTray_кн.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ToTray_кн.ForeColor = System.Drawing.SystemColors.Control
        Me.ToTray_кн.Image = CType(resources.GetObject("ToTray_кн.Image"), System.Drawing.Image)
        Me.ToTray_кн.Location = New System.Drawing.Point(414, 2)
        Me.ToTray_кн.Name = "ToTray_кн"
        Me.ToTray_кн.Size = New System.Drawing.Size(26, 17)
        Me.ToTray_кн.TabIndex = 592
        Me.TT.SetToolTip(Me.ToTray_кн, "Убрать в трей")
        Me.ToTray_кн.UseVisualStyleBackColor = False
        '
        'Svernut_кн
        '
        Me.Svernut_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Svernut_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Svernut_кн.BackgroundImage = CType(resources.GetObject("Svernut_кн.BackgroundImage"), System.Drawing.Image)
        Me.Svernut_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Svernut_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Svernut_кн.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Svernut_кн.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Svernut_кн.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Svernut_кн.ForeColor = System.Drawing.SystemColors.Control
        Me.Svernut_кн.Image = CType(resources.GetObject("Svernut_кн.Image"), System.Drawing.Image)
        Me.Svernut_кн.Location = New System.Drawing.Point(389, 2)
        Me.Svernut_кн.Name = "Svernut_кн"
        Me.Svernut_кн.Size = New System.Drawing.Size(26, 17)
        Me.Svernut_кн.TabIndex = 591
        Me.TT.SetToolTip(Me.Svernut_кн, "Свернуть окно")
        Me.Svernut_кн.UseVisualStyleBackColor = False
        '
        'Off_кн
        '
        Me.Off_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Off_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Off_кн.BackgroundImage = CType(resources.GetObject("Off_кн.BackgroundImage"), System.Drawing.Image)
        Me.Off_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Off_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Off_кн.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Off_кн.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Off_кн.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Off_кн.ForeColor = System.Drawing.SystemColors.Control
        Me.Off_кн.Image = CType(resources.GetObject("Off_кн.Image"), System.Drawing.Image)
        Me.Off_кн.Location = New System.Drawing.Point(439, 2)
        Me.Off_кн.Name = "Off_кн"
        Me.Off_кн.Size = New System.Drawing.Size(26, 17)
        Me.Off_кн.TabIndex = 590
        Me.TT.SetToolTip(Me.Off_кн, "Закрыть окно")
        Me.Off_кн.UseVisualStyleBackColor = False
        '
        'NotifyIconn
        '
        Me.NotifyIconn.Icon = CType(resources.GetObject("NotifyIconn.Icon"), System.Drawing.Icon)
        Me.NotifyIconn.Text = "Отчёт"
        '
        'АвтоОбновлТаблОтчёта_V
        '
        Me.АвтоОбновлТаблОтчёта_V.AutoSize = True
        Me.АвтоОбновлТаблОтчёта_V.BackColor = System.Drawing.Color.Transparent
        Me.АвтоОбновлТаблОтчёта_V.BackgroundImage = CType(resources.GetObject("АвтоОбновлТаблОтчёта_V.BackgroundImage"), System.Drawing.Image)
        Me.АвтоОбновлТаблОтчёта_V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.АвтоОбновлТаблОтчёта_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.АвтоОбновлТаблОтчёта_V.Checked = True
        Me.АвтоОбновлТаблОтчёта_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.АвтоОбновлТаблОтчёта_V.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.АвтоОбновлТаблОтчёта_V.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.АвтоОбновлТаблОтчёта_V.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.АвтоОбновлТаблОтчёта_V.Location = New System.Drawing.Point(245, 1)
        Me.АвтоОбновлТаблОтчёта_V.Name = "АвтоОбновлТаблОтчёта_V"
        Me.АвтоОбновлТаблОтчёта_V.Size = New System.Drawing.Size(138, 18)
        Me.АвтоОбновлТаблОтчёта_V.TabIndex = 593
        Me.АвтоОбновлТаблОтчёта_V.Text = "Обновлять автоматически"
        Me.TT.SetToolTip(Me.АвтоОбновлТаблОтчёта_V, resources.GetString("АвтоОбновлТаблОтчёта_V.ToolTip"))
        Me.АвтоОбновлТаблОтчёта_V.UseCompatibleTextRendering = True
        Me.АвтоОбновлТаблОтчёта_V.UseVisualStyleBackColor = False
        '
        'age_TT
        '
        Me.age_TT.BackColor = System.Drawing.Color.Silver
        Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_TT.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.age_TT.Location = New System.Drawing.Point(65, 89)
        Me.age_TT.Name = "age_TT"
        Me.age_TT.Size = New System.Drawing.Size(100, 10)
        Me.age_TT.TabIndex = 618
        Me.age_TT.TabStop = False
        '
        'age_BB
        '
        Me.age_BB.BackColor = System.Drawing.Color.Silver
        Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_BB.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.age_BB.Location = New System.Drawing.Point(65, 119)
        Me.age_BB.Name = "age_BB"
        Me.age_BB.Size = New System.Drawing.Size(100, 10)
        Me.age_BB.TabIndex = 617
        Me.age_BB.TabStop = False
        '
        'age_RR
        '
        Me.age_RR.BackColor = System.Drawing.Color.Silver
        Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_RR.Location = New System.Drawing.Point(155, 89)
        Me.age_RR.Name = "age_RR"
        Me.age_RR.Size = New System.Drawing.Size(10, 30)
        Me.age_RR.TabIndex = 616
        Me.age_RR.TabStop = False
        '
        'age_LL
        '
        Me.age_LL.BackColor = System.Drawing.Color.Silver
        Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_LL.Location = New System.Drawing.Point(65, 89)
        Me.age_LL.Name = "age_LL"
        Me.age_LL.Size = New System.Drawing.Size(10, 30)
        Me.age_LL.TabIndex = 615
        Me.age_LL.TabStop = False
        '
        'PB
        '
        Me.PB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.PB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB.Location = New System.Drawing.Point(0, 52)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(185, 139)
        Me.PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB.TabIndex = 619
        Me.PB.TabStop = False
        Me.TT.SetToolTip(Me.PB, resources.GetString("PB.ToolTip"))
        Me.PB.Visible = False
        '
        'Close_кн
        '
        Me.Close_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Close_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Close_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Close_кн.ForeColor = System.Drawing.Color.DarkGray
        Me.Close_кн.Image = CType(resources.GetObject("Close_кн.Image"), System.Drawing.Image)
        Me.Close_кн.Location = New System.Drawing.Point(169, 54)
        Me.Close_кн.Name = "Close_кн"
        Me.Close_кн.Size = New System.Drawing.Size(13, 13)
        Me.Close_кн.TabIndex = 620
        Me.Close_кн.Visible = False
        '
        'НаПЭ_V
        '
        Me.НаПЭ_V.AutoSize = True
        Me.НаПЭ_V.BackColor = System.Drawing.Color.Transparent
        Me.НаПЭ_V.BackgroundImage = CType(resources.GetObject("НаПЭ_V.BackgroundImage"), System.Drawing.Image)
        Me.НаПЭ_V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.НаПЭ_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.НаПЭ_V.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.НаПЭ_V.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.НаПЭ_V.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.НаПЭ_V.Location = New System.Drawing.Point(166, 4)
        Me.НаПЭ_V.Name = "НаПЭ_V"
        Me.НаПЭ_V.Size = New System.Drawing.Size(15, 14)
        Me.НаПЭ_V.TabIndex = 621
        Me.НаПЭ_V.UseCompatibleTextRendering = True
        Me.НаПЭ_V.UseVisualStyleBackColor = False
        '
        'ИспБыстрПросмотр_V
        '
        Me.ИспБыстрПросмотр_V.AutoSize = True
        Me.ИспБыстрПросмотр_V.BackColor = System.Drawing.Color.Transparent
        Me.ИспБыстрПросмотр_V.BackgroundImage = CType(resources.GetObject("ИспБыстрПросмотр_V.BackgroundImage"), System.Drawing.Image)
        Me.ИспБыстрПросмотр_V.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ИспБыстрПросмотр_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ИспБыстрПросмотр_V.Checked = True
        Me.ИспБыстрПросмотр_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ИспБыстрПросмотр_V.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ИспБыстрПросмотр_V.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ИспБыстрПросмотр_V.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ИспБыстрПросмотр_V.Location = New System.Drawing.Point(26, 1)
        Me.ИспБыстрПросмотр_V.Name = "ИспБыстрПросмотр_V"
        Me.ИспБыстрПросмотр_V.Size = New System.Drawing.Size(106, 18)
        Me.ИспБыстрПросмотр_V.TabIndex = 622
        Me.ИспБыстрПросмотр_V.Text = "Быстрый просмотр"
        Me.TT.SetToolTip(Me.ИспБыстрПросмотр_V, resources.GetString("ИспБыстрПросмотр_V.ToolTip"))
        Me.ИспБыстрПросмотр_V.UseCompatibleTextRendering = True
        Me.ИспБыстрПросмотр_V.UseVisualStyleBackColor = False
        '
        'НаПЭ_кн
        '
        Me.НаПЭ_кн.AccessibleDescription = ""
        Me.НаПЭ_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.НаПЭ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.НаПЭ_кн.BackgroundImage = CType(resources.GetObject("НаПЭ_кн.BackgroundImage"), System.Drawing.Image)
        Me.НаПЭ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.НаПЭ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.НаПЭ_кн.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.НаПЭ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.НаПЭ_кн.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.НаПЭ_кн.ForeColor = System.Drawing.SystemColors.Control
        Me.НаПЭ_кн.Location = New System.Drawing.Point(182, 2)
        Me.НаПЭ_кн.Name = "НаПЭ_кн"
        Me.НаПЭ_кн.Size = New System.Drawing.Size(34, 17)
        Me.НаПЭ_кн.TabIndex = 623
        Me.TT.SetToolTip(Me.НаПЭ_кн, resources.GetString("НаПЭ_кн.ToolTip"))
        Me.НаПЭ_кн.UseVisualStyleBackColor = False
        '
        'TT
        '
        Me.TT.AutoPopDelay = 12000
        Me.TT.InitialDelay = 400
        Me.TT.IsBalloon = True
        Me.TT.ReshowDelay = 100
        Me.TT.ShowAlways = True
        '
        'Отчёт
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(468, 690)
        Me.Controls.Add(Me.НаПЭ_кн)
        Me.Controls.Add(Me.ИспБыстрПросмотр_V)
        Me.Controls.Add(Me.НаПЭ_V)
        Me.Controls.Add(Me.Close_кн)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.age_TT)
        Me.Controls.Add(Me.age_BB)
        Me.Controls.Add(Me.age_RR)
        Me.Controls.Add(Me.age_LL)
        Me.Controls.Add(Me.АвтоОбновлТаблОтчёта_V)
        Me.Controls.Add(Me.ToTray_кн)
        Me.Controls.Add(Me.Svernut_кн)
        Me.Controls.Add(Me.Off_кн)
        Me.Controls.Add(Me.СкрытьНеконкретные_ЛКн)
        Me.Controls.Add(Me.СкрытьДействия_ЛКн)
        Me.Controls.Add(Me.TOPicon)
        Me.Controls.Add(Me.Top_lbl)
        Me.Controls.Add(Me.Home_кн)
        Me.Controls.Add(Me.ПоказатьСкрытьФЗД_кн)
        Me.Controls.Add(Me.TreyTrigger_кн)
        Me.Controls.Add(Me.ElClock_lbl)
        Me.Controls.Add(Me.NoOt4etFile_lbl)
        Me.Controls.Add(Me.Segodnia_Lbl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DlitAvarii_кн)
        Me.Controls.Add(Me.ShowProsmotrForm_кн)
        Me.Controls.Add(Me.End_кн)
        Me.Controls.Add(Me.ОбновитьТаблицу_кн)
        Me.Controls.Add(Me.VseStroki_кн)
        Me.Controls.Add(Me.PickDate_Clndr)
        Me.Controls.Add(Me.Sobitie_CB)
        Me.Controls.Add(Me.Kanal_CB)
        Me.Controls.Add(Me.SaveNastrOt4eta_кн)
        Me.Controls.Add(Me.AnotherDate_кн)
        Me.Controls.Add(Me.Today_кн)
        Me.Controls.Add(Me.ClearTable_кн)
        Me.Controls.Add(Me.Tabl_Ot4et)
        Me.Controls.Add(Me.TodayDate_Lbl)
        Me.Controls.Add(Me.AnotherDate_Lbl)
        Me.Controls.Add(Me.DlitAvarii_lbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(652, 0)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(468, 1200)
        Me.MinimumSize = New System.Drawing.Size(468, 300)
        Me.Name = "Отчёт"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Отчёт"
        CType(Me.Tabl_Ot4et, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOPicon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
