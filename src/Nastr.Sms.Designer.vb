Partial Class Настр
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Настр))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Label21
        '
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 16)
        Me.Label21.TabIndex = 487
        Me.Label21.Text = "Имя уч.записи"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.Control
        Me.Label22.Location = New System.Drawing.Point(533, 207)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 16)
        Me.Label22.TabIndex = 486
        Me.Label22.Text = "Имя сервера"
        '
        'ТемаEM_ТБ
        '
        Me.ТемаEM_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ТемаEM_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ТемаEM_ТБ.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ТемаEM_ТБ.ForeColor = System.Drawing.Color.Gray
        Me.ТемаEM_ТБ.Location = New System.Drawing.Point(7, 321)
        Me.ТемаEM_ТБ.Multiline = True
        Me.ТемаEM_ТБ.Name = "ТемаEM_ТБ"
        Me.ТемаEM_ТБ.Size = New System.Drawing.Size(408, 22)
        Me.ТемаEM_ТБ.TabIndex = 484
        Me.ТемаEM_ТБ.Text = "Тема письма"
        Me.ТемаEM_ТБ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'СброситьЦветаEm_Кн
        '
        Me.СброситьЦветаEm_Кн.BackgroundImage = CType(resources.GetObject("СброситьЦветаEm_Кн.BackgroundImage"), System.Drawing.Image)
        Me.СброситьЦветаEm_Кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СброситьЦветаEm_Кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СброситьЦветаEm_Кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СброситьЦветаEm_Кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СброситьЦветаEm_Кн.ForeColor = System.Drawing.Color.LightYellow
        Me.СброситьЦветаEm_Кн.Location = New System.Drawing.Point(181, 291)
        Me.СброситьЦветаEm_Кн.Name = "СброситьЦветаEm_Кн"
        Me.СброситьЦветаEm_Кн.Size = New System.Drawing.Size(120, 24)
        Me.СброситьЦветаEm_Кн.TabIndex = 483
        Me.СброситьЦветаEm_Кн.Text = "Сбросить цвета"
        Me.СброситьЦветаEm_Кн.UseVisualStyleBackColor = False
        '
        'EM_По_Нисп
        '
        Me.EM_По_Нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.EM_По_Нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EM_По_Нисп.ForeColor = System.Drawing.SystemColors.Control
        Me.EM_По_Нисп.FormattingEnabled = True
        Me.EM_По_Нисп.Items.AddRange(New Object() {"0", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.EM_По_Нисп.Location = New System.Drawing.Point(278, 390)
        Me.EM_По_Нисп.Name = "EM_По_Нисп"
        Me.EM_По_Нисп.Size = New System.Drawing.Size(53, 21)
        Me.EM_По_Нисп.TabIndex = 482
        Me.EM_По_Нисп.Text = "22"
        '
        'EM_С_Нисп
        '
        Me.EM_С_Нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.EM_С_Нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EM_С_Нисп.ForeColor = System.Drawing.SystemColors.Control
        Me.EM_С_Нисп.FormattingEnabled = True
        Me.EM_С_Нисп.Items.AddRange(New Object() {"0", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.EM_С_Нисп.Location = New System.Drawing.Point(181, 390)
        Me.EM_С_Нисп.Name = "EM_С_Нисп"
        Me.EM_С_Нисп.Size = New System.Drawing.Size(53, 21)
        Me.EM_С_Нисп.TabIndex = 481
        Me.EM_С_Нисп.Text = "8"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(3, 392)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(378, 16)
        Me.Label6.TabIndex = 480
        Me.Label6.Text = "Отправлять E-mail только с                   до                    часов"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(533, 313)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(243, 16)
        Me.Label16.TabIndex = 478
        Me.Label16.Text = "ОТПРАВЛЯТЬ E-mail-УВЕДОМЛЕНИЯ:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EMоттаял_V
        '
        Me.EMоттаял_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EMоттаял_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EMоттаял_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.EMоттаял_V.ForeColor = System.Drawing.SystemColors.Control
        Me.EMоттаял_V.Location = New System.Drawing.Point(533, 351)
        Me.EMоттаял_V.Name = "EMоттаял_V"
        Me.EMоттаял_V.Size = New System.Drawing.Size(233, 22)
        Me.EMоттаял_V.TabIndex = 477
        Me.EMоттаял_V.Text = "об оттаянии картинки"
        Me.EMоттаял_V.UseCompatibleTextRendering = True
        Me.EMоттаял_V.UseVisualStyleBackColor = True
        '
        'EmFnProp_V
        '
        Me.EmFnProp_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EmFnProp_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmFnProp_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.EmFnProp_V.ForeColor = System.Drawing.SystemColors.Control
        Me.EmFnProp_V.Location = New System.Drawing.Point(533, 371)
        Me.EmFnProp_V.Name = "EmFnProp_V"
        Me.EmFnProp_V.Size = New System.Drawing.Size(233, 22)
        Me.EmFnProp_V.TabIndex = 476
        Me.EmFnProp_V.Text = "об отсутствии Fn"
        Me.EmFnProp_V.UseCompatibleTextRendering = True
        Me.EmFnProp_V.UseVisualStyleBackColor = True
        '
        'EMконкретно_V
        '
        Me.EMконкретно_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EMконкретно_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EMконкретно_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.EMконкретно_V.ForeColor = System.Drawing.SystemColors.Control
        Me.EMконкретно_V.Location = New System.Drawing.Point(533, 330)
        Me.EMконкретно_V.Name = "EMконкретно_V"
        Me.EMконкретно_V.Size = New System.Drawing.Size(233, 22)
        Me.EMконкретно_V.TabIndex = 475
        Me.EMконкретно_V.Text = "о конкретном замерзании картинки"
        Me.EMконкретно_V.UseCompatibleTextRendering = True
        Me.EMконкретно_V.UseVisualStyleBackColor = True
        '
        'Tabl_EM
        '
        Me.Tabl_EM.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Menu
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_EM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Tabl_EM.ColumnHeadersHeight = 22
        Me.Tabl_EM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Tabl_EM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ИмяПолучателя, Me.ЭлПочта, Me.V_EM})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tabl_EM.DefaultCellStyle = DataGridViewCellStyle10
        Me.Tabl_EM.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.Tabl_EM.Location = New System.Drawing.Point(1, 161)
        Me.Tabl_EM.Name = "Tabl_EM"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_EM.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.Tabl_EM.RowHeadersVisible = False
        Me.Tabl_EM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Tabl_EM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Tabl_EM.Size = New System.Drawing.Size(414, 124)
        Me.Tabl_EM.TabIndex = 471
        '
        'ИмяПолучателя
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ИмяПолучателя.DefaultCellStyle = DataGridViewCellStyle12
        Me.ИмяПолучателя.HeaderText = "Имя получателя"
        Me.ИмяПолучателя.MaxInputLength = 20
        Me.ИмяПолучателя.MinimumWidth = 172
        Me.ИмяПолучателя.Name = "ИмяПолучателя"
        Me.ИмяПолучателя.Width = 172
        '
        'ЭлПочта
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle13.Format = "T"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ЭлПочта.DefaultCellStyle = DataGridViewCellStyle13
        Me.ЭлПочта.HeaderText = "E-mail"
        Me.ЭлПочта.MaxInputLength = 58
        Me.ЭлПочта.MinimumWidth = 200
        Me.ЭлПочта.Name = "ЭлПочта"
        Me.ЭлПочта.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ЭлПочта.Width = 200
        '
        'V_EM
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle14.NullValue = False
        Me.V_EM.DefaultCellStyle = DataGridViewCellStyle14
        Me.V_EM.HeaderText = ""
        Me.V_EM.MinimumWidth = 22
        Me.V_EM.Name = "V_EM"
        Me.V_EM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.V_EM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.V_EM.ToolTipText = "Отправлять ли СМС этому получателю"
        Me.V_EM.Width = 22
        '
        'ClearTableEM_кн
        '
        Me.ClearTableEM_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClearTableEM_кн.BackgroundImage = CType(resources.GetObject("ClearTableEM_кн.BackgroundImage"), System.Drawing.Image)
        Me.ClearTableEM_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearTableEM_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClearTableEM_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ClearTableEM_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ClearTableEM_кн.ForeColor = System.Drawing.Color.Tomato
        Me.ClearTableEM_кн.Location = New System.Drawing.Point(7, 291)
        Me.ClearTableEM_кн.Name = "ClearTableEM_кн"
        Me.ClearTableEM_кн.Size = New System.Drawing.Size(114, 24)
        Me.ClearTableEM_кн.TabIndex = 474
        Me.ClearTableEM_кн.Text = "Очистить таблицу"
        Me.ClearTableEM_кн.UseVisualStyleBackColor = False
        '
        'ТекстEM_ТБ
        '
        Me.ТекстEM_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ТекстEM_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ТекстEM_ТБ.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ТекстEM_ТБ.ForeColor = System.Drawing.Color.Gray
        Me.ТекстEM_ТБ.Location = New System.Drawing.Point(7, 343)
        Me.ТекстEM_ТБ.Multiline = True
        Me.ТекстEM_ТБ.Name = "ТекстEM_ТБ"
        Me.ТекстEM_ТБ.Size = New System.Drawing.Size(408, 42)
        Me.ТекстEM_ТБ.TabIndex = 473
        Me.ТекстEM_ТБ.Text = "Текст сообщения для отправки E-mail вручную"
        Me.ТекстEM_ТБ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ЗнаковEm_Л
        '
        Me.ЗнаковEm_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ЗнаковEm_Л.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ЗнаковEm_Л.ForeColor = System.Drawing.SystemColors.Control
        Me.ЗнаковEm_Л.Location = New System.Drawing.Point(126, 293)
        Me.ЗнаковEm_Л.Name = "ЗнаковEm_Л"
        Me.ЗнаковEm_Л.Size = New System.Drawing.Size(50, 23)
        Me.ЗнаковEm_Л.TabIndex = 472
        Me.ЗнаковEm_Л.Text = "0000"
        Me.ЗнаковEm_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Табло_Em
        '
        Me.Табло_Em.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Табло_Em.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Табло_Em.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Табло_Em.ForeColor = System.Drawing.Color.LimeGreen
        Me.Табло_Em.Location = New System.Drawing.Point(3, 28)
        Me.Табло_Em.Name = "Табло_Em"
        Me.Табло_Em.Size = New System.Drawing.Size(788, 130)
        Me.Табло_Em.TabIndex = 470
        Me.Табло_Em.Text = "Табло"
        Me.Табло_Em.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ОтправитьEm_Кн
        '
        Me.ОтправитьEm_Кн.BackgroundImage = CType(resources.GetObject("ОтправитьEm_Кн.BackgroundImage"), System.Drawing.Image)
        Me.ОтправитьEm_Кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОтправитьEm_Кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОтправитьEm_Кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ОтправитьEm_Кн.ForeColor = System.Drawing.SystemColors.Control
        Me.ОтправитьEm_Кн.Location = New System.Drawing.Point(305, 291)
        Me.ОтправитьEm_Кн.Name = "ОтправитьEm_Кн"
        Me.ОтправитьEm_Кн.Size = New System.Drawing.Size(110, 24)
        Me.ОтправитьEm_Кн.TabIndex = 469
        Me.ОтправитьEm_Кн.Text = "Отправить E-mail"
        Me.ОтправитьEm_Кн.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(533, 161)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(186, 16)
        Me.Label18.TabIndex = 493
        Me.Label18.Text = "НАСТРОЙКИ ОТПРАВИТЕЛЯ"
        '
        'СМС
        '
        Me.СМС.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СМС.Controls.Add(Me.смсВОССТзв_V)
        Me.СМС.Controls.Add(Me.смсНЕТзв_V)
        Me.СМС.Controls.Add(Me.ПаузаМеждуСМС_lbl2)
        Me.СМС.Controls.Add(Me.ПаузаМеждуСМС_нисп)
        Me.СМС.Controls.Add(Me.ПаузаМеждуСМС_lbl)
        Me.СМС.Controls.Add(Me.http_Шлюз_тчк)
        Me.СМС.Controls.Add(Me.Label35)
        Me.СМС.Controls.Add(Me.Label10)
        Me.СМС.Controls.Add(Me.CMCot4et_CB)
        Me.СМС.Controls.Add(Me.CMCot4etOK_V)
        Me.СМС.Controls.Add(Me.Модем_тчк)
        Me.СМС.Controls.Add(Me.Шлюз_тчк)
        Me.СМС.Controls.Add(Me.СМСFnVosst_V)
        Me.СМС.Controls.Add(Me.КлючПроекта_ТБ)
        Me.СМС.Controls.Add(Me.Проект_ТБ)
        Me.СМС.Controls.Add(Me.КлючПроекта_Л)
        Me.СМС.Controls.Add(Me.Проект_Л)
        Me.СМС.Controls.Add(Me.СброситьЦветаСМС_Кн)
        Me.СМС.Controls.Add(Me.СМС_По_Нисп)
        Me.СМС.Controls.Add(Me.СМС_С_Нисп)
        Me.СМС.Controls.Add(Me.Label7)
        Me.СМС.Controls.Add(Me.СМСбаланс_V)
        Me.СМС.Controls.Add(Me.СМСоттаял_V)
        Me.СМС.Controls.Add(Me.СМСFnProp_V)
        Me.СМС.Controls.Add(Me.СМСконкретно_V)
        Me.СМС.Controls.Add(Me.Баланс_Л)
        Me.СМС.Controls.Add(Me.Руб_Л)
        Me.СМС.Controls.Add(Me.Tabl_СМС)
        Me.СМС.Controls.Add(Me.ClearTableСМС_кн)
        Me.СМС.Controls.Add(Me.ТекстСМС_ТБ)
        Me.СМС.Controls.Add(Me.Знаков_Л)
        Me.СМС.Controls.Add(Me.ТекущийБаланс_Л)
        Me.СМС.Controls.Add(Me.Табло_СМС_eeee)
        Me.СМС.Controls.Add(Me.ОтправитьСМС_Кн)
        Me.СМС.Controls.Add(Me.СвернутьСМС_кн)
        Me.СМС.Controls.Add(Me.ОбновитьНастрСМС_кн)
        Me.СМС.Controls.Add(Me.СохранитьНастрСМС_кн)
        Me.СМС.Controls.Add(Me.Label17)
        Me.СМС.Controls.Add(Me.GroupBox1)
        Me.СМС.ForeColor = System.Drawing.Color.Gainsboro
        Me.СМС.Location = New System.Drawing.Point(4, 22)
        Me.СМС.Name = "СМС"
        Me.СМС.Size = New System.Drawing.Size(794, 575)
        Me.СМС.TabIndex = 2
        Me.СМС.Text = "СМС-уведомления"
        '
        'смсВОССТзв_V
        '
        Me.смсВОССТзв_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.смсВОССТзв_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.смсВОССТзв_V.ForeColor = System.Drawing.SystemColors.Control
        Me.смсВОССТзв_V.Location = New System.Drawing.Point(685, 293)
        Me.смсВОССТзв_V.Name = "смсВОССТзв_V"
        Me.смсВОССТзв_V.Size = New System.Drawing.Size(109, 32)
        Me.смсВОССТзв_V.TabIndex = 656
        Me.смсВОССТзв_V.Text = "о восстановл. звука"
        Me.смсВОССТзв_V.UseCompatibleTextRendering = True
        Me.смсВОССТзв_V.UseVisualStyleBackColor = True
        '
        'смсНЕТзв_V
        '
        Me.смсНЕТзв_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.смсНЕТзв_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.смсНЕТзв_V.ForeColor = System.Drawing.SystemColors.Control
        Me.смсНЕТзв_V.Location = New System.Drawing.Point(685, 248)
        Me.смсНЕТзв_V.Name = "смсНЕТзв_V"
        Me.смсНЕТзв_V.Size = New System.Drawing.Size(109, 32)
        Me.смсНЕТзв_V.TabIndex = 655
        Me.смсНЕТзв_V.Text = "об отсутствии звука"
        Me.смсНЕТзв_V.UseCompatibleTextRendering = True
        Me.смсНЕТзв_V.UseVisualStyleBackColor = True
        '
        'ПаузаМеждуСМС_lbl2
        '
        Me.ПаузаМеждуСМС_lbl2.AutoSize = True
        Me.ПаузаМеждуСМС_lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ПаузаМеждуСМС_lbl2.ForeColor = System.Drawing.SystemColors.Control
        Me.ПаузаМеждуСМС_lbl2.Location = New System.Drawing.Point(415, 334)
        Me.ПаузаМеждуСМС_lbl2.Name = "ПаузаМеждуСМС_lbl2"
        Me.ПаузаМеждуСМС_lbl2.Size = New System.Drawing.Size(223, 26)
        Me.ПаузаМеждуСМС_lbl2.TabIndex = 654
        Me.ПаузаМеждуСМС_lbl2.Text = "Необходима для обеспечения надёжности" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "отправк" & _
            "и по нескольким номерам подряд"
        '
        'ПаузаМеждуСМС_нисп
        '
        Me.ПаузаМеждуСМС_нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ПаузаМеждуСМС_нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ПаузаМеждуСМС_нисп.ForeColor = System.Drawing.SystemColors.Control
        Me.ПаузаМеждуСМС_нисп.FormattingEnabled = True
        Me.ПаузаМеждуСМС_нисп.Items.AddRange(New Object() {"0.2", "0.4", "0.5", "0.6", "0.8", "1.0", "1.2", "1.4", "1.6", "1.8", "2.0", "2.2", "2.4", "2.6", "2.8", "3.0", "3.2", "3.4", "3.6", "3.8", "4.0", "4.2", "4.4", "4.6", "4.8", "5.0", "5.2", "5.4", "5.6", "5.8", "6.0"})
        Me.ПаузаМеждуСМС_нисп.Location = New System.Drawing.Point(353, 337)
        Me.ПаузаМеждуСМС_нисп.Name = "ПаузаМеждуСМС_нисп"
        Me.ПаузаМеждуСМС_нисп.Size = New System.Drawing.Size(53, 21)
        Me.ПаузаМеждуСМС_нисп.TabIndex = 653
        Me.ПаузаМеждуСМС_нисп.Text = "4.0"
        '
        'ПаузаМеждуСМС_lbl
        '
        Me.ПаузаМеждуСМС_lbl.AutoSize = True
        Me.ПаузаМеждуСМС_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПаузаМеждуСМС_lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.ПаузаМеждуСМС_lbl.Location = New System.Drawing.Point(8, 338)
        Me.ПаузаМеждуСМС_lbl.Name = "ПаузаМеждуСМС_lbl"
        Me.ПаузаМеждуСМС_lbl.Size = New System.Drawing.Size(322, 16)
        Me.ПаузаМеждуСМС_lbl.TabIndex = 652
        Me.ПаузаМеждуСМС_lbl.Text = "Пауза между отправками СМС через USB-модем, с"
        Me.ПаузаМеждуСМС_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'http_Шлюз_тчк
        '
        Me.http_Шлюз_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.http_Шлюз_тчк.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.http_Шлюз_тчк.ForeColor = System.Drawing.SystemColors.Control
        Me.http_Шлюз_тчк.Location = New System.Drawing.Point(353, 236)
        Me.http_Шлюз_тчк.Name = "http_Шлюз_тчк"
        Me.http_Шлюз_тчк.Size = New System.Drawing.Size(86, 16)
        Me.http_Шлюз_тчк.TabIndex = 509
        Me.http_Шлюз_тчк.Text = "http-шлюз"
        Me.http_Шлюз_тчк.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.Control
        Me.Label35.Location = New System.Drawing.Point(215, 416)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(222, 19)
        Me.Label35.TabIndex = 507
        Me.Label35.Text = "16:00 К++ Fn++  или  16:00 К-- Fn--"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(215, 377)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(222, 34)
        Me.Label10.TabIndex = 506
        Me.Label10.Text = "16:00 Контроль картинки ведётся  Контроль Fn ведётся"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMCot4et_CB
        '
        Me.CMCot4et_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CMCot4et_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMCot4et_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CMCot4et_CB.ForeColor = System.Drawing.SystemColors.Control
        Me.CMCot4et_CB.FormattingEnabled = True
        Me.CMCot4et_CB.Items.AddRange(New Object() {"каждые  20 минут", "каждые  30 минут", "каждый  час", "каждые  2 часа", "каждые  4 часа", "каждые  8 часов", "каждые  12 часов"})
        Me.CMCot4et_CB.Location = New System.Drawing.Point(467, 414)
        Me.CMCot4et_CB.MaxDropDownItems = 7
        Me.CMCot4et_CB.Name = "CMCot4et_CB"
        Me.CMCot4et_CB.Size = New System.Drawing.Size(210, 24)
        Me.CMCot4et_CB.TabIndex = 503
        Me.CMCot4et_CB.Text = "каждый  час"
        '
        'CMCot4etOK_V
        '
        Me.CMCot4etOK_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CMCot4etOK_V.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CMCot4etOK_V.ForeColor = System.Drawing.SystemColors.Control
        Me.CMCot4etOK_V.Location = New System.Drawing.Point(467, 391)
        Me.CMCot4etOK_V.Name = "CMCot4etOK_V"
        Me.CMCot4etOK_V.Size = New System.Drawing.Size(210, 22)
        Me.CMCot4etOK_V.TabIndex = 502
        Me.CMCot4etOK_V.Text = "о работоспособности программы"
        Me.CMCot4etOK_V.UseCompatibleTextRendering = True
        Me.CMCot4etOK_V.UseVisualStyleBackColor = True
        '
        'Модем_тчк
        '
        Me.Модем_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Модем_тчк.Checked = True
        Me.Модем_тчк.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Модем_тчк.ForeColor = System.Drawing.SystemColors.Control
        Me.Модем_тчк.Location = New System.Drawing.Point(353, 255)
        Me.Модем_тчк.Name = "Модем_тчк"
        Me.Модем_тчк.Size = New System.Drawing.Size(86, 16)
        Me.Модем_тчк.TabIndex = 501
        Me.Модем_тчк.TabStop = True
        Me.Модем_тчк.Text = "USB-модем"
        Me.Модем_тчк.UseVisualStyleBackColor = True
        '
        'Шлюз_тчк
        '
        Me.Шлюз_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Шлюз_тчк.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Шлюз_тчк.ForeColor = System.Drawing.SystemColors.Control
        Me.Шлюз_тчк.Location = New System.Drawing.Point(353, 217)
        Me.Шлюз_тчк.Name = "Шлюз_тчк"
        Me.Шлюз_тчк.Size = New System.Drawing.Size(86, 16)
        Me.Шлюз_тчк.TabIndex = 500
        Me.Шлюз_тчк.Text = "СМС-шлюз"
        Me.Шлюз_тчк.UseVisualStyleBackColor = True
        '
        'СМСFnVosst_V
        '
        Me.СМСFnVosst_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СМСFnVosst_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СМСFnVosst_V.ForeColor = System.Drawing.SystemColors.Control
        Me.СМСFnVosst_V.Location = New System.Drawing.Point(466, 277)
        Me.СМСFnVosst_V.Name = "СМСFnVosst_V"
        Me.СМСFnVosst_V.Size = New System.Drawing.Size(210, 22)
        Me.СМСFnVosst_V.TabIndex = 499
        Me.СМСFnVosst_V.Text = "о восстановлении Fn"
        Me.СМСFnVosst_V.UseCompatibleTextRendering = True
        Me.СМСFnVosst_V.UseVisualStyleBackColor = True
        '
        'КлючПроекта_ТБ
        '
        Me.КлючПроекта_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.КлючПроекта_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.КлючПроекта_ТБ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.КлючПроекта_ТБ.ForeColor = System.Drawing.Color.Gray
        Me.КлючПроекта_ТБ.Location = New System.Drawing.Point(326, 276)
        Me.КлючПроекта_ТБ.Name = "КлючПроекта_ТБ"
        Me.КлючПроекта_ТБ.Size = New System.Drawing.Size(136, 15)
        Me.КлючПроекта_ТБ.TabIndex = 495
        Me.КлючПроекта_ТБ.Text = "КлючПроекта"
        '
        'Проект_ТБ
        '
        Me.Проект_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Проект_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Проект_ТБ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Проект_ТБ.ForeColor = System.Drawing.Color.Gray
        Me.Проект_ТБ.Location = New System.Drawing.Point(63, 276)
        Me.Проект_ТБ.Name = "Проект_ТБ"
        Me.Проект_ТБ.Size = New System.Drawing.Size(136, 15)
        Me.Проект_ТБ.TabIndex = 494
        Me.Проект_ТБ.Text = "НазваниеПроекта"
        '
        'КлючПроекта_Л
        '
        Me.КлючПроекта_Л.AutoSize = True
        Me.КлючПроекта_Л.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.КлючПроекта_Л.ForeColor = System.Drawing.Color.Gray
        Me.КлючПроекта_Л.Location = New System.Drawing.Point(227, 276)
        Me.КлючПроекта_Л.Name = "КлючПроекта_Л"
        Me.КлючПроекта_Л.Size = New System.Drawing.Size(90, 16)
        Me.КлючПроекта_Л.TabIndex = 493
        Me.КлючПроекта_Л.Text = "Ключ проекта"
        Me.КлючПроекта_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Проект_Л
        '
        Me.Проект_Л.AutoSize = True
        Me.Проект_Л.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Проект_Л.ForeColor = System.Drawing.Color.Gray
        Me.Проект_Л.Location = New System.Drawing.Point(8, 276)
        Me.Проект_Л.Name = "Проект_Л"
        Me.Проект_Л.Size = New System.Drawing.Size(49, 16)
        Me.Проект_Л.TabIndex = 492
        Me.Проект_Л.Text = "Проект"
        Me.Проект_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'СброситьЦветаСМС_Кн
        '
        Me.СброситьЦветаСМС_Кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СброситьЦветаСМС_Кн.BackgroundImage = CType(resources.GetObject("СброситьЦветаСМС_Кн.BackgroundImage"), System.Drawing.Image)
        Me.СброситьЦветаСМС_Кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СброситьЦветаСМС_Кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СброситьЦветаСМС_Кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СброситьЦветаСМС_Кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СброситьЦветаСМС_Кн.ForeColor = System.Drawing.Color.LightYellow
        Me.СброситьЦветаСМС_Кн.Location = New System.Drawing.Point(228, 191)
        Me.СброситьЦветаСМС_Кн.Name = "СброситьЦветаСМС_Кн"
        Me.СброситьЦветаСМС_Кн.Size = New System.Drawing.Size(120, 24)
        Me.СброситьЦветаСМС_Кн.TabIndex = 465
        Me.СброситьЦветаСМС_Кн.Text = "Сбросить цвета"
        Me.СброситьЦветаСМС_Кн.UseVisualStyleBackColor = False
        '
        'СМС_По_Нисп
        '
        Me.СМС_По_Нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СМС_По_Нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.СМС_По_Нисп.ForeColor = System.Drawing.SystemColors.Control
        Me.СМС_По_Нисп.FormattingEnabled = True
        Me.СМС_По_Нисп.Items.AddRange(New Object() {"0", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.СМС_По_Нисп.Location = New System.Drawing.Point(353, 298)
        Me.СМС_По_Нисп.Name = "СМС_По_Нисп"
        Me.СМС_По_Нисп.Size = New System.Drawing.Size(53, 21)
        Me.СМС_По_Нисп.TabIndex = 464
        Me.СМС_По_Нисп.Text = "22"
        '
        'СМС_С_Нисп
        '
        Me.СМС_С_Нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СМС_С_Нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.СМС_С_Нисп.ForeColor = System.Drawing.SystemColors.Control
        Me.СМС_С_Нисп.FormattingEnabled = True
        Me.СМС_С_Нисп.Items.AddRange(New Object() {"0", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.СМС_С_Нисп.Location = New System.Drawing.Point(259, 298)
        Me.СМС_С_Нисп.Name = "СМС_С_Нисп"
        Me.СМС_С_Нисп.Size = New System.Drawing.Size(53, 21)
        Me.СМС_С_Нисп.TabIndex = 463
        Me.СМС_С_Нисп.Text = "8"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(5, 300)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(454, 16)
        Me.Label7.TabIndex = 462
        Me.Label7.Text = "Отправлять СМС-уведомления только с                   до                    часов"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'СМСбаланс_V
        '
        Me.СМСбаланс_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СМСбаланс_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СМСбаланс_V.ForeColor = System.Drawing.SystemColors.Control
        Me.СМСбаланс_V.Location = New System.Drawing.Point(466, 298)
        Me.СМСбаланс_V.Name = "СМСбаланс_V"
        Me.СМСбаланс_V.Size = New System.Drawing.Size(210, 22)
        Me.СМСбаланс_V.TabIndex = 461
        Me.СМСбаланс_V.Text = "о необх-ти пополнить баланс"
        Me.СМСбаланс_V.UseCompatibleTextRendering = True
        Me.СМСбаланс_V.UseVisualStyleBackColor = True
        '
        'СМСоттаял_V
        '
        Me.СМСоттаял_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СМСоттаял_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СМСоттаял_V.ForeColor = System.Drawing.SystemColors.Control
        Me.СМСоттаял_V.Location = New System.Drawing.Point(466, 234)
        Me.СМСоттаял_V.Name = "СМСоттаял_V"
        Me.СМСоттаял_V.Size = New System.Drawing.Size(210, 22)
        Me.СМСоттаял_V.TabIndex = 459
        Me.СМСоттаял_V.Text = "об оттаянии картинки"
        Me.СМСоттаял_V.UseCompatibleTextRendering = True
        Me.СМСоттаял_V.UseVisualStyleBackColor = True
        '
        'СМСFnProp_V
        '
        Me.СМСFnProp_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СМСFnProp_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СМСFnProp_V.ForeColor = System.Drawing.SystemColors.Control
        Me.СМСFnProp_V.Location = New System.Drawing.Point(466, 256)
        Me.СМСFnProp_V.Name = "СМСFnProp_V"
        Me.СМСFnProp_V.Size = New System.Drawing.Size(210, 22)
        Me.СМСFnProp_V.TabIndex = 458
        Me.СМСFnProp_V.Text = "об отсутствии Fn"
        Me.СМСFnProp_V.UseCompatibleTextRendering = True
        Me.СМСFnProp_V.UseVisualStyleBackColor = True
        '
        'СМСконкретно_V
        '
        Me.СМСконкретно_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СМСконкретно_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СМСконкретно_V.ForeColor = System.Drawing.SystemColors.Control
        Me.СМСконкретно_V.Location = New System.Drawing.Point(466, 212)
        Me.СМСконкретно_V.Name = "СМСконкретно_V"
        Me.СМСконкретно_V.Size = New System.Drawing.Size(210, 22)
        Me.СМСконкретно_V.TabIndex = 457
        Me.СМСконкретно_V.Text = "о конкретном замерзании картинки"
        Me.СМСконкретно_V.UseCompatibleTextRendering = True
        Me.СМСконкретно_V.UseVisualStyleBackColor = True
        '
        'Баланс_Л
        '
        Me.Баланс_Л.AutoSize = True
        Me.Баланс_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Баланс_Л.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Баланс_Л.ForeColor = System.Drawing.SystemColors.Control
        Me.Баланс_Л.Location = New System.Drawing.Point(119, 5)
        Me.Баланс_Л.Name = "Баланс_Л"
        Me.Баланс_Л.Size = New System.Drawing.Size(22, 16)
        Me.Баланс_Л.TabIndex = 450
        Me.Баланс_Л.Text = "00"
        Me.Баланс_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Руб_Л
        '
        Me.Руб_Л.AutoSize = True
        Me.Руб_Л.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Руб_Л.ForeColor = System.Drawing.SystemColors.Control
        Me.Руб_Л.Location = New System.Drawing.Point(153, 6)
        Me.Руб_Л.Name = "Руб_Л"
        Me.Руб_Л.Size = New System.Drawing.Size(33, 16)
        Me.Руб_Л.TabIndex = 455
        Me.Руб_Л.Text = "руб."
        Me.Руб_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tabl_СМС
        '
        Me.Tabl_СМС.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Menu
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_СМС.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.Tabl_СМС.ColumnHeadersHeight = 22
        Me.Tabl_СМС.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Tabl_СМС.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nтелефона, Me.Получатель, Me.V, Me.ОператорСС, Me.Регион, Me.Стоимость})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tabl_СМС.DefaultCellStyle = DataGridViewCellStyle16
        Me.Tabl_СМС.GridColor = System.Drawing.SystemColors.AppWorkspace
        Me.Tabl_СМС.Location = New System.Drawing.Point(-1, 61)
        Me.Tabl_СМС.Name = "Tabl_СМС"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tabl_СМС.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.Tabl_СМС.RowHeadersVisible = False
        Me.Tabl_СМС.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Tabl_СМС.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Tabl_СМС.Size = New System.Drawing.Size(680, 124)
        Me.Tabl_СМС.TabIndex = 447
        '
        'Nтелефона
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle18.Format = "T"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Nтелефона.DefaultCellStyle = DataGridViewCellStyle18
        Me.Nтелефона.HeaderText = "№ телефона"
        Me.Nтелефона.MaxInputLength = 12
        Me.Nтелефона.MinimumWidth = 100
        Me.Nтелефона.Name = "Nтелефона"
        Me.Nтелефона.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Получатель
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Получатель.DefaultCellStyle = DataGridViewCellStyle19
        Me.Получатель.HeaderText = "Имя получателя"
        Me.Получатель.MaxInputLength = 20
        Me.Получатель.MinimumWidth = 172
        Me.Получатель.Name = "Получатель"
        Me.Получатель.Width = 172
        '
        'V
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle20.NullValue = False
        Me.V.DefaultCellStyle = DataGridViewCellStyle20
        Me.V.HeaderText = ""
        Me.V.MinimumWidth = 22
        Me.V.Name = "V"
        Me.V.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.V.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.V.ToolTipText = "Отправлять ли СМС этому получателю"
        Me.V.Width = 22
        '
        'ОператорСС
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ОператорСС.DefaultCellStyle = DataGridViewCellStyle21
        Me.ОператорСС.HeaderText = "Оператор СС"
        Me.ОператорСС.MaxInputLength = 90
        Me.ОператорСС.MinimumWidth = 168
        Me.ОператорСС.Name = "ОператорСС"
        Me.ОператорСС.ReadOnly = True
        Me.ОператорСС.Width = 168
        '
        'Регион
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Регион.DefaultCellStyle = DataGridViewCellStyle22
        Me.Регион.HeaderText = "Регион"
        Me.Регион.MaxInputLength = 90
        Me.Регион.MinimumWidth = 150
        Me.Регион.Name = "Регион"
        Me.Регион.ReadOnly = True
        Me.Регион.Width = 150
        '
        'Стоимость
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Стоимость.DefaultCellStyle = DataGridViewCellStyle23
        Me.Стоимость.HeaderText = " р."
        Me.Стоимость.MaxInputLength = 20
        Me.Стоимость.MinimumWidth = 49
        Me.Стоимость.Name = "Стоимость"
        Me.Стоимость.ReadOnly = True
        Me.Стоимость.ToolTipText = "Стоимоcть одной СМС данному оператору, руб."
        Me.Стоимость.Width = 49
        '
        'ClearTableСМС_кн
        '
        Me.ClearTableСМС_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClearTableСМС_кн.BackgroundImage = CType(resources.GetObject("ClearTableСМС_кн.BackgroundImage"), System.Drawing.Image)
        Me.ClearTableСМС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearTableСМС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClearTableСМС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ClearTableСМС_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ClearTableСМС_кн.ForeColor = System.Drawing.Color.Tomato
        Me.ClearTableСМС_кн.Location = New System.Drawing.Point(5, 191)
        Me.ClearTableСМС_кн.Name = "ClearTableСМС_кн"
        Me.ClearTableСМС_кн.Size = New System.Drawing.Size(114, 24)
        Me.ClearTableСМС_кн.TabIndex = 454
        Me.ClearTableСМС_кн.Text = "Очистить таблицу"
        Me.ClearTableСМС_кн.UseVisualStyleBackColor = False
        '
        'ТекстСМС_ТБ
        '
        Me.ТекстСМС_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ТекстСМС_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ТекстСМС_ТБ.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ТекстСМС_ТБ.ForeColor = System.Drawing.Color.Gray
        Me.ТекстСМС_ТБ.Location = New System.Drawing.Point(5, 217)
        Me.ТекстСМС_ТБ.Multiline = True
    End Sub

End Class
