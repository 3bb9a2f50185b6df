Partial Class Настр
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Настр))
        ТекстСМС_ТБ.Name = "ТекстСМС_ТБ"
        ТекстСМС_ТБ.Size = New System.Drawing.Size(343, 55)
        ТекстСМС_ТБ.TabIndex = 452
        ТекстСМС_ТБ.Text = "Текст сообщения для отправки СМС вручную"
        ТекстСМС_ТБ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' Знаков_Л
        ' 
        Знаков_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Знаков_Л.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Знаков_Л.ForeColor = System.Drawing.SystemColors.Control
        Знаков_Л.Location = New System.Drawing.Point(139, 193)
        Знаков_Л.Name = "Знаков_Л"
        Знаков_Л.Size = New System.Drawing.Size(69, 23)
        Знаков_Л.TabIndex = 451
        Знаков_Л.Text = "00/70"
        Знаков_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' ТекущийБаланс_Л
        ' 
        ТекущийБаланс_Л.AutoSize = True
        ТекущийБаланс_Л.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        ТекущийБаланс_Л.ForeColor = System.Drawing.SystemColors.Control
        ТекущийБаланс_Л.Location = New System.Drawing.Point(0, 5)
        ТекущийБаланс_Л.Name = "ТекущийБаланс_Л"
        ТекущийБаланс_Л.Size = New System.Drawing.Size(106, 16)
        ТекущийБаланс_Л.TabIndex = 449
        ТекущийБаланс_Л.Text = "Текущий баланс"
        ТекущийБаланс_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Табло_СМС_eeee
        ' 
        Табло_СМС_eeee.Cursor = System.Windows.Forms.Cursors.Hand
        Табло_СМС_eeee.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Табло_СМС_eeee.ForeColor = System.Drawing.Color.FromArgb(CByte(0), CByte(192), CByte(0))
        Табло_СМС_eeee.Location = New System.Drawing.Point(184, 1)
        Табло_СМС_eeee.Name = "Табло_СМС_eeee"
        Табло_СМС_eeee.Size = New System.Drawing.Size(408, 58)
        Табло_СМС_eeee.TabIndex = 446
        Табло_СМС_eeee.Text = "Табло"
        Табло_СМС_eeee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' ОтправитьСМС_Кн
        ' 
        ОтправитьСМС_Кн.BackgroundImage = CType(resources.GetObject("ОтправитьСМС_Кн.BackgroundImage"), System.Drawing.Image)
        ОтправитьСМС_Кн.Cursor = System.Windows.Forms.Cursors.Hand
        ОтправитьСМС_Кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        ОтправитьСМС_Кн.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        ОтправитьСМС_Кн.ForeColor = System.Drawing.SystemColors.Control
        ОтправитьСМС_Кн.Location = New System.Drawing.Point(353, 191)
        ОтправитьСМС_Кн.Name = "ОтправитьСМС_Кн"
        ОтправитьСМС_Кн.Size = New System.Drawing.Size(110, 24)
        ОтправитьСМС_Кн.TabIndex = 445
        ОтправитьСМС_Кн.Text = "Отправить СМС"
        ОтправитьСМС_Кн.UseVisualStyleBackColor = True
        ' 
        ' СвернутьСМС_кн
        ' 
        СвернутьСМС_кн.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        СвернутьСМС_кн.BackgroundImage = CType(resources.GetObject("СвернутьСМС_кн.BackgroundImage"), System.Drawing.Image)
        СвернутьСМС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СвернутьСМС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СвернутьСМС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СвернутьСМС_кн.Font = New System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СвернутьСМС_кн.ForeColor = System.Drawing.Color.Gainsboro
        СвернутьСМС_кн.Image = CType(resources.GetObject("СвернутьСМС_кн.Image"), System.Drawing.Image)
        СвернутьСМС_кн.Location = New System.Drawing.Point(650, 3)
        СвернутьСМС_кн.Name = "СвернутьСМС_кн"
        СвернутьСМС_кн.Size = New System.Drawing.Size(27, 25)
        СвернутьСМС_кн.TabIndex = 444
        СвернутьСМС_кн.UseVisualStyleBackColor = False
        ' 
        ' ОбновитьНастрСМС_кн
        ' 
        ОбновитьНастрСМС_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        ОбновитьНастрСМС_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрСМС_кн.BackgroundImage"), System.Drawing.Image)
        ОбновитьНастрСМС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ОбновитьНастрСМС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        ОбновитьНастрСМС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        ОбновитьНастрСМС_кн.ForeColor = System.Drawing.Color.Gainsboro
        ОбновитьНастрСМС_кн.Image = CType(resources.GetObject("ОбновитьНастрСМС_кн.Image"), System.Drawing.Image)
        ОбновитьНастрСМС_кн.Location = New System.Drawing.Point(598, 3)
        ОбновитьНастрСМС_кн.Name = "ОбновитьНастрСМС_кн"
        ОбновитьНастрСМС_кн.Size = New System.Drawing.Size(27, 25)
        ОбновитьНастрСМС_кн.TabIndex = 443
        ОбновитьНастрСМС_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ОбновитьНастрСМС_кн.UseVisualStyleBackColor = False
        ' 
        ' СохранитьНастрСМС_кн
        ' 
        СохранитьНастрСМС_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        СохранитьНастрСМС_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрСМС_кн.BackgroundImage"), System.Drawing.Image)
        СохранитьНастрСМС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СохранитьНастрСМС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СохранитьНастрСМС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СохранитьНастрСМС_кн.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СохранитьНастрСМС_кн.ForeColor = System.Drawing.Color.Gainsboro
        СохранитьНастрСМС_кн.Image = CType(resources.GetObject("СохранитьНастрСМС_кн.Image"), System.Drawing.Image)
        СохранитьНастрСМС_кн.Location = New System.Drawing.Point(624, 3)
        СохранитьНастрСМС_кн.Name = "СохранитьНастрСМС_кн"
        СохранитьНастрСМС_кн.Size = New System.Drawing.Size(27, 25)
        СохранитьНастрСМС_кн.TabIndex = 442
        СохранитьНастрСМС_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        СохранитьНастрСМС_кн.UseVisualStyleBackColor = False
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Label17.ForeColor = System.Drawing.SystemColors.Control
        Label17.Location = New System.Drawing.Point(466, 195)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(214, 16)
        Label17.TabIndex = 460
        Label17.Text = "ОТПРАВЛЯТЬ СМС-уведомления:"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(Full_CMC_T4k)
        GroupBox1.Controls.Add(Short_CMC_T4k)
        GroupBox1.Location = New System.Drawing.Point(0, 367)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(679, 74)
        GroupBox1.TabIndex = 508
        GroupBox1.TabStop = False
        ' 
        ' Full_CMC_T4k
        ' 
        Full_CMC_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Full_CMC_T4k.Font = New System.Drawing.Font("Arial", 9.75F)
        Full_CMC_T4k.ForeColor = System.Drawing.SystemColors.Control
        Full_CMC_T4k.Location = New System.Drawing.Point(6, 17)
        Full_CMC_T4k.Name = "Full_CMC_T4k"
        Full_CMC_T4k.Size = New System.Drawing.Size(191, 20)
        Full_CMC_T4k.TabIndex = 504
        Full_CMC_T4k.Text = "Полное   СМС-сообщение"
        Full_CMC_T4k.UseVisualStyleBackColor = True
        ' 
        ' Short_CMC_T4k
        ' 
        Short_CMC_T4k.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Short_CMC_T4k.Checked = True
        Short_CMC_T4k.Font = New System.Drawing.Font("Arial", 9.75F)
        Short_CMC_T4k.ForeColor = System.Drawing.SystemColors.Control
        Short_CMC_T4k.Location = New System.Drawing.Point(6, 48)
        Short_CMC_T4k.Name = "Short_CMC_T4k"
        Short_CMC_T4k.Size = New System.Drawing.Size(191, 20)
        Short_CMC_T4k.TabIndex = 505
        Short_CMC_T4k.TabStop = True
        Short_CMC_T4k.Text = "Короткое СМС-сообщение"
        Short_CMC_T4k.UseVisualStyleBackColor = True
        ' 
        ' СМС_http
        ' 
        СМС_http.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        СМС_http.Controls.Add(Transliter_HTTP_V)
        СМС_http.Controls.Add(TextBox5)
        СМС_http.Controls.Add(TextBox3)
        СМС_http.Controls.Add(CMCpause_CB)
        СМС_http.Controls.Add(CMCpause_lbl)
        СМС_http.Controls.Add(Label39)
        СМС_http.Controls.Add(Label38)
        СМС_http.Controls.Add(Label37)
        СМС_http.Controls.Add(ВстроенныйБраузер_V)
        СМС_http.Controls.Add(ВнешнийБраузер_V)
        СМС_http.Controls.Add(Браузер_ТБ)
        СМС_http.Controls.Add(Browserrrr_lbl)
        СМС_http.Controls.Add(http_сервер_ТБ)
        СМС_http.Controls.Add(TextBox4)
        СМС_http.Controls.Add(СвернутьHTTP_кн)
        СМС_http.Controls.Add(ОбновитьНастрHTTP_кн)
        СМС_http.Controls.Add(СохранитьНастрHTTP_кн)
        СМС_http.Controls.Add(Full_http_ТБ)
        СМС_http.Controls.Add(WebBrowserr)
        СМС_http.Controls.Add(Табло_СМС_http)
        СМС_http.Controls.Add(ПВ_ТБ)
        СМС_http.Controls.Add(Browser_lbl)
        СМС_http.Controls.Add(ПB_лбл)
        СМС_http.Location = New System.Drawing.Point(4, 22)
        СМС_http.Name = "СМС_http"
        СМС_http.Size = New System.Drawing.Size(794, 575)
        СМС_http.TabIndex = 6
        СМС_http.Text = "http-шлюз"
        ' 
        ' Transliter_HTTP_V
        ' 
        Transliter_HTTP_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Transliter_HTTP_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Transliter_HTTP_V.Checked = True
        Transliter_HTTP_V.CheckState = System.Windows.Forms.CheckState.Checked
        Transliter_HTTP_V.Cursor = System.Windows.Forms.Cursors.Hand
        Transliter_HTTP_V.Font = New System.Drawing.Font("Arial", 9F)
        Transliter_HTTP_V.ForeColor = System.Drawing.SystemColors.Control
        Transliter_HTTP_V.Location = New System.Drawing.Point(551, 367)
        Transliter_HTTP_V.Name = "Transliter_HTTP_V"
        Transliter_HTTP_V.Size = New System.Drawing.Size(240, 24)
        Transliter_HTTP_V.TabIndex = 626
        Transliter_HTTP_V.Text = "Транслитерировать сообщения"
        Transliter_HTTP_V.UseVisualStyleBackColor = True
        ' 
        ' TextBox5
        ' 
        TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        TextBox5.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        TextBox5.Font = New System.Drawing.Font("Arial", 9F)
        TextBox5.ForeColor = System.Drawing.Color.DarkGray
        TextBox5.Location = New System.Drawing.Point(6, 327)
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New System.Drawing.Size(58, 14)
        TextBox5.TabIndex = 520
        TextBox5.Text = "Пример:"
        ' 
        ' TextBox3
        ' 
        TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        TextBox3.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        TextBox3.Font = New System.Drawing.Font("Arial", 9F)
        TextBox3.ForeColor = System.Drawing.Color.DarkGray
        TextBox3.Location = New System.Drawing.Point(124, 327)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(252, 14)
        TextBox3.TabIndex = 519
        TextBox3.Text = "http://crm.company.ru/send/mts.php"
        ' 
        ' CMCpause_CB
        ' 
        CMCpause_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CMCpause_CB.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        CMCpause_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CMCpause_CB.ForeColor = System.Drawing.SystemColors.Control
        CMCpause_CB.FormattingEnabled = True
        CMCpause_CB.Items.AddRange(New Object() {"0", "0.2", "0.4", "0.6", "0.8", "1", "1.2", "1.4", "1.6", "1.8", "2", "2.2", "2.4", "2.6", "2.8", "3", "3.2", "3.4", "3.6", "3.8", "4", "4.2", "4.6", "5", "5.2", "5.6", "6", "8"})
        CMCpause_CB.Location = New System.Drawing.Point(738, 468)
        CMCpause_CB.Name = "CMCpause_CB"
        CMCpause_CB.Size = New System.Drawing.Size(53, 21)
        CMCpause_CB.TabIndex = 518
        CMCpause_CB.Text = "2"
        ' 
        ' CMCpause_lbl
        ' 
        CMCpause_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CMCpause_lbl.Font = New System.Drawing.Font("Arial", 9F)
        CMCpause_lbl.ForeColor = System.Drawing.SystemColors.Control
        CMCpause_lbl.Location = New System.Drawing.Point(557, 463)
        CMCpause_lbl.Name = "CMCpause_lbl"
        CMCpause_lbl.Size = New System.Drawing.Size(182, 38)
        CMCpause_lbl.TabIndex = 517
        CMCpause_lbl.Text = "Пауза для оправки СМС через внешний браузер, с:"
        ' 
        ' Label39
        ' 
        Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label39.BackColor = System.Drawing.Color.Transparent
        Label39.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Label39.ForeColor = System.Drawing.Color.DarkGray
        Label39.Location = New System.Drawing.Point(149, 428)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(528, 28)
        Label39.TabIndex = 516
        Label39.Text = "Работает быстро и чётко, но требуется транслитерация на английский исходного русского текста."
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label38
        ' 
        Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label38.BackColor = System.Drawing.Color.Transparent
        Label38.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Label38.ForeColor = System.Drawing.Color.DarkGray
        Label38.Location = New System.Drawing.Point(149, 408)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(528, 28)
        Label38.TabIndex = 515
        Label38.Text = "Транслитерации и перекодировки текста не требуется, но имеется множество других минусов."
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label37
        ' 
        Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Arial", 9F)
        Label37.ForeColor = System.Drawing.SystemColors.Control
        Label37.Location = New System.Drawing.Point(3, 393)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(140, 15)
        Label37.TabIndex = 514
        Label37.Text = "Отправлять СМС через"
        ' 
        ' ВстроенныйБраузер_V
        ' 
        ВстроенныйБраузер_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ВстроенныйБраузер_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        ВстроенныйБраузер_V.Checked = True
        ВстроенныйБраузер_V.Cursor = System.Windows.Forms.Cursors.Hand
        ВстроенныйБраузер_V.Font = New System.Drawing.Font("Arial", 8.25F)
        ВстроенныйБраузер_V.ForeColor = System.Drawing.SystemColors.Control
        ВстроенныйБраузер_V.Location = New System.Drawing.Point(3, 432)
        ВстроенныйБраузер_V.Name = "ВстроенныйБраузер_V"
        ВстроенныйБраузер_V.Size = New System.Drawing.Size(140, 18)
        ВстроенныйБраузер_V.TabIndex = 513
        ВстроенныйБраузер_V.TabStop = True
        ВстроенныйБраузер_V.Text = "Встроенный браузер"
        ВстроенныйБраузер_V.UseVisualStyleBackColor = True
        ' 
        ' ВнешнийБраузер_V
        ' 
        ВнешнийБраузер_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ВнешнийБраузер_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        ВнешнийБраузер_V.Cursor = System.Windows.Forms.Cursors.Hand
        ВнешнийБраузер_V.Font = New System.Drawing.Font("Arial", 8.25F)
        ВнешнийБраузер_V.ForeColor = System.Drawing.SystemColors.Control
        ВнешнийБраузер_V.Location = New System.Drawing.Point(3, 413)
        ВнешнийБраузер_V.Name = "ВнешнийБраузер_V"
        ВнешнийБраузер_V.Size = New System.Drawing.Size(140, 18)
        ВнешнийБраузер_V.TabIndex = 512
        ВнешнийБраузер_V.Text = "Внешний браузер"
        ВнешнийБраузер_V.UseVisualStyleBackColor = True
        ' 
        ' Браузер_ТБ
        ' 
        Браузер_ТБ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Браузер_ТБ.BackColor = System.Drawing.SystemColors.Control
        Браузер_ТБ.Font = New System.Drawing.Font("Arial", 9F)
        Браузер_ТБ.ForeColor = System.Drawing.Color.Black
        Браузер_ТБ.Location = New System.Drawing.Point(121, 465)
        Браузер_ТБ.Name = "Браузер_ТБ"
        Браузер_ТБ.Size = New System.Drawing.Size(255, 21)
        Браузер_ТБ.TabIndex = 489
        Браузер_ТБ.Text = "chrome.exe"
        ' 
        ' Browserrrr_lbl
        ' 
        Browserrrr_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Browserrrr_lbl.Font = New System.Drawing.Font("Arial", 9F)
        Browserrrr_lbl.ForeColor = System.Drawing.SystemColors.Control
        Browserrrr_lbl.Location = New System.Drawing.Point(3, 486)
        Browserrrr_lbl.Name = "Browserrrr_lbl"
        Browserrrr_lbl.Size = New System.Drawing.Size(393, 20)
        Browserrrr_lbl.TabIndex = 511
        Browserrrr_lbl.Text = "через который будут отправляться СМС. Например,  chrome.exe ."
        ' 
        ' http_сервер_ТБ
        ' 
        http_сервер_ТБ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        http_сервер_ТБ.BackColor = System.Drawing.SystemColors.Control
        http_сервер_ТБ.Font = New System.Drawing.Font("Arial", 9F)
        http_сервер_ТБ.ForeColor = System.Drawing.Color.Black
        http_сервер_ТБ.Location = New System.Drawing.Point(121, 342)
        http_сервер_ТБ.Name = "http_сервер_ТБ"
        http_сервер_ТБ.Size = New System.Drawing.Size(255, 21)
        http_сервер_ТБ.TabIndex = 0
        http_сервер_ТБ.Text = "http://crm.company.ru/send/mts.php"
        ' 
        ' TextBox4
        ' 
        TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        TextBox4.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        TextBox4.Font = New System.Drawing.Font("Arial", 9F)
        TextBox4.ForeColor = System.Drawing.SystemColors.Control
        TextBox4.Location = New System.Drawing.Point(6, 411)
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New System.Drawing.Size(58, 14)
        TextBox4.TabIndex = 510
        TextBox4.Text = "http-шлюз:"
        ' 
        ' СвернутьHTTP_кн
        ' 
        СвернутьHTTP_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        СвернутьHTTP_кн.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        СвернутьHTTP_кн.BackgroundImage = CType(resources.GetObject("СвернутьHTTP_кн.BackgroundImage"), System.Drawing.Image)
        СвернутьHTTP_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СвернутьHTTP_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СвернутьHTTP_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СвернутьHTTP_кн.Font = New System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СвернутьHTTP_кн.ForeColor = System.Drawing.Color.Gainsboro
        СвернутьHTTP_кн.Image = CType(resources.GetObject("СвернутьHTTP_кн.Image"), System.Drawing.Image)
        СвернутьHTTP_кн.Location = New System.Drawing.Point(764, 3)
        СвернутьHTTP_кн.Name = "СвернутьHTTP_кн"
        СвернутьHTTP_кн.Size = New System.Drawing.Size(27, 25)
        СвернутьHTTP_кн.TabIndex = 509
        СвернутьHTTP_кн.UseVisualStyleBackColor = False
        ' 
        ' ОбновитьНастрHTTP_кн
        ' 
        ОбновитьНастрHTTP_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ОбновитьНастрHTTP_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        ОбновитьНастрHTTP_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрHTTP_кн.BackgroundImage"), System.Drawing.Image)
        ОбновитьНастрHTTP_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ОбновитьНастрHTTP_кн.Cursor = System.Windows.Forms.Cursors.Hand
        ОбновитьНастрHTTP_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        ОбновитьНастрHTTP_кн.ForeColor = System.Drawing.Color.Gainsboro
        ОбновитьНастрHTTP_кн.Image = CType(resources.GetObject("ОбновитьНастрHTTP_кн.Image"), System.Drawing.Image)
        ОбновитьНастрHTTP_кн.Location = New System.Drawing.Point(712, 3)
        ОбновитьНастрHTTP_кн.Name = "ОбновитьНастрHTTP_кн"
        ОбновитьНастрHTTP_кн.Size = New System.Drawing.Size(27, 25)
        ОбновитьНастрHTTP_кн.TabIndex = 508
        ОбновитьНастрHTTP_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ОбновитьНастрHTTP_кн.UseVisualStyleBackColor = False
        ' 
        ' СохранитьНастрHTTP_кн
        ' 
        СохранитьНастрHTTP_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        СохранитьНастрHTTP_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        СохранитьНастрHTTP_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрHTTP_кн.BackgroundImage"), System.Drawing.Image)
        СохранитьНастрHTTP_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СохранитьНастрHTTP_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СохранитьНастрHTTP_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СохранитьНастрHTTP_кн.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СохранитьНастрHTTP_кн.ForeColor = System.Drawing.Color.Gainsboro
        СохранитьНастрHTTP_кн.Image = CType(resources.GetObject("СохранитьНастрHTTP_кн.Image"), System.Drawing.Image)
        СохранитьНастрHTTP_кн.Location = New System.Drawing.Point(738, 3)
        СохранитьНастрHTTP_кн.Name = "СохранитьНастрHTTP_кн"
        СохранитьНастрHTTP_кн.Size = New System.Drawing.Size(27, 25)
        СохранитьНастрHTTP_кн.TabIndex = 507
        СохранитьНастрHTTP_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        СохранитьНастрHTTP_кн.UseVisualStyleBackColor = False
        ' 
        ' Full_http_ТБ
        ' 
        Full_http_ТБ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Full_http_ТБ.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        Full_http_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Full_http_ТБ.Font = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Full_http_ТБ.ForeColor = System.Drawing.SystemColors.Control
        Full_http_ТБ.Location = New System.Drawing.Point(3, 291)
        Full_http_ТБ.Multiline = True
        Full_http_ТБ.Name = "Full_http_ТБ"
        Full_http_ТБ.Size = New System.Drawing.Size(788, 32)
        Full_http_ТБ.TabIndex = 506
        Full_http_ТБ.Text = "http://crm.sms-gateway.example/send/mts.php?text=Проба отправки СМС&phone=70000000000" &
            "&key=YOUR_API_KEY"
        Full_http_ТБ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' WebBrowserr
        ' 
        WebBrowserr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        WebBrowserr.Location = New System.Drawing.Point(3, 68)
        WebBrowserr.MinimumSize = New System.Drawing.Size(20, 20)
        WebBrowserr.Name = "WebBrowserr"
        WebBrowserr.Size = New System.Drawing.Size(788, 98)
        WebBrowserr.TabIndex = 503
        WebBrowserr.Visible = False
        ' 
        ' Табло_СМС_http
        ' 
        Табло_СМС_http.Cursor = System.Windows.Forms.Cursors.Hand
        Табло_СМС_http.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        Табло_СМС_http.ForeColor = System.Drawing.Color.FromArgb(CByte(0), CByte(192), CByte(0))
        Табло_СМС_http.Location = New System.Drawing.Point(3, 3)
        Табло_СМС_http.Name = "Табло_СМС_http"
        Табло_СМС_http.Size = New System.Drawing.Size(693, 59)
        Табло_СМС_http.TabIndex = 502
        Табло_СМС_http.Text = "Табло"
        Табло_СМС_http.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' ПВ_ТБ
        ' 
        ПВ_ТБ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ПВ_ТБ.BackColor = System.Drawing.SystemColors.Control
        ПВ_ТБ.Font = New System.Drawing.Font("Arial", 9F)
        ПВ_ТБ.ForeColor = System.Drawing.Color.Black
        ПВ_ТБ.Location = New System.Drawing.Point(557, 340)
        ПВ_ТБ.MaxLength = 32
        ПВ_ТБ.Name = "ПВ_ТБ"
        ПВ_ТБ.PasswordChar = "•"c
        ПВ_ТБ.Size = New System.Drawing.Size(234, 21)
        ПВ_ТБ.TabIndex = 489
        ПВ_ТБ.Text = ""
        ПВ_ТБ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' 
        ' Browser_lbl
        ' 
        Browser_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Browser_lbl.Font = New System.Drawing.Font("Arial", 9F)
        Browser_lbl.ForeColor = System.Drawing.SystemColors.Control
        Browser_lbl.Location = New System.Drawing.Point(3, 468)
        Browser_lbl.Name = "Browser_lbl"
        Browser_lbl.Size = New System.Drawing.Size(112, 20)
        Browser_lbl.TabIndex = 490
        Browser_lbl.Text = "Внешний браузер,"
        ' 
        ' ПB_лбл
        ' 
        ПB_лбл.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ПB_лбл.AutoSize = True
        ПB_лбл.Font = New System.Drawing.Font("Arial", 9F)
        ПB_лбл.ForeColor = System.Drawing.SystemColors.Control
        ПB_лбл.Location = New System.Drawing.Point(561, 322)
        ПB_лбл.Name = "ПB_лбл"
        ПB_лбл.Size = New System.Drawing.Size(135, 15)
        ПB_лбл.TabIndex = 490
        ПB_лбл.Text = "Пароль к http-серверу:"
        ' 
        ' USB_modem
        ' 
        USB_modem.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        USB_modem.Controls.Add(Label58)
        USB_modem.Controls.Add(Label59)
        USB_modem.Controls.Add(Port_CB)
        USB_modem.Controls.Add(Potok_CB)
        USB_modem.Controls.Add(Podskazki_V)
        USB_modem.Controls.Add(GL_bttn)
        USB_modem.Controls.Add(Transliter_USB_V)
        USB_modem.Controls.Add(RefreshPorts_bttn)
        USB_modem.Controls.Add(ClosePort_кн)
        USB_modem.Controls.Add(Connect_bttn)
        USB_modem.Controls.Add(Tablo_USB)
        USB_modem.Controls.Add(СвернутьUSB_кн)
        USB_modem.Controls.Add(ОбновитьНастрUSB_кн)
        USB_modem.Controls.Add(СохранитьНастрUSB_кн)
        USB_modem.Controls.Add(Potok_lbl)
        USB_modem.Controls.Add(Port_lbl)
        USB_modem.Location = New System.Drawing.Point(4, 22)
        USB_modem.Name = "USB_modem"
        USB_modem.Size = New System.Drawing.Size(794, 575)
        USB_modem.TabIndex = 5
        USB_modem.Text = "USB модем"
        ' 
        ' Label58
        ' 
        Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F)
        Label58.ForeColor = System.Drawing.Color.LightGray
        Label58.Location = New System.Drawing.Point(556, 84)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(36, 18)
        Label58.TabIndex = 647
        Label58.Text = ">>>>"
        ' 
        ' Label59
        ' 
        Label59.AutoSize = True
        Label59.ForeColor = System.Drawing.Color.LightGray
        Label59.Location = New System.Drawing.Point(206, 84)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(338, 39)
        Label59.TabIndex = 646
        Label59.Text = "Если указанный в поле модем НЕ подключен (поле НЕ зелёное)," & vbCrLf & "но он в си" &
            "стеме существует и значится под указанным портом," & vbCrLf & "то при отправке СМС э" &
            "тот модем подключится автоматически."
        ' 
        ' Port_CB
        ' 
        Port_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Port_CB.BackColor = System.Drawing.Color.Tomato
        Port_CB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Port_CB.ForeColor = System.Drawing.Color.Black
        Port_CB.FormattingEnabled = True
        Port_CB.Items.AddRange(New Object() {"Com1", "Com2", "Com3", "Com4", "Com5", "Com6", "Com7", "Com8", "Com9", "Com10", "Com11", "Com12", "Com13", "Com14", "Com15", "Com16", "Com17", "Com18", "Com19", "Com20"})
        Port_CB.Location = New System.Drawing.Point(602, 81)
        Port_CB.Name = "Port_CB"
        Port_CB.Size = New System.Drawing.Size(163, 21)
        Port_CB.TabIndex = 621
        ' 
        ' Potok_CB
        ' 
        Potok_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Potok_CB.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        Potok_CB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Potok_CB.ForeColor = System.Drawing.SystemColors.Control
        Potok_CB.FormattingEnabled = True
        Potok_CB.Items.AddRange(New Object() {"2400", "9600", "19200", "38400", "57600", "115200", "460800", "921600"})
        Potok_CB.Location = New System.Drawing.Point(693, 57)
        Potok_CB.Name = "Potok_CB"
        Potok_CB.Size = New System.Drawing.Size(72, 21)
        Potok_CB.TabIndex = 622
        Potok_CB.Text = "9600"
        ' 
        ' Podskazki_V
        ' 
        Podskazki_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Podskazki_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Podskazki_V.Checked = True
        Podskazki_V.CheckState = System.Windows.Forms.CheckState.Checked
        Podskazki_V.Cursor = System.Windows.Forms.Cursors.Hand
        Podskazki_V.ForeColor = System.Drawing.Color.Silver
        Podskazki_V.Location = New System.Drawing.Point(602, 160)
        Podskazki_V.Name = "Podskazki_V"
        Podskazki_V.Size = New System.Drawing.Size(189, 22)
        Podskazki_V.TabIndex = 627
        Podskazki_V.Text = "Показывать подсказки"
        Podskazki_V.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Podskazki_V.UseVisualStyleBackColor = True
        ' 
        ' GL_bttn
        ' 
        GL_bttn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GL_bttn.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        GL_bttn.BackgroundImage = CType(resources.GetObject("GL_bttn.BackgroundImage"), System.Drawing.Image)
        GL_bttn.Cursor = System.Windows.Forms.Cursors.Hand
        GL_bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        GL_bttn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        GL_bttn.ForeColor = System.Drawing.Color.Silver
        GL_bttn.Location = New System.Drawing.Point(739, 34)
        GL_bttn.Name = "GL_bttn"
        GL_bttn.Size = New System.Drawing.Size(27, 22)
        GL_bttn.TabIndex = 626
        GL_bttn.Text = "00"
        GL_bttn.UseVisualStyleBackColor = False
        GL_bttn.Visible = False
        ' 
        ' Transliter_USB_V
        ' 
        Transliter_USB_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Transliter_USB_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Transliter_USB_V.Checked = True
        Transliter_USB_V.CheckState = System.Windows.Forms.CheckState.Checked
        Transliter_USB_V.Cursor = System.Windows.Forms.Cursors.Hand
        Transliter_USB_V.ForeColor = System.Drawing.Color.Silver
        Transliter_USB_V.Location = New System.Drawing.Point(601, 134)
        Transliter_USB_V.Name = "Transliter_USB_V"
        Transliter_USB_V.Size = New System.Drawing.Size(190, 24)
        Transliter_USB_V.TabIndex = 625
        Transliter_USB_V.Text = "Транслитерировать сообщения"
        Transliter_USB_V.UseVisualStyleBackColor = True
        ' 
        ' RefreshPorts_bttn
        ' 
        RefreshPorts_bttn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        RefreshPorts_bttn.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        RefreshPorts_bttn.BackgroundImage = CType(resources.GetObject("RefreshPorts_bttn.BackgroundImage"), System.Drawing.Image)
        RefreshPorts_bttn.Cursor = System.Windows.Forms.Cursors.Hand
        RefreshPorts_bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        RefreshPorts_bttn.ForeColor = System.Drawing.Color.Gainsboro
        RefreshPorts_bttn.Image = CType(resources.GetObject("RefreshPorts_bttn.Image"), System.Drawing.Image)
        RefreshPorts_bttn.Location = New System.Drawing.Point(765, 80)
        RefreshPorts_bttn.Name = "RefreshPorts_bttn"
        RefreshPorts_bttn.Size = New System.Drawing.Size(26, 23)
        RefreshPorts_bttn.TabIndex = 624
        RefreshPorts_bttn.UseVisualStyleBackColor = False
        ' 
        ' ClosePort_кн
        ' 
        ClosePort_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ClosePort_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        ClosePort_кн.BackgroundImage = CType(resources.GetObject("ClosePort_кн.BackgroundImage"), System.Drawing.Image)
        ClosePort_кн.Cursor = System.Windows.Forms.Cursors.Hand
        ClosePort_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        ClosePort_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        ClosePort_кн.ForeColor = System.Drawing.Color.Tomato
        ClosePort_кн.Location = New System.Drawing.Point(601, 108)
        ClosePort_кн.Name = "ClosePort_кн"
        ClosePort_кн.Size = New System.Drawing.Size(89, 22)
        ClosePort_кн.TabIndex = 623
        ClosePort_кн.Text = "Отключить"
        ClosePort_кн.UseVisualStyleBackColor = False
        ' 
        ' Connect_bttn
        ' 
        Connect_bttn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Connect_bttn.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        Connect_bttn.BackgroundImage = CType(resources.GetObject("Connect_bttn.BackgroundImage"), System.Drawing.Image)
        Connect_bttn.Cursor = System.Windows.Forms.Cursors.Hand
        Connect_bttn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Connect_bttn.ForeColor = System.Drawing.Color.LimeGreen
        Connect_bttn.Location = New System.Drawing.Point(692, 108)
        Connect_bttn.Name = "Connect_bttn"
        Connect_bttn.Size = New System.Drawing.Size(99, 22)
        Connect_bttn.TabIndex = 620
        Connect_bttn.Text = "Подключить"
        Connect_bttn.UseVisualStyleBackColor = False
        ' 
        ' Tablo_USB
        ' 
        Tablo_USB.Cursor = System.Windows.Forms.Cursors.Hand
        Tablo_USB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F)
        Tablo_USB.ForeColor = System.Drawing.Color.Gray
        Tablo_USB.Location = New System.Drawing.Point(4, 4)
        Tablo_USB.Name = "Tablo_USB"
        Tablo_USB.Size = New System.Drawing.Size(559, 74)
        Tablo_USB.TabIndex = 503
        Tablo_USB.Text = "ТАБЛО"
        Tablo_USB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' СвернутьUSB_кн
        ' 
        СвернутьUSB_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        СвернутьUSB_кн.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        СвернутьUSB_кн.BackgroundImage = CType(resources.GetObject("СвернутьUSB_кн.BackgroundImage"), System.Drawing.Image)
        СвернутьUSB_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СвернутьUSB_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СвернутьUSB_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СвернутьUSB_кн.Font = New System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СвернутьUSB_кн.ForeColor = System.Drawing.Color.Gainsboro
        СвернутьUSB_кн.Image = CType(resources.GetObject("СвернутьUSB_кн.Image"), System.Drawing.Image)
        СвернутьUSB_кн.Location = New System.Drawing.Point(764, 3)
        СвернутьUSB_кн.Name = "СвернутьUSB_кн"
        СвернутьUSB_кн.Size = New System.Drawing.Size(27, 25)
        СвернутьUSB_кн.TabIndex = 502
        СвернутьUSB_кн.UseVisualStyleBackColor = False
        ' 
        ' ОбновитьНастрUSB_кн
        ' 
        ОбновитьНастрUSB_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ОбновитьНастрUSB_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        ОбновитьНастрUSB_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрUSB_кн.BackgroundImage"), System.Drawing.Image)
        ОбновитьНастрUSB_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ОбновитьНастрUSB_кн.Cursor = System.Windows.Forms.Cursors.Hand
        ОбновитьНастрUSB_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        ОбновитьНастрUSB_кн.ForeColor = System.Drawing.Color.Gainsboro
        ОбновитьНастрUSB_кн.Image = CType(resources.GetObject("ОбновитьНастрUSB_кн.Image"), System.Drawing.Image)
        ОбновитьНастрUSB_кн.Location = New System.Drawing.Point(712, 3)
        ОбновитьНастрUSB_кн.Name = "ОбновитьНастрUSB_кн"
        ОбновитьНастрUSB_кн.Size = New System.Drawing.Size(27, 25)
        ОбновитьНастрUSB_кн.TabIndex = 501
        ОбновитьНастрUSB_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ОбновитьНастрUSB_кн.UseVisualStyleBackColor = False
        ' 
        ' СохранитьНастрUSB_кн
        ' 
        СохранитьНастрUSB_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        СохранитьНастрUSB_кн.BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        СохранитьНастрUSB_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрUSB_кн.BackgroundImage"), System.Drawing.Image)
        СохранитьНастрUSB_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        СохранитьНастрUSB_кн.Cursor = System.Windows.Forms.Cursors.Hand
        СохранитьНастрUSB_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        СохранитьНастрUSB_кн.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(204))
        СохранитьНастрUSB_кн.ForeColor = System.Drawing.Color.Gainsboro
        СохранитьНастрUSB_кн.Image = CType(resources.GetObject("СохранитьНастрUSB_кн.Image"), System.Drawing.Image)
        СохранитьНастрUSB_кн.Location = New System.Drawing.Point(738, 3)
        СохранитьНастрUSB_кн.Name = "СохранитьНастрUSB_кн"
        СохранитьНастрUSB_кн.Size = New System.Drawing.Size(27, 25)
        СохранитьНастрUSB_кн.TabIndex = 500
        СохранитьНастрUSB_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        СохранитьНастрUSB_кн.UseVisualStyleBackColor = False
        ' 
        ' Potok_lbl
        ' 
        Potok_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Potok_lbl.AutoSize = True
        Potok_lbl.ForeColor = System.Drawing.Color.Silver
        Potok_lbl.Location = New System.Drawing.Point(656, 61)
        Potok_lbl.Name = "Potok_lbl"
        Potok_lbl.Size = New System.Drawing.Size(38, 13)
        Potok_lbl.TabIndex = 629
        Potok_lbl.Text = "Поток"
        ' 
        ' Port_lbl
        ' 
        Port_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Port_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F)
        Port_lbl.ForeColor = System.Drawing.Color.Silver
        Port_lbl.Location = New System.Drawing.Point(602, 66)
        Port_lbl.Name = "Port_lbl"
        Port_lbl.Size = New System.Drawing.Size(36, 18)
        Port_lbl.TabIndex = 628
        Port_lbl.Text = "Порт"
        ' 
        ' ДежСнимки_5мин_тчк
        ' 
        ДежСнимки_5мин_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        ДежСнимки_5мин_тчк.Checked = True
        ДежСнимки_5мин_тчк.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ДежСнимки_5мин_тчк.ForeColor = System.Drawing.SystemColors.Control
        ДежСнимки_5мин_тчк.Location = New System.Drawing.Point(0, 19)
        ДежСнимки_5мин_тчк.Name = "ДежСнимки_5мин_тчк"
        ДежСнимки_5мин_тчк.Size = New System.Drawing.Size(128, 20)
        ДежСнимки_5мин_тчк.TabIndex = 502
        ДежСнимки_5мин_тчк.TabStop = True
        ДежСнимки_5мин_тчк.Text = "каждые 5 минут"
        ДежСнимки_5мин_тчк.UseVisualStyleBackColor = True
        ' 
        ' ДежСнимки_2мин_тчк
        ' 
        ДежСнимки_2мин_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        ДежСнимки_2мин_тчк.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ДежСнимки_2мин_тчк.ForeColor = System.Drawing.SystemColors.Control
        ДежСнимки_2мин_тчк.Location = New System.Drawing.Point(0, 0)
        ДежСнимки_2мин_тчк.Name = "ДежСнимки_2мин_тчк"
        ДежСнимки_2мин_тчк.Size = New System.Drawing.Size(128, 20)
        ДежСнимки_2мин_тчк.TabIndex = 503
        ДежСнимки_2мин_тчк.Text = "каждые 2 минут"
        ДежСнимки_2мин_тчк.UseVisualStyleBackColor = True
        ' 
        ' Panel1
        ' 
        Panel1.Controls.Add(ДежСнимки_2мин_тчк)
        Panel1.Controls.Add(ДежСнимки_5мин_тчк)
        Panel1.Location = New System.Drawing.Point(455, 73)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(140, 42)
        Panel1.TabIndex = 504
        ' 
        ' Настр
        ' 
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        BackColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        ClientSize = New System.Drawing.Size(800, 600)
        ControlBox = False
        Controls.Add(Tabb)
        Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        ForeColor = System.Drawing.Color.FromArgb(CByte(48), CByte(48), CByte(48))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        KeyPreview = True
        Location = New System.Drawing.Point(200, 100)
        MaximizeBox = False
        MaximumSize = New System.Drawing.Size(800, 600)
        MinimizeBox = False
        MinimumSize = New System.Drawing.Size(800, 480)
        Name = "Настр"
        ShowIcon = False
        StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Tabb.ResumeLayout(False)
        ОбщНастр.ResumeLayout(False)
        ОбщНастр.PerformLayout()
        Каналы.ResumeLayout(False)
        Каналы.PerformLayout()
        CType(SoundTest_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(НазвРстTest_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(СписокКаналов, System.ComponentModel.ISupportInitialize).EndInit()
        КонтрольЗС.ResumeLayout(False)
        КонтрольЗС.PerformLayout()
        Экраны.ResumeLayout(False)
        Экраны.PerformLayout()
        Фотоотчёт.ResumeLayout(False)
        Фотоотчёт.PerformLayout()
        Email.ResumeLayout(False)
        Email.PerformLayout()
        CType(Tabl_EM, System.ComponentModel.ISupportInitialize).EndInit()
        СМС.ResumeLayout(False)
        СМС.PerformLayout()
        CType(Tabl_СМС, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        СМС_http.ResumeLayout(False)
        СМС_http.PerformLayout()
        USB_modem.ResumeLayout(False)
        USB_modem.PerformLayout()
        Panel1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub
End Class
