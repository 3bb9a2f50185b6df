<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prosmotr
    Inherits System.Windows.Forms.Form

    'Форма переопределяет метод Dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Prosmotr))
        Me.PictBox_PB = New System.Windows.Forms.PictureBox()
        Me.Подсказки_lbl = New System.Windows.Forms.Label()
        Me.СнимкаНет_lbl = New System.Windows.Forms.Label()
        Me.Close_кн = New System.Windows.Forms.Label()
        Me.age_TT = New System.Windows.Forms.PictureBox()
        Me.age_BB = New System.Windows.Forms.PictureBox()
        Me.age_RR = New System.Windows.Forms.PictureBox()
        Me.age_LL = New System.Windows.Forms.PictureBox()
        Me.Режим_lbl = New System.Windows.Forms.Label()
        Me.Невидимый_lbl = New System.Windows.Forms.Label()
        CType(Me.PictBox_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictBox_PB
        '
        Me.PictBox_PB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.PictBox_PB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictBox_PB.Location = New System.Drawing.Point(0, 0)
        Me.PictBox_PB.Name = "PictBox_PB"
        Me.PictBox_PB.Size = New System.Drawing.Size(379, 230)
        Me.PictBox_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictBox_PB.TabIndex = 36
        Me.PictBox_PB.TabStop = False
        '
        'Подсказки_lbl
        '
        Me.Подсказки_lbl.AutoSize = True
        Me.Подсказки_lbl.ForeColor = System.Drawing.Color.Silver
        Me.Подсказки_lbl.Location = New System.Drawing.Point(12, 4)
        Me.Подсказки_lbl.Name = "Подсказки_lbl"
        Me.Подсказки_lbl.Size = New System.Drawing.Size(343, 208)
        Me.Подсказки_lbl.TabIndex = 44
        Me.Подсказки_lbl.Text = resources.GetString("Подсказки_lbl.Text")
        '
        'СнимкаНет_lbl
        '
        Me.СнимкаНет_lbl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.СнимкаНет_lbl.AutoSize = True
        Me.СнимкаНет_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.СнимкаНет_lbl.Font = New System.Drawing.Font("Arial Narrow", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.СнимкаНет_lbl.ForeColor = System.Drawing.Color.DarkGray
        Me.СнимкаНет_lbl.Location = New System.Drawing.Point(99, 405)
        Me.СнимкаНет_lbl.Name = "СнимкаНет_lbl"
        Me.СнимкаНет_lbl.Size = New System.Drawing.Size(280, 57)
        Me.СнимкаНет_lbl.TabIndex = 52
        Me.СнимкаНет_lbl.Text = "СНИМКА НЕТ"
        '
        'Close_кн
        '
        Me.Close_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Close_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Close_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Close_кн.ForeColor = System.Drawing.Color.DarkGray
        Me.Close_кн.Image = CType(resources.GetObject("Close_кн.Image"), System.Drawing.Image)
        Me.Close_кн.Location = New System.Drawing.Point(452, 4)
        Me.Close_кн.Name = "Close_кн"
        Me.Close_кн.Size = New System.Drawing.Size(17, 16)
        Me.Close_кн.TabIndex = 57
        '
        'age_TT
        '
        Me.age_TT.BackColor = System.Drawing.Color.Silver
        Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_TT.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.age_TT.Location = New System.Drawing.Point(109, 247)
        Me.age_TT.Name = "age_TT"
        Me.age_TT.Size = New System.Drawing.Size(100, 10)
        Me.age_TT.TabIndex = 622
        Me.age_TT.TabStop = False
        '
        'age_BB
        '
        Me.age_BB.BackColor = System.Drawing.Color.Silver
        Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_BB.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.age_BB.Location = New System.Drawing.Point(109, 277)
        Me.age_BB.Name = "age_BB"
        Me.age_BB.Size = New System.Drawing.Size(100, 10)
        Me.age_BB.TabIndex = 621
        Me.age_BB.TabStop = False
        '
        'age_RR
        '
        Me.age_RR.BackColor = System.Drawing.Color.Silver
        Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_RR.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.age_RR.Location = New System.Drawing.Point(199, 247)
        Me.age_RR.Name = "age_RR"
        Me.age_RR.Size = New System.Drawing.Size(10, 30)
        Me.age_RR.TabIndex = 620
        Me.age_RR.TabStop = False
        '
        'age_LL
        '
        Me.age_LL.BackColor = System.Drawing.Color.Silver
        Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_LL.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.age_LL.Location = New System.Drawing.Point(109, 247)
        Me.age_LL.Name = "age_LL"
        Me.age_LL.Size = New System.Drawing.Size(10, 30)
        Me.age_LL.TabIndex = 619
        Me.age_LL.TabStop = False
        '
        'Режим_lbl
        '
        Me.Режим_lbl.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Режим_lbl.AutoSize = True
        Me.Режим_lbl.BackColor = System.Drawing.Color.Transparent
        Me.Режим_lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Режим_lbl.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Режим_lbl.ForeColor = System.Drawing.Color.DarkGray
        Me.Режим_lbl.Location = New System.Drawing.Point(198, 4)
        Me.Режим_lbl.Name = "Режим_lbl"
        Me.Режим_lbl.Size = New System.Drawing.Size(77, 25)
        Me.Режим_lbl.TabIndex = 623
        Me.Режим_lbl.Text = "РЕЖИМ"
        '
        'Невидимый_lbl
        '
        Me.Невидимый_lbl.AutoSize = True
        Me.Невидимый_lbl.ForeColor = System.Drawing.Color.Silver
        Me.Невидимый_lbl.Location = New System.Drawing.Point(12, 288)
        Me.Невидимый_lbl.Name = "Невидимый_lbl"
        Me.Невидимый_lbl.Size = New System.Drawing.Size(277, 104)
        Me.Невидимый_lbl.TabIndex = 624
        Me.Невидимый_lbl.Text = resources.GetString("Невидимый_lbl.Text")
        Me.Невидимый_lbl.Visible = False
        '
        'Prosmotr
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(472, 473)
        Me.Controls.Add(Me.Невидимый_lbl)
        Me.Controls.Add(Me.Режим_lbl)
        Me.Controls.Add(Me.age_TT)
        Me.Controls.Add(Me.age_BB)
        Me.Controls.Add(Me.age_RR)
        Me.Controls.Add(Me.age_LL)
        Me.Controls.Add(Me.Close_кн)
        Me.Controls.Add(Me.СнимкаНет_lbl)
        Me.Controls.Add(Me.Подсказки_lbl)
        Me.Controls.Add(Me.PictBox_PB)
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(60, 46)
        Me.Name = "Prosmotr"
        Me.ShowInTaskbar = False
        Me.Text = "Просмотр фотоотчёта"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.DimGray
        CType(Me.PictBox_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region "Берёмся за рамку"
    Friend WithEvents PictBox_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Подсказки_lbl As System.Windows.Forms.Label
    Friend WithEvents СнимкаНет_lbl As System.Windows.Forms.Label
    Friend WithEvents Close_кн As System.Windows.Forms.Label
    Friend WithEvents age_TT As System.Windows.Forms.PictureBox
    Friend WithEvents age_BB As System.Windows.Forms.PictureBox
    Friend WithEvents age_RR As System.Windows.Forms.PictureBox
    Friend WithEvents age_LL As System.Windows.Forms.PictureBox
    Friend WithEvents Режим_lbl As System.Windows.Forms.Label
    Friend WithEvents Невидимый_lbl As System.Windows.Forms.Label

#End Region

End Class
