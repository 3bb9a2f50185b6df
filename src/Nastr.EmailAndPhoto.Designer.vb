Partial Class Настр
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Настр))
        '
        'Vert_CB
        '
        Me.Vert_CB.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.Vert_CB.Location = New System.Drawing.Point(165, 39)
        Me.Vert_CB.Name = "Vert_CB"
        Me.Vert_CB.Size = New System.Drawing.Size(53, 23)
        Me.Vert_CB.TabIndex = 504
        Me.Vert_CB.Text = "4"
        '
        'Horiz_CB
        '
        Me.Horiz_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Horiz_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Horiz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Horiz_CB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Horiz_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Horiz_CB.FormattingEnabled = True
        Me.Horiz_CB.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.Horiz_CB.Location = New System.Drawing.Point(165, 15)
        Me.Horiz_CB.Name = "Horiz_CB"
        Me.Horiz_CB.Size = New System.Drawing.Size(53, 23)
        Me.Horiz_CB.TabIndex = 505
        Me.Horiz_CB.Text = "4"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label43.Location = New System.Drawing.Point(10, 41)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(123, 14)
        Me.Label43.TabIndex = 507
        Me.Label43.Text = "Экранов по вертикали"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label44.Location = New System.Drawing.Point(10, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(132, 14)
        Me.Label44.TabIndex = 506
        Me.Label44.Text = "Экранов по горизонтали"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label45.Location = New System.Drawing.Point(10, 72)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(154, 14)
        Me.Label45.TabIndex = 508
        Me.Label45.Text = "Ширина экранов ТВ-каналов"
        '
        'VisotaEkranov_Lbl
        '
        Me.VisotaEkranov_Lbl.AutoSize = True
        Me.VisotaEkranov_Lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VisotaEkranov_Lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.VisotaEkranov_Lbl.Location = New System.Drawing.Point(10, 96)
        Me.VisotaEkranov_Lbl.Name = "VisotaEkranov_Lbl"
        Me.VisotaEkranov_Lbl.Size = New System.Drawing.Size(153, 14)
        Me.VisotaEkranov_Lbl.TabIndex = 509
        Me.VisotaEkranov_Lbl.Text = "Высота экранов ТВ-каналов"
        '
        'TBscreen_W_TB
        '
        Me.TBscreen_W_TB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TBscreen_W_TB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TBscreen_W_TB.ForeColor = System.Drawing.Color.Gainsboro
        Me.TBscreen_W_TB.Location = New System.Drawing.Point(165, 69)
        Me.TBscreen_W_TB.Name = "TBscreen_W_TB"
        Me.TBscreen_W_TB.Size = New System.Drawing.Size(53, 22)
        Me.TBscreen_W_TB.TabIndex = 510
        Me.TBscreen_W_TB.Text = "200"
        Me.TBscreen_W_TB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBscreen_H_TB
        '
        Me.TBscreen_H_TB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TBscreen_H_TB.Enabled = False
        Me.TBscreen_H_TB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TBscreen_H_TB.ForeColor = System.Drawing.Color.Gainsboro
        Me.TBscreen_H_TB.Location = New System.Drawing.Point(165, 93)
        Me.TBscreen_H_TB.Name = "TBscreen_H_TB"
        Me.TBscreen_H_TB.Size = New System.Drawing.Size(53, 22)
        Me.TBscreen_H_TB.TabIndex = 511
        Me.TBscreen_H_TB.Text = "150"
        Me.TBscreen_H_TB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'УровеньСерого_lbl
        '
        Me.УровеньСерого_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.УровеньСерого_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.УровеньСерого_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.УровеньСерого_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.УровеньСерого_lbl.Location = New System.Drawing.Point(531, 471)
        Me.УровеньСерого_lbl.Name = "УровеньСерого_lbl"
        Me.УровеньСерого_lbl.Size = New System.Drawing.Size(260, 102)
        Me.УровеньСерого_lbl.TabIndex = 528
        Me.УровеньСерого_lbl.Text = "Если цвет нижней части" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "картинки канала РОССИЯ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "тем" & _
            "нее цвета этой надписи," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "программа посчитает," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "что канал с" & _
            "глючил" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "и подаст сигнал."
        Me.УровеньСерого_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Фотоотчёт
        '
        Me.Фотоотчёт.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Фотоотчёт.Controls.Add(Me.Panel1)
        Me.Фотоотчёт.Controls.Add(Me.EkraniKanalov_T4k)
        Me.Фотоотчёт.Controls.Add(Me.СвернутьФО_кн)
        Me.Фотоотчёт.Controls.Add(Me.ОбновитьНастрФО_кн)
        Me.Фотоотчёт.Controls.Add(Me.СохранитьНастрФО_кн)
        Me.Фотоотчёт.Controls.Add(Me.Label27)
        Me.Фотоотчёт.Controls.Add(Me.HranitOt4eti_CB)
        Me.Фотоотчёт.Controls.Add(Me.HranitOt4eti_Lbl)
        Me.Фотоотчёт.Controls.Add(Me.ОбластьСъёмки_Л)
        Me.Фотоотчёт.Controls.Add(Me.Label15)
        Me.Фотоотчёт.Controls.Add(Me.Label14)
        Me.Фотоотчёт.Controls.Add(Me.FotoOt4et_V)
        Me.Фотоотчёт.Controls.Add(Me.ДелатьДежСнимки_V)
        Me.Фотоотчёт.Controls.Add(Me.FotoZatvorSnd_V)
        Me.Фотоотчёт.Controls.Add(Me.ZonaWholeScreen_T4k)
        Me.Фотоотчёт.Controls.Add(Me.ZonaWorking_T4k)
        Me.Фотоотчёт.Controls.Add(Me.ZonaProsmotra_T4k)
        Me.Фотоотчёт.Controls.Add(Me.KolvoSnyatuh_Lbl)
        Me.Фотоотчёт.Controls.Add(Me.KadrovOt4eta_CB)
        Me.Фотоотчёт.Controls.Add(Me.ScreenShot_кн)
        Me.Фотоотчёт.Controls.Add(Me.KadrovOt4eta_Lbl)
        Me.Фотоотчёт.ForeColor = System.Drawing.Color.Gainsboro
        Me.Фотоотчёт.Location = New System.Drawing.Point(4, 22)
        Me.Фотоотчёт.Name = "Фотоотчёт"
        Me.Фотоотчёт.Padding = New System.Windows.Forms.Padding(3)
        Me.Фотоотчёт.Size = New System.Drawing.Size(794, 575)
        Me.Фотоотчёт.TabIndex = 1
        Me.Фотоотчёт.Text = "Фотоотчёт"
        '
        'EkraniKanalov_T4k
        '
        Me.EkraniKanalov_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EkraniKanalov_T4k.Checked = True
        Me.EkraniKanalov_T4k.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EkraniKanalov_T4k.ForeColor = System.Drawing.SystemColors.Control
        Me.EkraniKanalov_T4k.Location = New System.Drawing.Point(9, 33)
        Me.EkraniKanalov_T4k.Name = "EkraniKanalov_T4k"
        Me.EkraniKanalov_T4k.Size = New System.Drawing.Size(174, 20)
        Me.EkraniKanalov_T4k.TabIndex = 501
        Me.EkraniKanalov_T4k.TabStop = True
        Me.EkraniKanalov_T4k.Text = "Экраны каналов"
        Me.EkraniKanalov_T4k.UseVisualStyleBackColor = True
        '
        'СвернутьФО_кн
        '
        Me.СвернутьФО_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СвернутьФО_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СвернутьФО_кн.BackgroundImage = CType(resources.GetObject("СвернутьФО_кн.BackgroundImage"), System.Drawing.Image)
        Me.СвернутьФО_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СвернутьФО_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СвернутьФО_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СвернутьФО_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СвернутьФО_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СвернутьФО_кн.Image = CType(resources.GetObject("СвернутьФО_кн.Image"), System.Drawing.Image)
        Me.СвернутьФО_кн.Location = New System.Drawing.Point(764, 3)
        Me.СвернутьФО_кн.Name = "СвернутьФО_кн"
        Me.СвернутьФО_кн.Size = New System.Drawing.Size(27, 25)
        Me.СвернутьФО_кн.TabIndex = 444
        Me.СвернутьФО_кн.UseVisualStyleBackColor = False
        '
        'ОбновитьНастрФО_кн
        '
        Me.ОбновитьНастрФО_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьНастрФО_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьНастрФО_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрФО_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьНастрФО_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьНастрФО_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьНастрФО_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьНастрФО_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьНастрФО_кн.Image = CType(resources.GetObject("ОбновитьНастрФО_кн.Image"), System.Drawing.Image)
        Me.ОбновитьНастрФО_кн.Location = New System.Drawing.Point(712, 3)
        Me.ОбновитьНастрФО_кн.Name = "ОбновитьНастрФО_кн"
        Me.ОбновитьНастрФО_кн.Size = New System.Drawing.Size(27, 25)
        Me.ОбновитьНастрФО_кн.TabIndex = 443
        Me.ОбновитьНастрФО_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьНастрФО_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастрФО_кн
        '
        Me.СохранитьНастрФО_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СохранитьНастрФО_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастрФО_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрФО_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастрФО_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастрФО_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастрФО_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастрФО_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастрФО_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастрФО_кн.Image = CType(resources.GetObject("СохранитьНастрФО_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастрФО_кн.Location = New System.Drawing.Point(738, 3)
        Me.СохранитьНастрФО_кн.Name = "СохранитьНастрФО_кн"
        Me.СохранитьНастрФО_кн.Size = New System.Drawing.Size(27, 25)
        Me.СохранитьНастрФО_кн.TabIndex = 442
        Me.СохранитьНастрФО_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СохранитьНастрФО_кн.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(235, 150)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(137, 28)
        Me.Label27.TabIndex = 491
        Me.Label27.Text = "Рекомендуется 1-2"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HranitOt4eti_CB
        '
        Me.HranitOt4eti_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.HranitOt4eti_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HranitOt4eti_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.HranitOt4eti_CB.ForeColor = System.Drawing.SystemColors.Control
        Me.HranitOt4eti_CB.FormattingEnabled = True
        Me.HranitOt4eti_CB.Items.AddRange(New Object() {"--", "2", "4", "7", "8", "10", "14", "20", "30", "60", "90"})
        Me.HranitOt4eti_CB.Location = New System.Drawing.Point(189, 206)
        Me.HranitOt4eti_CB.Name = "HranitOt4eti_CB"
        Me.HranitOt4eti_CB.Size = New System.Drawing.Size(40, 24)
        Me.HranitOt4eti_CB.TabIndex = 449
        Me.HranitOt4eti_CB.Text = "14"
        '
        'HranitOt4eti_Lbl
        '
        Me.HranitOt4eti_Lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HranitOt4eti_Lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.HranitOt4eti_Lbl.Location = New System.Drawing.Point(10, 204)
        Me.HranitOt4eti_Lbl.Name = "HranitOt4eti_Lbl"
        Me.HranitOt4eti_Lbl.Size = New System.Drawing.Size(277, 36)
        Me.HranitOt4eti_Lbl.TabIndex = 448
        Me.HranitOt4eti_Lbl.Text = "Хранить отчёты                                 дней.  Потом удалять."
        '
        'ОбластьСъёмки_Л
        '
        Me.ОбластьСъёмки_Л.AutoSize = True
        Me.ОбластьСъёмки_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ОбластьСъёмки_Л.ForeColor = System.Drawing.SystemColors.Control
        Me.ОбластьСъёмки_Л.Location = New System.Drawing.Point(10, 12)
        Me.ОбластьСъёмки_Л.Name = "ОбластьСъёмки_Л"
        Me.ОбластьСъёмки_Л.Size = New System.Drawing.Size(105, 14)
        Me.ОбластьСъёмки_Л.TabIndex = 447
        Me.ОбластьСъёмки_Л.Text = "ОБЛАСТЬ СЪЁМКИ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(10, 259)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(152, 16)
        Me.Label15.TabIndex = 446
        Me.Label15.Text = "Кол-во отснятых кадров"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.Control
        Me.Label14.Location = New System.Drawing.Point(10, 283)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 16)
        Me.Label14.TabIndex = 445
        Me.Label14.Text = "Сделать снимок вручную"
        '
        'FotoOt4et_V
        '
        Me.FotoOt4et_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FotoOt4et_V.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FotoOt4et_V.ForeColor = System.Drawing.SystemColors.Control
        Me.FotoOt4et_V.Location = New System.Drawing.Point(238, 34)
        Me.FotoOt4et_V.Name = "FotoOt4et_V"
        Me.FotoOt4et_V.Size = New System.Drawing.Size(211, 20)
        Me.FotoOt4et_V.TabIndex = 393
        Me.FotoOt4et_V.Text = "Вести фотоотчёт                  "
        Me.FotoOt4et_V.UseCompatibleTextRendering = True
        Me.FotoOt4et_V.UseVisualStyleBackColor = True
        '
        'ДелатьДежСнимки_V
        '
        Me.ДелатьДежСнимки_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ДелатьДежСнимки_V.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ДелатьДежСнимки_V.ForeColor = System.Drawing.SystemColors.Control
        Me.ДелатьДежСнимки_V.Location = New System.Drawing.Point(235, 82)
        Me.ДелатьДежСнимки_V.Name = "ДелатьДежСнимки_V"
        Me.ДелатьДежСнимки_V.Size = New System.Drawing.Size(214, 20)
        Me.ДелатьДежСнимки_V.TabIndex = 398
        Me.ДелатьДежСнимки_V.Text = "Делать дежурные снимки"
        Me.ДелатьДежСнимки_V.UseVisualStyleBackColor = True
        '
        'FotoZatvorSnd_V
        '
        Me.FotoZatvorSnd_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FotoZatvorSnd_V.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FotoZatvorSnd_V.ForeColor = System.Drawing.SystemColors.Control
        Me.FotoZatvorSnd_V.Location = New System.Drawing.Point(235, 58)
        Me.FotoZatvorSnd_V.Name = "FotoZatvorSnd_V"
        Me.FotoZatvorSnd_V.Size = New System.Drawing.Size(214, 20)
        Me.FotoZatvorSnd_V.TabIndex = 397
        Me.FotoZatvorSnd_V.Text = "Подавать звук фотозатвора      "
        Me.FotoZatvorSnd_V.UseVisualStyleBackColor = True
        '
        'ZonaWholeScreen_T4k
        '
        Me.ZonaWholeScreen_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ZonaWholeScreen_T4k.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaWholeScreen_T4k.ForeColor = System.Drawing.SystemColors.Control
        Me.ZonaWholeScreen_T4k.Location = New System.Drawing.Point(9, 81)
        Me.ZonaWholeScreen_T4k.Name = "ZonaWholeScreen_T4k"
        Me.ZonaWholeScreen_T4k.Size = New System.Drawing.Size(174, 20)
        Me.ZonaWholeScreen_T4k.TabIndex = 396
        Me.ZonaWholeScreen_T4k.Text = "Весь экран                    "
        Me.ZonaWholeScreen_T4k.UseVisualStyleBackColor = True
        '
        'ZonaWorking_T4k
        '
        Me.ZonaWorking_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ZonaWorking_T4k.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaWorking_T4k.ForeColor = System.Drawing.SystemColors.Control
        Me.ZonaWorking_T4k.Location = New System.Drawing.Point(9, 57)
        Me.ZonaWorking_T4k.Name = "ZonaWorking_T4k"
        Me.ZonaWorking_T4k.Size = New System.Drawing.Size(174, 20)
        Me.ZonaWorking_T4k.TabIndex = 395
        Me.ZonaWorking_T4k.Text = "Рабочая область экрана"
        Me.ZonaWorking_T4k.UseVisualStyleBackColor = True
        '
        'ZonaProsmotra_T4k
        '
        Me.ZonaProsmotra_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ZonaProsmotra_T4k.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaProsmotra_T4k.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ZonaProsmotra_T4k.Location = New System.Drawing.Point(9, 104)
        Me.ZonaProsmotra_T4k.Name = "ZonaProsmotra_T4k"
        Me.ZonaProsmotra_T4k.Size = New System.Drawing.Size(174, 20)
        Me.ZonaProsmotra_T4k.TabIndex = 394
        Me.ZonaProsmotra_T4k.Text = "По форме просмотра     "
        Me.ZonaProsmotra_T4k.UseVisualStyleBackColor = True
        Me.ZonaProsmotra_T4k.Visible = False
        '
        'KolvoSnyatuh_Lbl
        '
        Me.KolvoSnyatuh_Lbl.AutoSize = True
        Me.KolvoSnyatuh_Lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KolvoSnyatuh_Lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KolvoSnyatuh_Lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.KolvoSnyatuh_Lbl.Location = New System.Drawing.Point(190, 259)
        Me.KolvoSnyatuh_Lbl.Name = "KolvoSnyatuh_Lbl"
        Me.KolvoSnyatuh_Lbl.Size = New System.Drawing.Size(15, 16)
        Me.KolvoSnyatuh_Lbl.TabIndex = 392
        Me.KolvoSnyatuh_Lbl.Text = "0"
        Me.KolvoSnyatuh_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KadrovOt4eta_CB
        '
        Me.KadrovOt4eta_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.KadrovOt4eta_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KadrovOt4eta_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KadrovOt4eta_CB.ForeColor = System.Drawing.SystemColors.Control
        Me.KadrovOt4eta_CB.FormattingEnabled = True
        Me.KadrovOt4eta_CB.Items.AddRange(New Object() {"1", "2", "3", "4", "6", "8", "10", "12", "16"})
        Me.KadrovOt4eta_CB.Location = New System.Drawing.Point(189, 153)
        Me.KadrovOt4eta_CB.Name = "KadrovOt4eta_CB"
        Me.KadrovOt4eta_CB.Size = New System.Drawing.Size(40, 24)
        Me.KadrovOt4eta_CB.TabIndex = 391
        Me.KadrovOt4eta_CB.Text = "1"
        '
        'ScreenShot_кн
        '
        Me.ScreenShot_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ScreenShot_кн.BackgroundImage = CType(resources.GetObject("ScreenShot_кн.BackgroundImage"), System.Drawing.Image)
        Me.ScreenShot_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ScreenShot_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenShot_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ScreenShot_кн.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ScreenShot_кн.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ScreenShot_кн.Image = My.Resources.Resources.Film22_16
        Me.ScreenShot_кн.Location = New System.Drawing.Point(186, 277)
        Me.ScreenShot_кн.Name = "ScreenShot_кн"
        Me.ScreenShot_кн.Size = New System.Drawing.Size(29, 24)
        Me.ScreenShot_кн.TabIndex = 389
        Me.ScreenShot_кн.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ScreenShot_кн.UseVisualStyleBackColor = False
        '
        'KadrovOt4eta_Lbl
        '
        Me.KadrovOt4eta_Lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KadrovOt4eta_Lbl.ForeColor = System.Drawing.SystemColors.Control
        Me.KadrovOt4eta_Lbl.Location = New System.Drawing.Point(10, 150)
        Me.KadrovOt4eta_Lbl.Name = "KadrovOt4eta_Lbl"
        Me.KadrovOt4eta_Lbl.Size = New System.Drawing.Size(173, 36)
        Me.KadrovOt4eta_Lbl.TabIndex = 390
        Me.KadrovOt4eta_Lbl.Text = "Кол-во кадров фотоотчёта при каждой съёмке"
        '
        'Email
        '
        Me.Email.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Email.Controls.Add(Me.Прикр_Восст_звук_V)
        Me.Email.Controls.Add(Me.Прикр_Восст_Fn_V)
        Me.Email.Controls.Add(Me.Прикр_Конкр_звук_V)
        Me.Email.Controls.Add(Me.Прикр_Восст_карт_V)
        Me.Email.Controls.Add(Me.Прикр_Предв_звук_V)
        Me.Email.Controls.Add(Me.Прикр_Конкр_Fn_V)
        Me.Email.Controls.Add(Me.Label61)
        Me.Email.Controls.Add(Me.Прикр_Конкр_карт_V)
        Me.Email.Controls.Add(Me.Прикр_Предв_Fn_V)
        Me.Email.Controls.Add(Me.Прикр_Предв_карт_V)
        Me.Email.Controls.Add(Me.Об_email_в_отчёт_V)
        Me.Email.Controls.Add(Me.emВОССТзв_V)
        Me.Email.Controls.Add(Me.emНЕТзв_V)
        Me.Email.Controls.Add(Me.SSL_V)
        Me.Email.Controls.Add(Me.EmFnVosst_V)
        Me.Email.Controls.Add(Me.СвернутьEm_кн)
        Me.Email.Controls.Add(Me.ОбновитьНастрEm_кн)
        Me.Email.Controls.Add(Me.СохранитьНастрEm_кн)
        Me.Email.Controls.Add(Me.Sending_Box)
        Me.Email.Controls.Add(Me.ProgressEM)
        Me.Email.Controls.Add(Me.Label23)
        Me.Email.Controls.Add(Me.Порт)
        Me.Email.Controls.Add(Me.ОтКого)
        Me.Email.Controls.Add(Me.Пароль)
        Me.Email.Controls.Add(Me.ИмяУчЗаписи)
        Me.Email.Controls.Add(Me.ИмяСервера)
        Me.Email.Controls.Add(Me.Label19)
        Me.Email.Controls.Add(Me.Label20)
        Me.Email.Controls.Add(Me.Label21)
        Me.Email.Controls.Add(Me.Label22)
        Me.Email.Controls.Add(Me.ТемаEM_ТБ)
        Me.Email.Controls.Add(Me.СброситьЦветаEm_Кн)
        Me.Email.Controls.Add(Me.EM_По_Нисп)
        Me.Email.Controls.Add(Me.EM_С_Нисп)
        Me.Email.Controls.Add(Me.Label6)
        Me.Email.Controls.Add(Me.Label16)
        Me.Email.Controls.Add(Me.EMоттаял_V)
        Me.Email.Controls.Add(Me.EmFnProp_V)
        Me.Email.Controls.Add(Me.EMконкретно_V)
        Me.Email.Controls.Add(Me.Tabl_EM)
        Me.Email.Controls.Add(Me.ClearTableEM_кн)
        Me.Email.Controls.Add(Me.ТекстEM_ТБ)
        Me.Email.Controls.Add(Me.ЗнаковEm_Л)
        Me.Email.Controls.Add(Me.Табло_Em)
        Me.Email.Controls.Add(Me.ОтправитьEm_Кн)
        Me.Email.Controls.Add(Me.Label18)
        Me.Email.Location = New System.Drawing.Point(4, 22)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(794, 575)
        Me.Email.TabIndex = 4
        Me.Email.Text = "E-mail-уведомления"
        '
        'Прикр_Восст_звук_V
        '
        Me.Прикр_Восст_звук_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Восст_звук_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Восст_звук_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Восст_звук_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Восст_звук_V.Location = New System.Drawing.Point(640, 543)
        Me.Прикр_Восст_звук_V.Name = "Прикр_Восст_звук_V"
        Me.Прикр_Восст_звук_V.Size = New System.Drawing.Size(126, 28)
        Me.Прикр_Восст_звук_V.TabIndex = 669
        Me.Прикр_Восст_звук_V.Text = "восстановлении звука"
        Me.Прикр_Восст_звук_V.UseCompatibleTextRendering = True
        Me.Прикр_Восст_звук_V.UseVisualStyleBackColor = True
        '
        'Прикр_Восст_Fn_V
        '
        Me.Прикр_Восст_Fn_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Восст_Fn_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Восст_Fn_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Восст_Fn_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Восст_Fn_V.Location = New System.Drawing.Point(355, 549)
        Me.Прикр_Восст_Fn_V.Name = "Прикр_Восст_Fn_V"
        Me.Прикр_Восст_Fn_V.Size = New System.Drawing.Size(238, 22)
        Me.Прикр_Восст_Fn_V.TabIndex = 668
        Me.Прикр_Восст_Fn_V.Text = "восстановлении Fn"
        Me.Прикр_Восст_Fn_V.UseCompatibleTextRendering = True
        Me.Прикр_Восст_Fn_V.UseVisualStyleBackColor = True
        '
        'Прикр_Конкр_звук_V
        '
        Me.Прикр_Конкр_звук_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Конкр_звук_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Конкр_звук_V.Checked = True
        Me.Прикр_Конкр_звук_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Прикр_Конкр_звук_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Конкр_звук_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Конкр_звук_V.Location = New System.Drawing.Point(355, 509)
        Me.Прикр_Конкр_звук_V.Name = "Прикр_Конкр_звук_V"
        Me.Прикр_Конкр_звук_V.Size = New System.Drawing.Size(238, 22)
        Me.Прикр_Конкр_звук_V.TabIndex = 667
        Me.Прикр_Конкр_звук_V.Text = "конкретных сработках по звуку"
        Me.Прикр_Конкр_звук_V.UseCompatibleTextRendering = True
        Me.Прикр_Конкр_звук_V.UseVisualStyleBackColor = True
        '
        'Прикр_Восст_карт_V
        '
        Me.Прикр_Восст_карт_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Восст_карт_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Восст_карт_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Восст_карт_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Восст_карт_V.Location = New System.Drawing.Point(355, 529)
        Me.Прикр_Восст_карт_V.Name = "Прикр_Восст_карт_V"
        Me.Прикр_Восст_карт_V.Size = New System.Drawing.Size(238, 22)
        Me.Прикр_Восст_карт_V.TabIndex = 666
        Me.Прикр_Восст_карт_V.Text = "оттаянии картинки"
        Me.Прикр_Восст_карт_V.UseCompatibleTextRendering = True
        Me.Прикр_Восст_карт_V.UseVisualStyleBackColor = True
        '
        'Прикр_Предв_звук_V
        '
        Me.Прикр_Предв_звук_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Предв_звук_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Предв_звук_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Предв_звук_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Предв_звук_V.Location = New System.Drawing.Point(355, 488)
        Me.Прикр_Предв_звук_V.Name = "Прикр_Предв_звук_V"
        Me.Прикр_Предв_звук_V.Size = New System.Drawing.Size(238, 22)
        Me.Прикр_Предв_звук_V.TabIndex = 665
        Me.Прикр_Предв_звук_V.Text = "предварительных сработках по звуку"
        Me.Прикр_Предв_звук_V.UseCompatibleTextRendering = True
        Me.Прикр_Предв_звук_V.UseVisualStyleBackColor = True
        '
        'Прикр_Конкр_Fn_V
        '
        Me.Прикр_Конкр_Fn_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Конкр_Fn_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Конкр_Fn_V.Checked = True
        Me.Прикр_Конкр_Fn_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Прикр_Конкр_Fn_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Конкр_Fn_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Конкр_Fn_V.Location = New System.Drawing.Point(6, 549)
        Me.Прикр_Конкр_Fn_V.Name = "Прикр_Конкр_Fn_V"
        Me.Прикр_Конкр_Fn_V.Size = New System.Drawing.Size(310, 22)
        Me.Прикр_Конкр_Fn_V.TabIndex = 664
        Me.Прикр_Конкр_Fn_V.Text = "конкретных сработках по Fn"
        Me.Прикр_Конкр_Fn_V.UseCompatibleTextRendering = True
        Me.Прикр_Конкр_Fn_V.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.Control
        Me.Label61.Location = New System.Drawing.Point(317, 468)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(197, 16)
        Me.Label61.TabIndex = 663
        Me.Label61.Text = "ПРИКРЕПЛЯТЬ СКРИНЫ ПРИ:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Прикр_Конкр_карт_V
        '
        Me.Прикр_Конкр_карт_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Конкр_карт_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Конкр_карт_V.Checked = True
        Me.Прикр_Конкр_карт_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Прикр_Конкр_карт_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Конкр_карт_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Конкр_карт_V.Location = New System.Drawing.Point(6, 509)
        Me.Прикр_Конкр_карт_V.Name = "Прикр_Конкр_карт_V"
        Me.Прикр_Конкр_карт_V.Size = New System.Drawing.Size(310, 22)
        Me.Прикр_Конкр_карт_V.TabIndex = 662
        Me.Прикр_Конкр_карт_V.Text = "конкретных сработках по замиранию картинки"
        Me.Прикр_Конкр_карт_V.UseCompatibleTextRendering = True
        Me.Прикр_Конкр_карт_V.UseVisualStyleBackColor = True
        '
        'Прикр_Предв_Fn_V
        '
        Me.Прикр_Предв_Fn_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Предв_Fn_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Предв_Fn_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Предв_Fn_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Предв_Fn_V.Location = New System.Drawing.Point(6, 529)
        Me.Прикр_Предв_Fn_V.Name = "Прикр_Предв_Fn_V"
        Me.Прикр_Предв_Fn_V.Size = New System.Drawing.Size(310, 22)
        Me.Прикр_Предв_Fn_V.TabIndex = 661
        Me.Прикр_Предв_Fn_V.Text = "предварительных сработках по Fn"
        Me.Прикр_Предв_Fn_V.UseCompatibleTextRendering = True
        Me.Прикр_Предв_Fn_V.UseVisualStyleBackColor = True
        '
        'Прикр_Предв_карт_V
        '
        Me.Прикр_Предв_карт_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Прикр_Предв_карт_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Прикр_Предв_карт_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Прикр_Предв_карт_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Прикр_Предв_карт_V.Location = New System.Drawing.Point(6, 488)
        Me.Прикр_Предв_карт_V.Name = "Прикр_Предв_карт_V"
        Me.Прикр_Предв_карт_V.Size = New System.Drawing.Size(310, 22)
        Me.Прикр_Предв_карт_V.TabIndex = 660
        Me.Прикр_Предв_карт_V.Text = "предварительных сработках по замиранию картинки"
        Me.Прикр_Предв_карт_V.UseCompatibleTextRendering = True
        Me.Прикр_Предв_карт_V.UseVisualStyleBackColor = True
        '
        'Об_email_в_отчёт_V
        '
        Me.Об_email_в_отчёт_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Об_email_в_отчёт_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Об_email_в_отчёт_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Об_email_в_отчёт_V.ForeColor = System.Drawing.SystemColors.Control
        Me.Об_email_в_отчёт_V.Location = New System.Drawing.Point(6, 423)
        Me.Об_email_в_отчёт_V.Name = "Об_email_в_отчёт_V"
        Me.Об_email_в_отчёт_V.Size = New System.Drawing.Size(409, 30)
        Me.Об_email_в_отчёт_V.TabIndex = 659
        Me.Об_email_в_отчёт_V.Text = "Записывать в отчёт сообщения об удачных/неудачных отправках e-mail"
        Me.Об_email_в_отчёт_V.UseCompatibleTextRendering = True
        Me.Об_email_в_отчёт_V.UseVisualStyleBackColor = True
        '
        'emВОССТзв_V
        '
        Me.emВОССТзв_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.emВОССТзв_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.emВОССТзв_V.ForeColor = System.Drawing.SystemColors.Control
        Me.emВОССТзв_V.Location = New System.Drawing.Point(533, 432)
        Me.emВОССТзв_V.Name = "emВОССТзв_V"
        Me.emВОССТзв_V.Size = New System.Drawing.Size(233, 22)
        Me.emВОССТзв_V.TabIndex = 658
        Me.emВОССТзв_V.Text = "о восстановл. звука"
        Me.emВОССТзв_V.UseCompatibleTextRendering = True
        Me.emВОССТзв_V.UseVisualStyleBackColor = True
        '
        'emНЕТзв_V
        '
        Me.emНЕТзв_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.emНЕТзв_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.emНЕТзв_V.ForeColor = System.Drawing.SystemColors.Control
        Me.emНЕТзв_V.Location = New System.Drawing.Point(533, 414)
        Me.emНЕТзв_V.Name = "emНЕТзв_V"
        Me.emНЕТзв_V.Size = New System.Drawing.Size(233, 22)
        Me.emНЕТзв_V.TabIndex = 657
        Me.emНЕТзв_V.Text = "об отсутствии звука"
        Me.emНЕТзв_V.UseCompatibleTextRendering = True
        Me.emНЕТзв_V.UseVisualStyleBackColor = True
        '
        'SSL_V
        '
        Me.SSL_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSL_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SSL_V.Checked = True
        Me.SSL_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SSL_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SSL_V.ForeColor = System.Drawing.SystemColors.Control
        Me.SSL_V.Location = New System.Drawing.Point(713, 180)
        Me.SSL_V.Name = "SSL_V"
        Me.SSL_V.Size = New System.Drawing.Size(53, 22)
        Me.SSL_V.TabIndex = 499
        Me.SSL_V.Text = "SSL"
        Me.SSL_V.UseCompatibleTextRendering = True
        Me.SSL_V.UseVisualStyleBackColor = True
        '
        'EmFnVosst_V
        '
        Me.EmFnVosst_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EmFnVosst_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmFnVosst_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.EmFnVosst_V.ForeColor = System.Drawing.SystemColors.Control
        Me.EmFnVosst_V.Location = New System.Drawing.Point(533, 391)
        Me.EmFnVosst_V.Name = "EmFnVosst_V"
        Me.EmFnVosst_V.Size = New System.Drawing.Size(233, 22)
        Me.EmFnVosst_V.TabIndex = 498
        Me.EmFnVosst_V.Text = "о восстановлении Fn"
        Me.EmFnVosst_V.UseCompatibleTextRendering = True
        Me.EmFnVosst_V.UseVisualStyleBackColor = True
        '
        'СвернутьEm_кн
        '
        Me.СвернутьEm_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СвернутьEm_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СвернутьEm_кн.BackgroundImage = CType(resources.GetObject("СвернутьEm_кн.BackgroundImage"), System.Drawing.Image)
        Me.СвернутьEm_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СвернутьEm_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СвернутьEm_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СвернутьEm_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СвернутьEm_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СвернутьEm_кн.Image = CType(resources.GetObject("СвернутьEm_кн.Image"), System.Drawing.Image)
        Me.СвернутьEm_кн.Location = New System.Drawing.Point(764, 3)
        Me.СвернутьEm_кн.Name = "СвернутьEm_кн"
        Me.СвернутьEm_кн.Size = New System.Drawing.Size(27, 25)
        Me.СвернутьEm_кн.TabIndex = 468
        Me.СвернутьEm_кн.UseVisualStyleBackColor = False
        '
        'ОбновитьНастрEm_кн
        '
        Me.ОбновитьНастрEm_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьНастрEm_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьНастрEm_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрEm_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьНастрEm_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьНастрEm_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьНастрEm_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьНастрEm_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьНастрEm_кн.Image = CType(resources.GetObject("ОбновитьНастрEm_кн.Image"), System.Drawing.Image)
        Me.ОбновитьНастрEm_кн.Location = New System.Drawing.Point(712, 3)
        Me.ОбновитьНастрEm_кн.Name = "ОбновитьНастрEm_кн"
        Me.ОбновитьНастрEm_кн.Size = New System.Drawing.Size(27, 25)
        Me.ОбновитьНастрEm_кн.TabIndex = 467
        Me.ОбновитьНастрEm_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьНастрEm_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастрEm_кн
        '
        Me.СохранитьНастрEm_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СохранитьНастрEm_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастрEm_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрEm_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастрEm_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастрEm_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастрEm_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастрEm_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастрEm_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастрEm_кн.Image = CType(resources.GetObject("СохранитьНастрEm_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастрEm_кн.Location = New System.Drawing.Point(738, 3)
        Me.СохранитьНастрEm_кн.Name = "СохранитьНастрEm_кн"
        Me.СохранитьНастрEm_кн.Size = New System.Drawing.Size(27, 25)
        Me.СохранитьНастрEm_кн.TabIndex = 466
        Me.СохранитьНастрEm_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СохранитьНастрEm_кн.UseVisualStyleBackColor = False
        '
        'Sending_Box
        '
        Me.Sending_Box.AutoSize = True
        Me.Sending_Box.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Sending_Box.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Sending_Box.Location = New System.Drawing.Point(2, 4)
        Me.Sending_Box.Name = "Sending_Box"
        Me.Sending_Box.Size = New System.Drawing.Size(92, 20)
        Me.Sending_Box.TabIndex = 497
        Me.Sending_Box.Text = "Идёт отправка"
        Me.Sending_Box.Visible = False
        '
        'ProgressEM
        '
        Me.ProgressEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressEM.Location = New System.Drawing.Point(121, 5)
        Me.ProgressEM.MarqueeAnimationSpeed = 16
        Me.ProgressEM.Name = "ProgressEM"
        Me.ProgressEM.Size = New System.Drawing.Size(294, 20)
        Me.ProgressEM.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressEM.TabIndex = 496
        Me.ProgressEM.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.Control
        Me.Label23.Location = New System.Drawing.Point(533, 183)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 16)
        Me.Label23.TabIndex = 495
        Me.Label23.Text = "Порт"
        '
        'Порт
        '
        Me.Порт.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Порт.BackColor = System.Drawing.SystemColors.Control
        Me.Порт.Location = New System.Drawing.Point(640, 180)
        Me.Порт.Name = "Порт"
        Me.Порт.Size = New System.Drawing.Size(51, 20)
        Me.Порт.TabIndex = 494
        Me.Порт.Text = "25"
        '
        'ОтКого
        '
        Me.ОтКого.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОтКого.BackColor = System.Drawing.SystemColors.Control
        Me.ОтКого.Location = New System.Drawing.Point(640, 258)
        Me.ОтКого.Name = "ОтКого"
        Me.ОтКого.Size = New System.Drawing.Size(152, 20)
        Me.ОтКого.TabIndex = 491
        Me.ОтКого.Text = "notify@mailbox.example"
        '
        'Пароль
        '
        Me.Пароль.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Пароль.BackColor = System.Drawing.SystemColors.Control
        Me.Пароль.Location = New System.Drawing.Point(640, 284)
        Me.Пароль.Name = "Пароль"
        Me.Пароль.Size = New System.Drawing.Size(152, 20)
        Me.Пароль.TabIndex = 490
        Me.Пароль.Text = "PASSWORD_PLACEHOLDER"
        '
        'ИмяУчЗаписи
        '
        Me.ИмяУчЗаписи.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ИмяУчЗаписи.BackColor = System.Drawing.SystemColors.Control
        Me.ИмяУчЗаписи.Location = New System.Drawing.Point(640, 232)
        Me.ИмяУчЗаписи.Name = "ИмяУчЗаписи"
        Me.ИмяУчЗаписи.Size = New System.Drawing.Size(152, 20)
        Me.ИмяУчЗаписи.TabIndex = 488
        Me.ИмяУчЗаписи.Text = "notify@mailbox.example"
        '
        'ИмяСервера
        '
        Me.ИмяСервера.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ИмяСервера.BackColor = System.Drawing.SystemColors.Control
        Me.ИмяСервера.Location = New System.Drawing.Point(640, 206)
        Me.ИмяСервера.Name = "ИмяСервера"
        Me.ИмяСервера.Size = New System.Drawing.Size(152, 20)
        Me.ИмяСервера.TabIndex = 485
        Me.ИмяСервера.Text = "smtp.mail.ru"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(533, 259)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 16)
        Me.Label19.TabIndex = 492
        Me.Label19.Text = "Адрес эл.почты"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Control
        Me.Label20.Location = New System.Drawing.Point(533, 285)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 16)
        Me.Label20.TabIndex = 489
        Me.Label20.Text = "Пароль"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Control
        Me.Label21.Location = New System.Drawing.Point(533, 233)
    End Sub
End Class
