<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ФЗД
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ФЗД))
        Me.ChanalName_lbl = New System.Windows.Forms.Label()
        Me.Квадрат_4 = New System.Windows.Forms.Panel()
        Me.Квадрат_1 = New System.Windows.Forms.Panel()
        Me.Квадрат_13 = New System.Windows.Forms.Panel()
        Me.Квадрат_3 = New System.Windows.Forms.Panel()
        Me.Квадрат_11 = New System.Windows.Forms.Panel()
        Me.Квадрат_10 = New System.Windows.Forms.Panel()
        Me.Квадрат_5 = New System.Windows.Forms.Panel()
        Me.Квадрат_9 = New System.Windows.Forms.Panel()
        Me.Квадрат_7 = New System.Windows.Forms.Panel()
        Me.Квадрат_2 = New System.Windows.Forms.Panel()
        Me.Квадрат_8 = New System.Windows.Forms.Panel()
        Me.Квадрат_12 = New System.Windows.Forms.Panel()
        Me.Квадрат_6 = New System.Windows.Forms.Panel()
        Me.ZamerzRaz_lbl = New System.Windows.Forms.Label()
        Me.ElClock_lbl = New System.Windows.Forms.Label()
        Me.СтопМе_Л = New System.Windows.Forms.Label()
        Me.СтартМе_Л = New System.Windows.Forms.Label()
        Me.HideFZ_lbl = New System.Windows.Forms.Label()
        Me.FnOnOff_lbl = New System.Windows.Forms.Label()
        Me.AlarmOnOff_Л = New System.Windows.Forms.Label()
        Me.Расписание_Tmr = New System.Windows.Forms.Timer(Me.components)
        Me.age_TT = New System.Windows.Forms.PictureBox()
        Me.age_BB = New System.Windows.Forms.PictureBox()
        Me.age_RR = New System.Windows.Forms.PictureBox()
        Me.age_LL = New System.Windows.Forms.PictureBox()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChanalName_lbl
        '
        Me.ChanalName_lbl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ChanalName_lbl.BackColor = System.Drawing.Color.Gray
        Me.ChanalName_lbl.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.ChanalName_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChanalName_lbl.ForeColor = System.Drawing.Color.White
        Me.ChanalName_lbl.Location = New System.Drawing.Point(0, 90)
        Me.ChanalName_lbl.Name = "ChanalName_lbl"
        Me.ChanalName_lbl.Size = New System.Drawing.Size(160, 20)
        Me.ChanalName_lbl.TabIndex = 1
        Me.ChanalName_lbl.Text = "Замирание"
        Me.ChanalName_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Квадрат_4
        '
        Me.Квадрат_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_4.Location = New System.Drawing.Point(46, 70)
        Me.Квадрат_4.Name = "Квадрат_4"
        Me.Квадрат_4.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_4.TabIndex = 211
        Me.Квадрат_4.Visible = False
        '
        'Квадрат_1
        '
        Me.Квадрат_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_1.Location = New System.Drawing.Point(8, 91)
        Me.Квадрат_1.Name = "Квадрат_1"
        Me.Квадрат_1.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_1.TabIndex = 212
        Me.Квадрат_1.Visible = False
        '
        'Квадрат_13
        '
        Me.Квадрат_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_13.Location = New System.Drawing.Point(141, 5)
        Me.Квадрат_13.Name = "Квадрат_13"
        Me.Квадрат_13.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_13.TabIndex = 214
        Me.Квадрат_13.Visible = False
        '
        'Квадрат_3
        '
        Me.Квадрат_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_3.Location = New System.Drawing.Point(8, 5)
        Me.Квадрат_3.Name = "Квадрат_3"
        Me.Квадрат_3.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_3.TabIndex = 213
        Me.Квадрат_3.Visible = False
        '
        'Квадрат_11
        '
        Me.Квадрат_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_11.Location = New System.Drawing.Point(141, 91)
        Me.Квадрат_11.Name = "Квадрат_11"
        Me.Квадрат_11.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_11.TabIndex = 215
        Me.Квадрат_11.Visible = False
        '
        'Квадрат_10
        '
        Me.Квадрат_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_10.Location = New System.Drawing.Point(104, 28)
        Me.Квадрат_10.Name = "Квадрат_10"
        Me.Квадрат_10.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_10.TabIndex = 212
        Me.Квадрат_10.Visible = False
        '
        'Квадрат_5
        '
        Me.Квадрат_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_5.Location = New System.Drawing.Point(45, 28)
        Me.Квадрат_5.Name = "Квадрат_5"
        Me.Квадрат_5.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_5.TabIndex = 212
        Me.Квадрат_5.Visible = False
        '
        'Квадрат_9
        '
        Me.Квадрат_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_9.Location = New System.Drawing.Point(104, 71)
        Me.Квадрат_9.Name = "Квадрат_9"
        Me.Квадрат_9.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_9.TabIndex = 213
        Me.Квадрат_9.Visible = False
        '
        'Квадрат_7
        '
        Me.Квадрат_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_7.Location = New System.Drawing.Point(75, 49)
        Me.Квадрат_7.Name = "Квадрат_7"
        Me.Квадрат_7.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_7.TabIndex = 213
        Me.Квадрат_7.Visible = False
        '
        'Квадрат_2
        '
        Me.Квадрат_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_2.Location = New System.Drawing.Point(8, 49)
        Me.Квадрат_2.Name = "Квадрат_2"
        Me.Квадрат_2.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_2.TabIndex = 213
        Me.Квадрат_2.Visible = False
        '
        'Квадрат_8
        '
        Me.Квадрат_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_8.Location = New System.Drawing.Point(75, 5)
        Me.Квадрат_8.Name = "Квадрат_8"
        Me.Квадрат_8.Size = New System.Drawing.Size(12, 12)
        Me.Квадрат_8.TabIndex = 214
        Me.Квадрат_8.Visible = False
        '
        'Квадрат_12
        '
        Me.Квадрат_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_12.Location = New System.Drawing.Point(141, 49)
        Me.Квадрат_12.Name = "Квадрат_12"
        Me.Квадрат_12.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_12.TabIndex = 215
        Me.Квадрат_12.Visible = False
        '
        'Квадрат_6
        '
        Me.Квадрат_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Квадрат_6.Location = New System.Drawing.Point(75, 91)
        Me.Квадрат_6.Name = "Квадрат_6"
        Me.Квадрат_6.Size = New System.Drawing.Size(10, 10)
        Me.Квадрат_6.TabIndex = 216
        Me.Квадрат_6.Visible = False
        '
        'ZamerzRaz_lbl
        '
        Me.ZamerzRaz_lbl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZamerzRaz_lbl.AutoSize = True
        Me.ZamerzRaz_lbl.BackColor = System.Drawing.Color.Transparent
        Me.ZamerzRaz_lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZamerzRaz_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ZamerzRaz_lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ZamerzRaz_lbl.Location = New System.Drawing.Point(72, 12)
        Me.ZamerzRaz_lbl.Name = "ZamerzRaz_lbl"
        Me.ZamerzRaz_lbl.Size = New System.Drawing.Size(22, 16)
        Me.ZamerzRaz_lbl.TabIndex = 217
        Me.ZamerzRaz_lbl.Text = "00"
        Me.ZamerzRaz_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ElClock_lbl
        '
        Me.ElClock_lbl.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ElClock_lbl.AutoSize = True
        Me.ElClock_lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.ElClock_lbl.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ElClock_lbl.Location = New System.Drawing.Point(74, 24)
        Me.ElClock_lbl.Name = "ElClock_lbl"
        Me.ElClock_lbl.Size = New System.Drawing.Size(17, 15)
        Me.ElClock_lbl.TabIndex = 218
        Me.ElClock_lbl.Text = "00"
        Me.ElClock_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ElClock_lbl.Visible = False
        '
        'СтопМе_Л
        '
        Me.СтопМе_Л.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.СтопМе_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СтопМе_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СтопМе_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СтопМе_Л.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.СтопМе_Л.Image = CType(resources.GetObject("СтопМе_Л.Image"), System.Drawing.Image)
        Me.СтопМе_Л.Location = New System.Drawing.Point(83, 2)
        Me.СтопМе_Л.Name = "СтопМе_Л"
        Me.СтопМе_Л.Size = New System.Drawing.Size(10, 10)
        Me.СтопМе_Л.TabIndex = 220
        Me.СтопМе_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.СтопМе_Л.Visible = False
        '
        'СтартМе_Л
        '
        Me.СтартМе_Л.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.СтартМе_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.СтартМе_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.СтартМе_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СтартМе_Л.ForeColor = System.Drawing.Color.DarkGreen
        Me.СтартМе_Л.Image = CType(resources.GetObject("СтартМе_Л.Image"), System.Drawing.Image)
        Me.СтартМе_Л.Location = New System.Drawing.Point(83, 2)
        Me.СтартМе_Л.Name = "СтартМе_Л"
        Me.СтартМе_Л.Size = New System.Drawing.Size(10, 10)
        Me.СтартМе_Л.TabIndex = 221
        Me.СтартМе_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.СтартМе_Л.Visible = False
        '
        'HideFZ_lbl
        '
        Me.HideFZ_lbl.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.HideFZ_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HideFZ_lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HideFZ_lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.HideFZ_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.HideFZ_lbl.Image = CType(resources.GetObject("HideFZ_lbl.Image"), System.Drawing.Image)
        Me.HideFZ_lbl.Location = New System.Drawing.Point(65, 2)
        Me.HideFZ_lbl.Name = "HideFZ_lbl"
        Me.HideFZ_lbl.Size = New System.Drawing.Size(11, 10)
        Me.HideFZ_lbl.TabIndex = 222
        Me.HideFZ_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HideFZ_lbl.Visible = False
        '
        'FnOnOff_lbl
        '
        Me.FnOnOff_lbl.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FnOnOff_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FnOnOff_lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FnOnOff_lbl.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FnOnOff_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.FnOnOff_lbl.Image = My.Resources.Fn_Off
        Me.FnOnOff_lbl.Location = New System.Drawing.Point(98, 2)
        Me.FnOnOff_lbl.Name = "FnOnOff_lbl"
        Me.FnOnOff_lbl.Size = New System.Drawing.Size(10, 10)
        Me.FnOnOff_lbl.TabIndex = 223
        Me.FnOnOff_lbl.Text = "    Off"
        Me.FnOnOff_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FnOnOff_lbl.Visible = False
        '
        'AlarmOnOff_Л
        '
        Me.AlarmOnOff_Л.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AlarmOnOff_Л.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AlarmOnOff_Л.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlarmOnOff_Л.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AlarmOnOff_Л.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlarmOnOff_Л.Image = CType(resources.GetObject("AlarmOnOff_Л.Image"), System.Drawing.Image)
        Me.AlarmOnOff_Л.Location = New System.Drawing.Point(50, 2)
        Me.AlarmOnOff_Л.Name = "AlarmOnOff_Л"
        Me.AlarmOnOff_Л.Size = New System.Drawing.Size(11, 10)
        Me.AlarmOnOff_Л.TabIndex = 224
        Me.AlarmOnOff_Л.Text = "    On"
        Me.AlarmOnOff_Л.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AlarmOnOff_Л.Visible = False
        '
        'Расписание_Tmr
        '
        Me.Расписание_Tmr.Interval = 40000
        '
        'age_TT
        '
        Me.age_TT.BackColor = System.Drawing.Color.White
        Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_TT.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_TT.Location = New System.Drawing.Point(24, 44)
        Me.age_TT.Name = "age_TT"
        Me.age_TT.Size = New System.Drawing.Size(100, 10)
        Me.age_TT.TabIndex = 614
        Me.age_TT.TabStop = False
        '
        'age_BB
        '
        Me.age_BB.BackColor = System.Drawing.Color.White
        Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_BB.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_BB.Location = New System.Drawing.Point(24, 74)
        Me.age_BB.Name = "age_BB"
        Me.age_BB.Size = New System.Drawing.Size(100, 10)
        Me.age_BB.TabIndex = 613
        Me.age_BB.TabStop = False
        '
        'age_RR
        '
        Me.age_RR.BackColor = System.Drawing.Color.White
        Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_RR.Location = New System.Drawing.Point(114, 44)
        Me.age_RR.Name = "age_RR"
        Me.age_RR.Size = New System.Drawing.Size(10, 30)
        Me.age_RR.TabIndex = 612
        Me.age_RR.TabStop = False
        '
        'age_LL
        '
        Me.age_LL.BackColor = System.Drawing.Color.White
        Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_LL.Location = New System.Drawing.Point(24, 44)
        Me.age_LL.Name = "age_LL"
        Me.age_LL.Size = New System.Drawing.Size(10, 30)
        Me.age_LL.TabIndex = 611
        Me.age_LL.TabStop = False
        '
        'ФЗД
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(160, 110)
        Me.ControlBox = False
        Me.Controls.Add(Me.age_TT)
        Me.Controls.Add(Me.age_BB)
        Me.Controls.Add(Me.age_RR)
        Me.Controls.Add(Me.age_LL)
        Me.Controls.Add(Me.ZamerzRaz_lbl)
        Me.Controls.Add(Me.AlarmOnOff_Л)
        Me.Controls.Add(Me.FnOnOff_lbl)
        Me.Controls.Add(Me.HideFZ_lbl)
        Me.Controls.Add(Me.СтартМе_Л)
        Me.Controls.Add(Me.ElClock_lbl)
        Me.Controls.Add(Me.Квадрат_6)
        Me.Controls.Add(Me.Квадрат_12)
        Me.Controls.Add(Me.Квадрат_8)
        Me.Controls.Add(Me.Квадрат_2)
        Me.Controls.Add(Me.Квадрат_7)
        Me.Controls.Add(Me.Квадрат_9)
        Me.Controls.Add(Me.Квадрат_5)
        Me.Controls.Add(Me.Квадрат_11)
        Me.Controls.Add(Me.Квадрат_13)
        Me.Controls.Add(Me.Квадрат_10)
        Me.Controls.Add(Me.Квадрат_1)
        Me.Controls.Add(Me.Квадрат_3)
        Me.Controls.Add(Me.Квадрат_4)
        Me.Controls.Add(Me.СтопМе_Л)
        Me.Controls.Add(Me.ChanalName_lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(60, 46)
        Me.Name = "ФЗД"
        Me.Opacity = 0.0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Замирание"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.DarkGray
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Квадрат_4 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_1 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_13 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_3 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_11 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_10 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_9 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_5 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_7 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_2 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_8 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_12 As System.Windows.Forms.Panel
    Friend WithEvents Квадрат_6 As System.Windows.Forms.Panel
    Friend WithEvents ZamerzRaz_lbl As System.Windows.Forms.Label
    Friend WithEvents ElClock_lbl As System.Windows.Forms.Label
    Friend WithEvents СтопМе_Л As System.Windows.Forms.Label
    Friend WithEvents СтартМе_Л As System.Windows.Forms.Label
    Friend WithEvents HideFZ_lbl As System.Windows.Forms.Label
    Public WithEvents FnOnOff_lbl As System.Windows.Forms.Label
    Friend WithEvents AlarmOnOff_Л As System.Windows.Forms.Label
    Friend WithEvents Расписание_Tmr As System.Windows.Forms.Timer
    Friend WithEvents ChanalName_lbl As System.Windows.Forms.Label
    Friend WithEvents age_TT As System.Windows.Forms.PictureBox
    Friend WithEvents age_BB As System.Windows.Forms.PictureBox
    Friend WithEvents age_RR As System.Windows.Forms.PictureBox
    Friend WithEvents age_LL As System.Windows.Forms.PictureBox
End Class
