<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
    Me.OK_кн = New System.Windows.Forms.Button
    Me.Sait_Lbl = New System.Windows.Forms.Label
    Me.Phone_Lbl = New System.Windows.Forms.Label
    Me.SiteLink = New System.Windows.Forms.LinkLabel
    Me.Email_Lbl = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Vers_lbl = New System.Windows.Forms.Label
    Me.AboutPicture_PB = New System.Windows.Forms.PictureBox
    Me.Закрыть_кн = New System.Windows.Forms.Label
    Me.age_TT = New System.Windows.Forms.PictureBox
    Me.age_BB = New System.Windows.Forms.PictureBox
    Me.age_RR = New System.Windows.Forms.PictureBox
    Me.age_LL = New System.Windows.Forms.PictureBox
    Me.Рли_Л = New System.Windows.Forms.Label
    Me.НазваниеПрограммы_lbl = New System.Windows.Forms.Label
    Me.Описание_lbl = New System.Windows.Forms.Label
    CType(Me.AboutPicture_PB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'OK_кн
    '
    Me.OK_кн.BackgroundImage = CType(resources.GetObject("OK_кн.BackgroundImage"), System.Drawing.Image)
    Me.OK_кн.Cursor = System.Windows.Forms.Cursors.Hand
    Me.OK_кн.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.OK_кн.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.OK_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.OK_кн.ForeColor = System.Drawing.Color.Gainsboro
    Me.OK_кн.Location = New System.Drawing.Point(515, 368)
    Me.OK_кн.Name = "OK_кн"
    Me.OK_кн.Size = New System.Drawing.Size(75, 24)
    Me.OK_кн.TabIndex = 454
    Me.OK_кн.Text = "&ОК"
    '
    'Sait_Lbl
    '
    Me.Sait_Lbl.AutoSize = True
    Me.Sait_Lbl.BackColor = System.Drawing.Color.Transparent
    Me.Sait_Lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Sait_Lbl.ForeColor = System.Drawing.Color.Silver
    Me.Sait_Lbl.Location = New System.Drawing.Point(400, 350)
    Me.Sait_Lbl.Name = "Sait_Lbl"
    Me.Sait_Lbl.Size = New System.Drawing.Size(99, 14)
    Me.Sait_Lbl.TabIndex = 453
    Me.Sait_Lbl.Text = "- сайт программы"
    Me.Sait_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Phone_Lbl
    '
    Me.Phone_Lbl.AutoSize = True
    Me.Phone_Lbl.BackColor = System.Drawing.Color.Transparent
    Me.Phone_Lbl.Cursor = System.Windows.Forms.Cursors.Default
    Me.Phone_Lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Phone_Lbl.ForeColor = System.Drawing.Color.Silver
    Me.Phone_Lbl.Location = New System.Drawing.Point(410, 365)
    Me.Phone_Lbl.Name = "Phone_Lbl"
    Me.Phone_Lbl.Size = New System.Drawing.Size(89, 14)
    Me.Phone_Lbl.TabIndex = 452
    Me.Phone_Lbl.Text = "8-900-000-00-00"
    Me.Phone_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'SiteLink
    '
    Me.SiteLink.ActiveLinkColor = System.Drawing.Color.OrangeRed
    Me.SiteLink.AutoSize = True
    Me.SiteLink.BackColor = System.Drawing.Color.Transparent
    Me.SiteLink.Cursor = System.Windows.Forms.Cursors.Hand
    Me.SiteLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.SiteLink.LinkColor = System.Drawing.Color.DodgerBlue
    Me.SiteLink.Location = New System.Drawing.Point(299, 350)
    Me.SiteLink.Name = "SiteLink"
    Me.SiteLink.Size = New System.Drawing.Size(95, 14)
    Me.SiteLink.TabIndex = 450
    Me.SiteLink.TabStop = True
    Me.SiteLink.Text = "www.product-site.example"
    Me.SiteLink.VisitedLinkColor = System.Drawing.Color.DodgerBlue
    '
    'Email_Lbl
    '
    Me.Email_Lbl.AutoSize = True
    Me.Email_Lbl.BackColor = System.Drawing.Color.Transparent
    Me.Email_Lbl.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Email_Lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Email_Lbl.ForeColor = System.Drawing.Color.DodgerBlue
    Me.Email_Lbl.Image = CType(resources.GetObject("Email_Lbl.Image"), System.Drawing.Image)
    Me.Email_Lbl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Email_Lbl.Location = New System.Drawing.Point(299, 365)
    Me.Email_Lbl.Name = "Email_Lbl"
    Me.Email_Lbl.Size = New System.Drawing.Size(110, 14)
    Me.Email_Lbl.TabIndex = 449
    Me.Email_Lbl.Text = "      info@product-site.example"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Silver
    Me.Label7.Location = New System.Drawing.Point(299, 379)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(183, 14)
    Me.Label7.TabIndex = 448
    Me.Label7.Text = "Copyright © Иван Петров 2014"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Vers_lbl
    '
    Me.Vers_lbl.AutoSize = True
    Me.Vers_lbl.BackColor = System.Drawing.Color.Transparent
    Me.Vers_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Vers_lbl.ForeColor = System.Drawing.Color.Silver
    Me.Vers_lbl.Location = New System.Drawing.Point(298, 268)
    Me.Vers_lbl.Name = "Vers_lbl"
    Me.Vers_lbl.Size = New System.Drawing.Size(44, 14)
    Me.Vers_lbl.TabIndex = 447
    Me.Vers_lbl.Text = "Версия"
    Me.Vers_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AboutPicture_PB
    '
    Me.AboutPicture_PB.Image = CType(resources.GetObject("AboutPicture_PB.Image"), System.Drawing.Image)
    Me.AboutPicture_PB.ImageLocation = ""
    Me.AboutPicture_PB.Location = New System.Drawing.Point(0, 0)
    Me.AboutPicture_PB.Name = "AboutPicture_PB"
    Me.AboutPicture_PB.Size = New System.Drawing.Size(293, 402)
    Me.AboutPicture_PB.TabIndex = 455
    Me.AboutPicture_PB.TabStop = False
    '
    'Закрыть_кн
    '
    Me.Закрыть_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Закрыть_кн.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Закрыть_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Закрыть_кн.ForeColor = System.Drawing.Color.DarkGray
    Me.Закрыть_кн.Image = CType(resources.GetObject("Закрыть_кн.Image"), System.Drawing.Image)
    Me.Закрыть_кн.Location = New System.Drawing.Point(572, 4)
    Me.Закрыть_кн.Name = "Закрыть_кн"
    Me.Закрыть_кн.Size = New System.Drawing.Size(17, 16)
    Me.Закрыть_кн.TabIndex = 457
    '
    'age_TT
    '
    Me.age_TT.BackColor = System.Drawing.Color.Silver
    Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.age_TT.Cursor = System.Windows.Forms.Cursors.Default
    Me.age_TT.Location = New System.Drawing.Point(302, 204)
    Me.age_TT.Name = "age_TT"
    Me.age_TT.Size = New System.Drawing.Size(100, 10)
    Me.age_TT.TabIndex = 622
    Me.age_TT.TabStop = False
    '
    'age_BB
    '
    Me.age_BB.BackColor = System.Drawing.Color.Silver
    Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.age_BB.Cursor = System.Windows.Forms.Cursors.Default
    Me.age_BB.Location = New System.Drawing.Point(302, 234)
    Me.age_BB.Name = "age_BB"
    Me.age_BB.Size = New System.Drawing.Size(100, 10)
    Me.age_BB.TabIndex = 621
    Me.age_BB.TabStop = False
    '
    'age_RR
    '
    Me.age_RR.BackColor = System.Drawing.Color.Silver
    Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.age_RR.Location = New System.Drawing.Point(392, 204)
    Me.age_RR.Name = "age_RR"
    Me.age_RR.Size = New System.Drawing.Size(10, 30)
    Me.age_RR.TabIndex = 620
    Me.age_RR.TabStop = False
    '
    'age_LL
    '
    Me.age_LL.BackColor = System.Drawing.Color.Silver
    Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.age_LL.Location = New System.Drawing.Point(302, 204)
    Me.age_LL.Name = "age_LL"
    Me.age_LL.Size = New System.Drawing.Size(10, 30)
    Me.age_LL.TabIndex = 619
    Me.age_LL.TabStop = False
    '
    'Рли_Л
    '
    Me.Рли_Л.BackColor = System.Drawing.Color.Transparent
    Me.Рли_Л.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Рли_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Рли_Л.ForeColor = System.Drawing.Color.Tomato
    Me.Рли_Л.Location = New System.Drawing.Point(298, 282)
    Me.Рли_Л.Name = "Рли_Л"
    Me.Рли_Л.Size = New System.Drawing.Size(292, 62)
    Me.Рли_Л.TabIndex = 623
    Me.Рли_Л.Text = "Программа HЕ зарегистрирована." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для отправки заявки на регистрацию" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(пр" & _
        "ограмма должна быть оплачена)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "нажмите эту надпись."
    Me.Рли_Л.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'НазваниеПрограммы_lbl
    '
    Me.НазваниеПрограммы_lbl.BackColor = System.Drawing.Color.Transparent
    Me.НазваниеПрограммы_lbl.Font = New System.Drawing.Font("Arial Narrow", 21.75!)
    Me.НазваниеПрограммы_lbl.ForeColor = System.Drawing.Color.DodgerBlue
    Me.НазваниеПрограммы_lbl.Location = New System.Drawing.Point(298, 48)
    Me.НазваниеПрограммы_lbl.Name = "НазваниеПрограммы_lbl"
    Me.НазваниеПрограммы_lbl.Size = New System.Drawing.Size(292, 42)
    Me.НазваниеПрограммы_lbl.TabIndex = 630
    Me.НазваниеПрограммы_lbl.Text = "Название программы"
    Me.НазваниеПрограммы_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Описание_lbl
    '
    Me.Описание_lbl.BackColor = System.Drawing.Color.Transparent
    Me.Описание_lbl.Font = New System.Drawing.Font("Arial", 9.0!)
    Me.Описание_lbl.ForeColor = System.Drawing.Color.Silver
    Me.Описание_lbl.Location = New System.Drawing.Point(298, 98)
    Me.Описание_lbl.Name = "Описание_lbl"
    Me.Описание_lbl.Size = New System.Drawing.Size(292, 94)
    Me.Описание_lbl.TabIndex = 631
    Me.Описание_lbl.Text = "Контроль аналоговых телевизионных каналов:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "• замирания картинки," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "• отсутствия несущей частоты/видео" & _
        "-сигнала" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "• отсутствия звука" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "со звуковым, визуальным, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "СМС- и e-mail-оповещением."
    '
    'About
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(598, 402)
    Me.Controls.Add(Me.Описание_lbl)
    Me.Controls.Add(Me.НазваниеПрограммы_lbl)
    Me.Controls.Add(Me.Рли_Л)
    Me.Controls.Add(Me.age_TT)
    Me.Controls.Add(Me.age_BB)
    Me.Controls.Add(Me.age_RR)
    Me.Controls.Add(Me.age_LL)
    Me.Controls.Add(Me.Закрыть_кн)
    Me.Controls.Add(Me.OK_кн)
    Me.Controls.Add(Me.Sait_Lbl)
    Me.Controls.Add(Me.Phone_Lbl)
    Me.Controls.Add(Me.SiteLink)
    Me.Controls.Add(Me.Email_Lbl)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Vers_lbl)
    Me.Controls.Add(Me.AboutPicture_PB)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(598, 402)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(598, 402)
    Me.Name = "About"
    Me.Padding = New System.Windows.Forms.Padding(9)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "О программе Elvidex"
    Me.TopMost = True
    CType(Me.AboutPicture_PB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Sait_Lbl As System.Windows.Forms.Label
  Friend WithEvents Phone_Lbl As System.Windows.Forms.Label
  Friend WithEvents SiteLink As System.Windows.Forms.LinkLabel
  Friend WithEvents Email_Lbl As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Vers_lbl As System.Windows.Forms.Label
  Friend WithEvents AboutPicture_PB As System.Windows.Forms.PictureBox
  Private WithEvents OK_кн As System.Windows.Forms.Button
  Friend WithEvents Закрыть_кн As System.Windows.Forms.Label
  Friend WithEvents age_TT As System.Windows.Forms.PictureBox
  Friend WithEvents age_BB As System.Windows.Forms.PictureBox
  Friend WithEvents age_RR As System.Windows.Forms.PictureBox
  Friend WithEvents age_LL As System.Windows.Forms.PictureBox
  Friend WithEvents Рли_Л As System.Windows.Forms.Label
  Friend WithEvents НазваниеПрограммы_lbl As System.Windows.Forms.Label
  Friend WithEvents Описание_lbl As System.Windows.Forms.Label

End Class
