Partial Class Настр
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Настр))
        '
        'КонтрольЗС
        '
        Me.КонтрольЗС.Controls.Add(Me.ИнтИзмерУр_ТБ)
        Me.КонтрольЗС.Controls.Add(Me.КонтролироватьЗС_V)
        Me.КонтрольЗС.Controls.Add(Me.Отчётов_CB)
        Me.КонтрольЗС.Controls.Add(Me.Int_LR_CB)
        Me.КонтрольЗС.Controls.Add(Me.TextBox8)
        Me.КонтрольЗС.Controls.Add(Me.Label57)
        Me.КонтрольЗС.Controls.Add(Me.ПикатьПриПредвПоЗвуку_V)
        Me.КонтрольЗС.Controls.Add(Me.Label55)
        Me.КонтрольЗС.Controls.Add(Me.Label56)
        Me.КонтрольЗС.Controls.Add(Me.РазПоЗвукуНОЧЬЮ_нисп)
        Me.КонтрольЗС.Controls.Add(Me.Label53)
        Me.КонтрольЗС.Controls.Add(Me.Label54)
        Me.КонтрольЗС.Controls.Add(Me.РазПоЗвукуДНЁМ_нисп)
        Me.КонтрольЗС.Controls.Add(Me.ОбновитьНастрЗС_кн)
        Me.КонтрольЗС.Controls.Add(Me.СвернутьЗС_кн)
        Me.КонтрольЗС.Controls.Add(Me.СохранитьНастрЗС_кн)
        Me.КонтрольЗС.Controls.Add(Me.TextBox2)
        Me.КонтрольЗС.Controls.Add(Me.Label49)
        Me.КонтрольЗС.Controls.Add(Me.Int_LR_lbl)
        Me.КонтрольЗС.Controls.Add(Me.ГрПрослПриСтарте_V)
        Me.КонтрольЗС.Controls.Add(Me.ОбновитьВЫХустрва_кн)
        Me.КонтрольЗС.Controls.Add(Me.ОбновитьВХустрва_кн)
        Me.КонтрольЗС.Controls.Add(Me.OutDevice_LB)
        Me.КонтрольЗС.Controls.Add(Me.TextBox6)
        Me.КонтрольЗС.Controls.Add(Me.InDevice_LB)
        Me.КонтрольЗС.Controls.Add(Me.Label50)
        Me.КонтрольЗС.Controls.Add(Me.Label51)
        Me.КонтрольЗС.Controls.Add(Me.YrovenNetZvyka_CB)
        Me.КонтрольЗС.Controls.Add(Me.Label52)
        Me.КонтрольЗС.ForeColor = System.Drawing.SystemColors.ControlText
        Me.КонтрольЗС.Location = New System.Drawing.Point(4, 22)
        Me.КонтрольЗС.Name = "КонтрольЗС"
        Me.КонтрольЗС.Padding = New System.Windows.Forms.Padding(3)
        Me.КонтрольЗС.Size = New System.Drawing.Size(794, 575)
        Me.КонтрольЗС.TabIndex = 8
        Me.КонтрольЗС.Text = "Контроль ЗС"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox7.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox7.Location = New System.Drawing.Point(275, 235)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(268, 69)
        Me.TextBox7.TabIndex = 658
        Me.TextBox7.Text = "Перемножив значения этих полей," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "получаем д" & _
            "лительность опроса" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "на" & _
            "личия сигнала звукового сопровождения" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "очередного ТВ кан" & _
            "ала за один цикл опроса." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Рекомендуется " & _
            " 0,02 с Х 200 отчётов = более 4 с."
        '
        'ИнтИзмерУр_ТБ
        '
        Me.ИнтИзмерУр_ТБ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ИнтИзмерУр_ТБ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ИнтИзмерУр_ТБ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ИнтИзмерУр_ТБ.ForeColor = System.Drawing.Color.LightGray
        Me.ИнтИзмерУр_ТБ.Location = New System.Drawing.Point(244, 260)
        Me.ИнтИзмерУр_ТБ.Multiline = True
        Me.ИнтИзмерУр_ТБ.Name = "ИнтИзмерУр_ТБ"
        Me.ИнтИзмерУр_ТБ.Size = New System.Drawing.Size(42, 20)
        Me.ИнтИзмерУр_ТБ.TabIndex = 661
        Me.ИнтИзмерУр_ТБ.Text = "10 с"
        '
        'КонтролироватьЗС_V
        '
        Me.КонтролироватьЗС_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.КонтролироватьЗС_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.КонтролироватьЗС_V.ForeColor = System.Drawing.Color.Gray
        Me.КонтролироватьЗС_V.Location = New System.Drawing.Point(556, 150)
        Me.КонтролироватьЗС_V.Name = "КонтролироватьЗС_V"
        Me.КонтролироватьЗС_V.Size = New System.Drawing.Size(230, 28)
        Me.КонтролироватьЗС_V.TabIndex = 660
        Me.КонтролироватьЗС_V.Text = "Контролировать звуковое" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "сопровождение" & _
            " ТВ каналов НЕ ИСПОЛЬЗ"
        Me.КонтролироватьЗС_V.UseCompatibleTextRendering = True
        Me.КонтролироватьЗС_V.UseVisualStyleBackColor = True
        Me.КонтролироватьЗС_V.Visible = False
        '
        'Отчётов_CB
        '
        Me.Отчётов_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Отчётов_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Отчётов_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Отчётов_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Отчётов_CB.FormattingEnabled = True
        Me.Отчётов_CB.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100", "120", "140", "160", "180", "200", "220", "240", "260", "280", "300", "320", "340", "360", "380", "400", "420", "460", "480", "500", "520", "560", "600", "620", "660", "700", "720", "760", "800", "820", "860", "900", "920", "960", "1000"})
        Me.Отчётов_CB.Location = New System.Drawing.Point(182, 255)
        Me.Отчётов_CB.MaxLength = 4
        Me.Отчётов_CB.Name = "Отчётов_CB"
        Me.Отчётов_CB.Size = New System.Drawing.Size(58, 24)
        Me.Отчётов_CB.TabIndex = 642
        Me.Отчётов_CB.Text = "200"
        '
        'Int_LR_CB
        '
        Me.Int_LR_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Int_LR_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Int_LR_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Int_LR_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Int_LR_CB.FormattingEnabled = True
        Me.Int_LR_CB.Items.AddRange(New Object() {"0.02", "0.04", "0.05", "0.06", "0.08", "0.10", "0.20", "0.30", "0.40", "0.50", "0.60", "0.80", "1.00", "1.20", "1.40", "1.60", "1.80", "2.00"})
        Me.Int_LR_CB.Location = New System.Drawing.Point(108, 255)
        Me.Int_LR_CB.MaxLength = 4
        Me.Int_LR_CB.Name = "Int_LR_CB"
        Me.Int_LR_CB.Size = New System.Drawing.Size(56, 24)
        Me.Int_LR_CB.TabIndex = 640
        Me.Int_LR_CB.Text = "0.02"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox8.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox8.Location = New System.Drawing.Point(108, 279)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50, 15)
        Me.TextBox8.TabIndex = 659
        Me.TextBox8.Text = "секунд"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label57.Location = New System.Drawing.Point(28, 3)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(673, 25)
        Me.Label57.TabIndex = 657
        Me.Label57.Text = "В обоих этих полях должно быть ОБЯЗАТЕЛЬНО выбрано (выделено синим) по одному зву" & _
            "ковому устройству"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ПикатьПриПредвПоЗвуку_V
        '
        Me.ПикатьПриПредвПоЗвуку_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПикатьПриПредвПоЗвуку_V.Checked = True
        Me.ПикатьПриПредвПоЗвуку_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ПикатьПриПредвПоЗвуку_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ПикатьПриПредвПоЗвуку_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПикатьПриПредвПоЗвуку_V.Location = New System.Drawing.Point(556, 328)
        Me.ПикатьПриПредвПоЗвуку_V.Name = "ПикатьПриПредвПоЗвуку_V"
        Me.ПикатьПриПредвПоЗвуку_V.Size = New System.Drawing.Size(230, 28)
        Me.ПикатьПриПредвПоЗвуку_V.TabIndex = 656
        Me.ПикатьПриПредвПоЗвуку_V.Text = "Пикать при предварительных" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "сраб" & _
            "отках по ЗВУКУ"
        Me.ПикатьПриПредвПоЗвуку_V.UseCompatibleTextRendering = True
        Me.ПикатьПриПредвПоЗвуку_V.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label55.Location = New System.Drawing.Point(241, 367)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(140, 28)
        Me.Label55.TabIndex = 655
        Me.Label55.Text = "Рекомендуется 3-4"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label56.Location = New System.Drawing.Point(10, 367)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(154, 28)
        Me.Label56.TabIndex = 654
        Me.Label56.Text = "Сработок по ЗВУКУ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "до сигнала тревоги НО" & _
            "ЧЬЮ"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'РазПоЗвукуНОЧЬЮ_нисп
        '
        Me.РазПоЗвукуНОЧЬЮ_нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.РазПоЗвукуНОЧЬЮ_нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.РазПоЗвукуНОЧЬЮ_нисп.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.РазПоЗвукуНОЧЬЮ_нисп.ForeColor = System.Drawing.Color.DodgerBlue
        Me.РазПоЗвукуНОЧЬЮ_нисп.FormattingEnabled = True
        Me.РазПоЗвукуНОЧЬЮ_нисп.Items.AddRange(New Object() {"16", "12", "10", "8", "6", "4", "3", "2", "1"})
        Me.РазПоЗвукуНОЧЬЮ_нисп.Location = New System.Drawing.Point(182, 371)
        Me.РазПоЗвукуНОЧЬЮ_нисп.MaxDropDownItems = 12
        Me.РазПоЗвукуНОЧЬЮ_нисп.MaxLength = 2
        Me.РазПоЗвукуНОЧЬЮ_нисп.Name = "РазПоЗвукуНОЧЬЮ_нисп"
        Me.РазПоЗвукуНОЧЬЮ_нисп.Size = New System.Drawing.Size(58, 24)
        Me.РазПоЗвукуНОЧЬЮ_нисп.TabIndex = 653
        Me.РазПоЗвукуНОЧЬЮ_нисп.Text = "3"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label53.Location = New System.Drawing.Point(241, 330)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(140, 28)
        Me.Label53.TabIndex = 652
        Me.Label53.Text = "Рекомендуется 2"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label54.Location = New System.Drawing.Point(10, 328)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(154, 28)
        Me.Label54.TabIndex = 651
        Me.Label54.Text = "Сработок по ЗВУКУ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "до сигнала тревоги  ДНЁМ"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'РазПоЗвукуДНЁМ_нисп
        '
        Me.РазПоЗвукуДНЁМ_нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.РазПоЗвукуДНЁМ_нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.РазПоЗвукуДНЁМ_нисп.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.РазПоЗвукуДНЁМ_нисп.ForeColor = System.Drawing.Color.Gainsboro
        Me.РазПоЗвукуДНЁМ_нисп.FormattingEnabled = True
        Me.РазПоЗвукуДНЁМ_нисп.Items.AddRange(New Object() {"8", "6", "4", "3", "2", "1"})
        Me.РазПоЗвукуДНЁМ_нисп.Location = New System.Drawing.Point(182, 332)
        Me.РазПоЗвукуДНЁМ_нисп.MaxDropDownItems = 12
        Me.РазПоЗвукуДНЁМ_нисп.MaxLength = 2
        Me.РазПоЗвукуДНЁМ_нисп.Name = "РазПоЗвукуДНЁМ_нисп"
        Me.РазПоЗвукуДНЁМ_нисп.Size = New System.Drawing.Size(58, 24)
        Me.РазПоЗвукуДНЁМ_нисп.TabIndex = 650
        Me.РазПоЗвукуДНЁМ_нисп.Text = "2"
        '
        'ОбновитьНастрЗС_кн
        '
        Me.ОбновитьНастрЗС_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьНастрЗС_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьНастрЗС_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрЗС_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьНастрЗС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьНастрЗС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьНастрЗС_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьНастрЗС_кн.Image = CType(resources.GetObject("ОбновитьНастрЗС_кн.Image"), System.Drawing.Image)
        Me.ОбновитьНастрЗС_кн.Location = New System.Drawing.Point(707, 3)
        Me.ОбновитьНастрЗС_кн.Name = "ОбновитьНастрЗС_кн"
        Me.ОбновитьНастрЗС_кн.Size = New System.Drawing.Size(27, 25)
        Me.ОбновитьНастрЗС_кн.TabIndex = 647
        Me.ОбновитьНастрЗС_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьНастрЗС_кн.UseVisualStyleBackColor = False
        '
        'СвернутьЗС_кн
        '
        Me.СвернутьЗС_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СвернутьЗС_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СвернутьЗС_кн.BackgroundImage = CType(resources.GetObject("СвернутьЗС_кн.BackgroundImage"), System.Drawing.Image)
        Me.СвернутьЗС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СвернутьЗС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СвернутьЗС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СвернутьЗС_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СвернутьЗС_кн.ForeColor = System.Drawing.Color.LightGray
        Me.СвернутьЗС_кн.Image = CType(resources.GetObject("СвернутьЗС_кн.Image"), System.Drawing.Image)
        Me.СвернутьЗС_кн.Location = New System.Drawing.Point(759, 3)
        Me.СвернутьЗС_кн.Name = "СвернутьЗС_кн"
        Me.СвернутьЗС_кн.Size = New System.Drawing.Size(27, 25)
        Me.СвернутьЗС_кн.TabIndex = 646
        Me.СвернутьЗС_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастрЗС_кн
        '
        Me.СохранитьНастрЗС_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СохранитьНастрЗС_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастрЗС_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрЗС_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастрЗС_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастрЗС_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастрЗС_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастрЗС_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастрЗС_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастрЗС_кн.Image = CType(resources.GetObject("СохранитьНастрЗС_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастрЗС_кн.Location = New System.Drawing.Point(733, 3)
        Me.СохранитьНастрЗС_кн.Name = "СохранитьНастрЗС_кн"
        Me.СохранитьНастрЗС_кн.Size = New System.Drawing.Size(27, 25)
        Me.СохранитьНастрЗС_кн.TabIndex = 645
        Me.СохранитьНастрЗС_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СохранитьНастрЗС_кн.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox2.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox2.Location = New System.Drawing.Point(182, 279)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 15)
        Me.TextBox2.TabIndex = 644
        Me.TextBox2.Text = "отчётов"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label49.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label49.Location = New System.Drawing.Point(166, 260)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(14, 13)
        Me.Label49.TabIndex = 643
        Me.Label49.Text = "Х"
        '
        'Int_LR_lbl
        '
        Me.Int_LR_lbl.AutoSize = True
        Me.Int_LR_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Int_LR_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.Int_LR_lbl.Location = New System.Drawing.Point(10, 244)
        Me.Int_LR_lbl.Name = "Int_LR_lbl"
        Me.Int_LR_lbl.Size = New System.Drawing.Size(94, 39)
        Me.Int_LR_lbl.TabIndex = 641
        Me.Int_LR_lbl.Text = "Интервал измер." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "уровней L и R" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "каналов ЗС, с"
        '
        'ГрПрослПриСтарте_V
        '
        Me.ГрПрослПриСтарте_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ГрПрослПриСтарте_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ГрПрослПриСтарте_V.Checked = True
        Me.ГрПрослПриСтарте_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ГрПрослПриСтарте_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ГрПрослПриСтарте_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ГрПрослПриСтарте_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ГрПрослПриСтарте_V.Location = New System.Drawing.Point(556, 361)
        Me.ГрПрослПриСтарте_V.Name = "ГрПрослПриСтарте_V"
        Me.ГрПрослПриСтарте_V.Size = New System.Drawing.Size(230, 43)
        Me.ГрПрослПриСтарте_V.TabIndex = 639
        Me.ГрПрослПриСтарте_V.Text = "Включать громкую прослушку" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "звуковог" & _
            "о сопровождения" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "при старте программы"
        Me.ГрПрослПриСтарте_V.UseCompatibleTextRendering = True
        Me.ГрПрослПриСтарте_V.UseVisualStyleBackColor = True
        '
        'ОбновитьВЫХустрва_кн
        '
        Me.ОбновитьВЫХустрва_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьВЫХустрва_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьВЫХустрва_кн.BackgroundImage = CType(resources.GetObject("ОбновитьВЫХустрва_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьВЫХустрва_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьВЫХустрва_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьВЫХустрва_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьВЫХустрва_кн.Image = CType(resources.GetObject("ОбновитьВЫХустрва_кн.Image"), System.Drawing.Image)
        Me.ОбновитьВЫХустрва_кн.Location = New System.Drawing.Point(400, 37)
        Me.ОбновитьВЫХустрва_кн.Name = "ОбновитьВЫХустрва_кн"
        Me.ОбновитьВЫХустрва_кн.Size = New System.Drawing.Size(27, 22)
        Me.ОбновитьВЫХустрва_кн.TabIndex = 638
        Me.ОбновитьВЫХустрва_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьВЫХустрва_кн.UseVisualStyleBackColor = False
        '
        'ОбновитьВХустрва_кн
        '
        Me.ОбновитьВХустрва_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьВХустрва_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьВХустрва_кн.BackgroundImage = CType(resources.GetObject("ОбновитьВХустрва_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьВХустрва_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьВХустрва_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьВХустрва_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьВХустрва_кн.Image = CType(resources.GetObject("ОбновитьВХустрва_кн.Image"), System.Drawing.Image)
        Me.ОбновитьВХустрва_кн.Location = New System.Drawing.Point(369, 37)
        Me.ОбновитьВХустрва_кн.Name = "ОбновитьВХустрва_кн"
        Me.ОбновитьВХустрва_кн.Size = New System.Drawing.Size(27, 22)
        Me.ОбновитьВХустрва_кн.TabIndex = 637
        Me.ОбновитьВХустрва_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьВХустрва_кн.UseVisualStyleBackColor = False
        '
        'OutDevice_LB
        '
        Me.OutDevice_LB.BackColor = System.Drawing.SystemColors.Control
        Me.OutDevice_LB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OutDevice_LB.FormattingEnabled = True
        Me.OutDevice_LB.Location = New System.Drawing.Point(400, 62)
        Me.OutDevice_LB.Name = "OutDevice_LB"
        Me.OutDevice_LB.Size = New System.Drawing.Size(386, 82)
        Me.OutDevice_LB.TabIndex = 635
        Me.OutDevice_LB.TabStop = False
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox6.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox6.Location = New System.Drawing.Point(246, 150)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(196, 69)
        Me.TextBox6.TabIndex = 636
        Me.TextBox6.Text = "Высота тонкого столбика" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "межд" & _
            "у индикаторами L и R каналов" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "панели упр" & _
            "авления программой." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ВЫШЕ этого уровня = зв" & _
            "ук ЕСТЬ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "НИЖЕ этого уровня = звука НЕТ."
        '
        'InDevice_LB
        '
        Me.InDevice_LB.BackColor = System.Drawing.SystemColors.Control
        Me.InDevice_LB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InDevice_LB.FormattingEnabled = True
        Me.InDevice_LB.Location = New System.Drawing.Point(10, 62)
        Me.InDevice_LB.Name = "InDevice_LB"
        Me.InDevice_LB.Size = New System.Drawing.Size(386, 82)
        Me.InDevice_LB.TabIndex = 634
        Me.InDevice_LB.TabStop = False
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label50.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label50.Location = New System.Drawing.Point(433, 29)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(353, 30)
        Me.Label50.TabIndex = 633
        Me.Label50.Text = "ВЫХОДное звуковое устройство (звуковая плата)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "д" & _
            "ля КОНТРОЛЯ ЗВУКА программой"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label51.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label51.Location = New System.Drawing.Point(10, 177)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(129, 13)
        Me.Label51.TabIndex = 632
        Me.Label51.Text = "Порог отсутствия звука"
        '
        'YrovenNetZvyka_CB
        '
        Me.YrovenNetZvyka_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.YrovenNetZvyka_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.YrovenNetZvyka_CB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.YrovenNetZvyka_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.YrovenNetZvyka_CB.FormatString = "N0"
        Me.YrovenNetZvyka_CB.FormattingEnabled = True
        Me.YrovenNetZvyka_CB.Items.AddRange(New Object() {"0", "4", "6", "8", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28", "30", "32", "34", "36", "38", "40", "42", "44", "46", "48", "50", "60", "70", "80", "90", "98"})
        Me.YrovenNetZvyka_CB.Location = New System.Drawing.Point(182, 172)
        Me.YrovenNetZvyka_CB.MaxLength = 2
        Me.YrovenNetZvyka_CB.Name = "YrovenNetZvyka_CB"
        Me.YrovenNetZvyka_CB.Size = New System.Drawing.Size(58, 24)
        Me.YrovenNetZvyka_CB.TabIndex = 631
        Me.YrovenNetZvyka_CB.Text = "16"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label52.Location = New System.Drawing.Point(7, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(356, 30)
        Me.Label52.TabIndex = 630
        Me.Label52.Text = "ВХОДное звуковое устройство (звуковая плата)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "д" & _
            "ля ГРОМКОЙ ПРОСЛУШКИ звукового сопровождения"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Экраны
        '
        Me.Экраны.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Экраны.Controls.Add(Me.УровеньСерого_нисп)
        Me.Экраны.Controls.Add(Me.ОттенокЧёрного_lbl)
        Me.Экраны.Controls.Add(Me.ПерезапускатьКаждыйЧас_V)
        Me.Экраны.Controls.Add(Me.ГлюкРоссии_V)
        Me.Экраны.Controls.Add(Me.ПУгориз_тчк)
        Me.Экраны.Controls.Add(Me.ПУвертик_тчк)
        Me.Экраны.Controls.Add(Me.Label47)
        Me.Экраны.Controls.Add(Me.Label46)
        Me.Экраны.Controls.Add(Me.Label3)
        Me.Экраны.Controls.Add(Me.Label2)
        Me.Экраны.Controls.Add(Me.ПоказыватьРамкуSCREENs_V)
        Me.Экраны.Controls.Add(Me.ЭкранBeholdаНаМесте1гоКанала_V)
        Me.Экраны.Controls.Add(Me.Табло_Экр)
        Me.Экраны.Controls.Add(Me.ОбновитьЭкраны_кн)
        Me.Экраны.Controls.Add(Me.СвернутьЭ_кн)
        Me.Экраны.Controls.Add(Me.ОбновитьНастрЭ_кн)
        Me.Экраны.Controls.Add(Me.СохранитьНастрЭ_кн)
        Me.Экраны.Controls.Add(Me.РазмерЭкрУменьш_кн)
        Me.Экраны.Controls.Add(Me.РазмерЭкрУвелич_кн)
        Me.Экраны.Controls.Add(Me.Vert_CB)
        Me.Экраны.Controls.Add(Me.Horiz_CB)
        Me.Экраны.Controls.Add(Me.Label43)
        Me.Экраны.Controls.Add(Me.Label44)
        Me.Экраны.Controls.Add(Me.Label45)
        Me.Экраны.Controls.Add(Me.VisotaEkranov_Lbl)
        Me.Экраны.Controls.Add(Me.TBscreen_W_TB)
        Me.Экраны.Controls.Add(Me.TBscreen_H_TB)
        Me.Экраны.Controls.Add(Me.УровеньСерого_lbl)
        Me.Экраны.ForeColor = System.Drawing.Color.Gainsboro
        Me.Экраны.Location = New System.Drawing.Point(4, 22)
        Me.Экраны.Name = "Экраны"
        Me.Экраны.Padding = New System.Windows.Forms.Padding(3)
        Me.Экраны.Size = New System.Drawing.Size(794, 575)
        Me.Экраны.TabIndex = 7
        Me.Экраны.Text = "Экраны"
        '
        'УровеньСерого_нисп
        '
        Me.УровеньСерого_нисп.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.УровеньСерого_нисп.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.УровеньСерого_нисп.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.УровеньСерого_нисп.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.УровеньСерого_нисп.ForeColor = System.Drawing.Color.Gainsboro
        Me.УровеньСерого_нисп.FormattingEnabled = True
        Me.УровеньСерого_нисп.Items.AddRange(New Object() {"80", "76", "70", "66", "64", "60", "56", "54", "50", "48", "46", "44", "40", "38", "36", "34", "32", "30", "28", "26", "24", "22", "20", "18", "16", "14", "12", "10", "8", "6", "4", "2", "0"})
        Me.УровеньСерого_нисп.Location = New System.Drawing.Point(731, 472)
        Me.УровеньСерого_нисп.MaxDropDownItems = 12
        Me.УровеньСерого_нисп.Name = "УровеньСерого_нисп"
        Me.УровеньСерого_нисп.Size = New System.Drawing.Size(60, 24)
        Me.УровеньСерого_нисп.TabIndex = 527
        Me.УровеньСерого_нисп.Text = "36"
        '
        'ОттенокЧёрного_lbl
        '
        Me.ОттенокЧёрного_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОттенокЧёрного_lbl.AutoSize = True
        Me.ОттенокЧёрного_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ОттенокЧёрного_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ОттенокЧёрного_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОттенокЧёрного_lbl.Location = New System.Drawing.Point(730, 496)
        Me.ОттенокЧёрного_lbl.Name = "ОттенокЧёрного_lbl"
        Me.ОттенокЧёрного_lbl.Size = New System.Drawing.Size(50, 28)
        Me.ОттенокЧёрного_lbl.TabIndex = 646
        Me.ОттенокЧёрного_lbl.Text = "Оттенок" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "чёрного"
        Me.ОттенокЧёрного_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ПерезапускатьКаждыйЧас_V
        '
        Me.ПерезапускатьКаждыйЧас_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ПерезапускатьКаждыйЧас_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПерезапускатьКаждыйЧас_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПерезапускатьКаждыйЧас_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПерезапускатьКаждыйЧас_V.Location = New System.Drawing.Point(534, 440)
        Me.ПерезапускатьКаждыйЧас_V.Name = "ПерезапускатьКаждыйЧас_V"
        Me.ПерезапускатьКаждыйЧас_V.Size = New System.Drawing.Size(257, 28)
        Me.ПерезапускатьКаждыйЧас_V.TabIndex = 531
        Me.ПерезапускатьКаждыйЧас_V.Text = "Перезапускать контроль каждый час" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(для " & _
            "предотвращ. глюка у одного польз.)"
        Me.ПерезапускатьКаждыйЧас_V.UseCompatibleTextRendering = True
        Me.ПерезапускатьКаждыйЧас_V.UseVisualStyleBackColor = True
        Me.ПерезапускатьКаждыйЧас_V.Visible = False
        '
        'ГлюкРоссии_V
        '
        Me.ГлюкРоссии_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ГлюкРоссии_V.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ГлюкРоссии_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ГлюкРоссии_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ГлюкРоссии_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ГлюкРоссии_V.Location = New System.Drawing.Point(674, 537)
        Me.ГлюкРоссии_V.Name = "ГлюкРоссии_V"
        Me.ГлюкРоссии_V.Size = New System.Drawing.Size(117, 28)
        Me.ГлюкРоссии_V.TabIndex = 529
        Me.ГлюкРоссии_V.Text = "Контролировать" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Россию на глюкъ"
        Me.ГлюкРоссии_V.UseCompatibleTextRendering = True
        Me.ГлюкРоссии_V.UseVisualStyleBackColor = False
        '
        'ПУгориз_тчк
        '
        Me.ПУгориз_тчк.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ПУгориз_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПУгориз_тчк.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПУгориз_тчк.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПУгориз_тчк.Location = New System.Drawing.Point(586, 90)
        Me.ПУгориз_тчк.Name = "ПУгориз_тчк"
        Me.ПУгориз_тчк.Size = New System.Drawing.Size(205, 20)
        Me.ПУгориз_тчк.TabIndex = 526
        Me.ПУгориз_тчк.Text = "Панель управления горизонтально"
        Me.ПУгориз_тчк.UseVisualStyleBackColor = True
        Me.ПУгориз_тчк.Visible = False
        '
        'ПУвертик_тчк
        '
        Me.ПУвертик_тчк.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ПУвертик_тчк.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПУвертик_тчк.Checked = True
        Me.ПУвертик_тчк.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПУвертик_тчк.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПУвертик_тчк.Location = New System.Drawing.Point(586, 66)
        Me.ПУвертик_тчк.Name = "ПУвертик_тчк"
        Me.ПУвертик_тчк.Size = New System.Drawing.Size(205, 20)
        Me.ПУвертик_тчк.TabIndex = 525
        Me.ПУвертик_тчк.TabStop = True
        Me.ПУвертик_тчк.Text = "Панель управления вертикально"
        Me.ПУвертик_тчк.UseVisualStyleBackColor = True
        Me.ПУвертик_тчк.Visible = False
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label47.Location = New System.Drawing.Point(10, 513)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(368, 56)
        Me.Label47.TabIndex = 524
        Me.Label47.Text = resources.GetString("Label47.Text")
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label46.Location = New System.Drawing.Point(221, 275)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(212, 56)
        Me.Label46.TabIndex = 523
        Me.Label46.Text = "Программа оставит место 1-го экрана" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "под эк" & _
            "ран Behold-а - источник картинки." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Применять пока" & _
            " не рекомендуется," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "т.к. возникают неудобства."
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(221, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 49)
        Me.Label3.TabIndex = 522
        Me.Label3.Text = "При действии этих кнопок" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "высота изменяется" & _
            " атоматически" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "в соотношении     4:3   " & _
            "  от ширины."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(221, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 46)
        Me.Label2.TabIndex = 521
        Me.Label2.Text = "Изменять можно только ширину." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Высота изменит" & _
            "ся атоматически" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "в соотношении    4:" & _
            "3    от ширины."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ПоказыватьРамкуSCREENs_V
        '
        Me.ПоказыватьРамкуSCREENs_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ПоказыватьРамкуSCREENs_V.Checked = True
        Me.ПоказыватьРамкуSCREENs_V.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ПоказыватьРамкуSCREENs_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ПоказыватьРамкуSCREENs_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ПоказыватьРамкуSCREENs_V.Location = New System.Drawing.Point(13, 243)
        Me.ПоказыватьРамкуSCREENs_V.Name = "ПоказыватьРамкуSCREENs_V"
        Me.ПоказыватьРамкуSCREENs_V.Size = New System.Drawing.Size(205, 28)
        Me.ПоказыватьРамкуSCREENs_V.TabIndex = 520
        Me.ПоказыватьРамкуSCREENs_V.Text = "Показывать рамку" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "панели     экранов"
        Me.ПоказыватьРамкуSCREENs_V.UseCompatibleTextRendering = True
        Me.ПоказыватьРамкуSCREENs_V.UseVisualStyleBackColor = True
        '
        'ЭкранBeholdаНаМесте1гоКанала_V
        '
        Me.ЭкранBeholdаНаМесте1гоКанала_V.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ЭкранBeholdаНаМесте1гоКанала_V.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ЭкранBeholdаНаМесте1гоКанала_V.ForeColor = System.Drawing.Color.Gainsboro
        Me.ЭкранBeholdаНаМесте1гоКанала_V.Location = New System.Drawing.Point(13, 289)
        Me.ЭкранBeholdаНаМесте1гоКанала_V.Name = "ЭкранBeholdаНаМесте1гоКанала_V"
        Me.ЭкранBeholdаНаМесте1гоКанала_V.Size = New System.Drawing.Size(205, 28)
        Me.ЭкранBeholdаНаМесте1гоКанала_V.TabIndex = 519
        Me.ЭкранBeholdаНаМесте1гоКанала_V.Text = "Экран Behold-а " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "на месте 1-го кан" & _
            "ала"
        Me.ЭкранBeholdаНаМесте1гоКанала_V.UseCompatibleTextRendering = True
        Me.ЭкранBeholdаНаМесте1гоКанала_V.UseVisualStyleBackColor = True
        '
        'Табло_Экр
        '
        Me.Табло_Экр.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Табло_Экр.Cursor = System.Windows.Forms.Cursors.Default
        Me.Табло_Экр.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Табло_Экр.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Табло_Экр.Location = New System.Drawing.Point(654, 3)
        Me.Табло_Экр.Name = "Табло_Экр"
        Me.Табло_Экр.Size = New System.Drawing.Size(52, 24)
        Me.Табло_Экр.TabIndex = 518
        Me.Табло_Экр.Text = "Табло"
        Me.Табло_Экр.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ОбновитьЭкраны_кн
        '
        Me.ОбновитьЭкраны_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьЭкраны_кн.BackgroundImage = CType(resources.GetObject("ОбновитьЭкраны_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьЭкраны_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьЭкраны_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьЭкраны_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьЭкраны_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьЭкраны_кн.Image = CType(resources.GetObject("ОбновитьЭкраны_кн.Image"), System.Drawing.Image)
        Me.ОбновитьЭкраны_кн.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьЭкраны_кн.Location = New System.Drawing.Point(224, 13)
        Me.ОбновитьЭкраны_кн.Name = "ОбновитьЭкраны_кн"
        Me.ОбновитьЭкраны_кн.Size = New System.Drawing.Size(156, 50)
        Me.ОбновитьЭкраны_кн.TabIndex = 517
        Me.ОбновитьЭкраны_кн.Text = "Применить" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "внесённые" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "и" & _
            "зменения"
        Me.ОбновитьЭкраны_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ОбновитьЭкраны_кн.UseVisualStyleBackColor = False
        '
        'СвернутьЭ_кн
        '
        Me.СвернутьЭ_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СвернутьЭ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СвернутьЭ_кн.BackgroundImage = CType(resources.GetObject("СвернутьЭ_кн.BackgroundImage"), System.Drawing.Image)
        Me.СвернутьЭ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СвернутьЭ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СвернутьЭ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СвернутьЭ_кн.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СвернутьЭ_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СвернутьЭ_кн.Image = CType(resources.GetObject("СвернутьЭ_кн.Image"), System.Drawing.Image)
        Me.СвернутьЭ_кн.Location = New System.Drawing.Point(764, 3)
        Me.СвернутьЭ_кн.Name = "СвернутьЭ_кн"
        Me.СвернутьЭ_кн.Size = New System.Drawing.Size(27, 25)
        Me.СвернутьЭ_кн.TabIndex = 516
        Me.СвернутьЭ_кн.UseVisualStyleBackColor = False
        '
        'ОбновитьНастрЭ_кн
        '
        Me.ОбновитьНастрЭ_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ОбновитьНастрЭ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ОбновитьНастрЭ_кн.BackgroundImage = CType(resources.GetObject("ОбновитьНастрЭ_кн.BackgroundImage"), System.Drawing.Image)
        Me.ОбновитьНастрЭ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ОбновитьНастрЭ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ОбновитьНастрЭ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ОбновитьНастрЭ_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.ОбновитьНастрЭ_кн.Image = CType(resources.GetObject("ОбновитьНастрЭ_кн.Image"), System.Drawing.Image)
        Me.ОбновитьНастрЭ_кн.Location = New System.Drawing.Point(712, 3)
        Me.ОбновитьНастрЭ_кн.Name = "ОбновитьНастрЭ_кн"
        Me.ОбновитьНастрЭ_кн.Size = New System.Drawing.Size(27, 25)
        Me.ОбновитьНастрЭ_кн.TabIndex = 515
        Me.ОбновитьНастрЭ_кн.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ОбновитьНастрЭ_кн.UseVisualStyleBackColor = False
        '
        'СохранитьНастрЭ_кн
        '
        Me.СохранитьНастрЭ_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.СохранитьНастрЭ_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СохранитьНастрЭ_кн.BackgroundImage = CType(resources.GetObject("СохранитьНастрЭ_кн.BackgroundImage"), System.Drawing.Image)
        Me.СохранитьНастрЭ_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.СохранитьНастрЭ_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СохранитьНастрЭ_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.СохранитьНастрЭ_кн.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СохранитьНастрЭ_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.СохранитьНастрЭ_кн.Image = CType(resources.GetObject("СохранитьНастрЭ_кн.Image"), System.Drawing.Image)
        Me.СохранитьНастрЭ_кн.Location = New System.Drawing.Point(738, 3)
        Me.СохранитьНастрЭ_кн.Name = "СохранитьНастрЭ_кн"
        Me.СохранитьНастрЭ_кн.Size = New System.Drawing.Size(27, 25)
        Me.СохранитьНастрЭ_кн.TabIndex = 514
        Me.СохранитьНастрЭ_кн.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.СохранитьНастрЭ_кн.UseVisualStyleBackColor = False
        '
        'РазмерЭкрУменьш_кн
        '
        Me.РазмерЭкрУменьш_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.РазмерЭкрУменьш_кн.BackgroundImage = CType(resources.GetObject("РазмерЭкрУменьш_кн.BackgroundImage"), System.Drawing.Image)
        Me.РазмерЭкрУменьш_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.РазмерЭкрУменьш_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.РазмерЭкрУменьш_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.РазмерЭкрУменьш_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.РазмерЭкрУменьш_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.РазмерЭкрУменьш_кн.Image = CType(resources.GetObject("РазмерЭкрУменьш_кн.Image"), System.Drawing.Image)
        Me.РазмерЭкрУменьш_кн.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.РазмерЭкрУменьш_кн.Location = New System.Drawing.Point(13, 150)
        Me.РазмерЭкрУменьш_кн.Name = "РазмерЭкрУменьш_кн"
        Me.РазмерЭкрУменьш_кн.Size = New System.Drawing.Size(206, 25)
        Me.РазмерЭкрУменьш_кн.TabIndex = 513
        Me.РазмерЭкрУменьш_кн.Text = "Уменьшить размеры экранов"
        Me.РазмерЭкрУменьш_кн.UseVisualStyleBackColor = False
        '
        'РазмерЭкрУвелич_кн
        '
        Me.РазмерЭкрУвелич_кн.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.РазмерЭкрУвелич_кн.BackgroundImage = CType(resources.GetObject("РазмерЭкрУвелич_кн.BackgroundImage"), System.Drawing.Image)
        Me.РазмерЭкрУвелич_кн.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.РазмерЭкрУвелич_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.РазмерЭкрУвелич_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.РазмерЭкрУвелич_кн.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.РазмерЭкрУвелич_кн.ForeColor = System.Drawing.Color.Gainsboro
        Me.РазмерЭкрУвелич_кн.Image = CType(resources.GetObject("РазмерЭкрУвелич_кн.Image"), System.Drawing.Image)
        Me.РазмерЭкрУвелич_кн.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.РазмерЭкрУвелич_кн.Location = New System.Drawing.Point(13, 126)
        Me.РазмерЭкрУвелич_кн.Name = "РазмерЭкрУвелич_кн"
        Me.РазмерЭкрУвелич_кн.Size = New System.Drawing.Size(206, 25)
        Me.РазмерЭкрУвелич_кн.TabIndex = 512
        Me.РазмерЭкрУвелич_кн.Text = "Увеличить  размеры экранов"
        Me.РазмерЭкрУвелич_кн.UseVisualStyleBackColor = False
        '
        'Vert_CB
        '
        Me.Vert_CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Vert_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Vert_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Vert_CB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Vert_CB.ForeColor = System.Drawing.Color.Gainsboro
        Me.Vert_CB.FormattingEnabled = True
    End Sub

End Class
