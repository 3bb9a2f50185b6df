<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SCREENs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SCREENs))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Duty_PB = New System.Windows.Forms.PictureBox()
        Me.НазвКанала_lbl = New System.Windows.Forms.Label()
        Me.ШиринаНазвКан_lbl = New System.Windows.Forms.Label()
        Me.age_TT = New System.Windows.Forms.PictureBox()
        Me.age_BB = New System.Windows.Forms.PictureBox()
        Me.age_RR = New System.Windows.Forms.PictureBox()
        Me.age_LL = New System.Windows.Forms.PictureBox()
        CType(Me.Duty_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Выберите файл рисунка"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Screens"
        Me.NotifyIcon1.Visible = True
        '
        'Duty_PB
        '
        Me.Duty_PB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Duty_PB.Location = New System.Drawing.Point(121, 119)
        Me.Duty_PB.Name = "Duty_PB"
        Me.Duty_PB.Size = New System.Drawing.Size(100, 50)
        Me.Duty_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Duty_PB.TabIndex = 267
        Me.Duty_PB.TabStop = False
        Me.Duty_PB.Visible = False
        '
        'НазвКанала_lbl
        '
        Me.НазвКанала_lbl.AutoSize = True
        Me.НазвКанала_lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.НазвКанала_lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.НазвКанала_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.НазвКанала_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.НазвКанала_lbl.Location = New System.Drawing.Point(118, 74)
        Me.НазвКанала_lbl.Name = "НазвКанала_lbl"
        Me.НазвКанала_lbl.Size = New System.Drawing.Size(128, 16)
        Me.НазвКанала_lbl.TabIndex = 461
        Me.НазвКанала_lbl.Text = "НАЗВАНИЕ канала"
        Me.НазвКанала_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.НазвКанала_lbl.Visible = False
        '
        'ШиринаНазвКан_lbl
        '
        Me.ШиринаНазвКан_lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ШиринаНазвКан_lbl.ForeColor = System.Drawing.Color.Gainsboro
        Me.ШиринаНазвКан_lbl.Location = New System.Drawing.Point(272, 73)
        Me.ШиринаНазвКан_lbl.Name = "ШиринаНазвКан_lbl"
        Me.ШиринаНазвКан_lbl.Size = New System.Drawing.Size(145, 20)
        Me.ШиринаНазвКан_lbl.TabIndex = 514
        Me.ШиринаНазвКан_lbl.Text = "Ширина назв канала"
        Me.ШиринаНазвКан_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ШиринаНазвКан_lbl.Visible = False
        '
        'age_TT
        '
        Me.age_TT.BackColor = System.Drawing.Color.Transparent
        Me.age_TT.BackgroundImage = CType(resources.GetObject("age_TT.BackgroundImage"), System.Drawing.Image)
        Me.age_TT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_TT.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_TT.Location = New System.Drawing.Point(275, 129)
        Me.age_TT.Name = "age_TT"
        Me.age_TT.Size = New System.Drawing.Size(100, 10)
        Me.age_TT.TabIndex = 614
        Me.age_TT.TabStop = False
        '
        'age_BB
        '
        Me.age_BB.BackColor = System.Drawing.Color.Transparent
        Me.age_BB.BackgroundImage = CType(resources.GetObject("age_BB.BackgroundImage"), System.Drawing.Image)
        Me.age_BB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_BB.Cursor = System.Windows.Forms.Cursors.Default
        Me.age_BB.Location = New System.Drawing.Point(275, 159)
        Me.age_BB.Name = "age_BB"
        Me.age_BB.Size = New System.Drawing.Size(100, 10)
        Me.age_BB.TabIndex = 613
        Me.age_BB.TabStop = False
        '
        'age_RR
        '
        Me.age_RR.BackColor = System.Drawing.Color.Transparent
        Me.age_RR.BackgroundImage = CType(resources.GetObject("age_RR.BackgroundImage"), System.Drawing.Image)
        Me.age_RR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_RR.Location = New System.Drawing.Point(365, 129)
        Me.age_RR.Name = "age_RR"
        Me.age_RR.Size = New System.Drawing.Size(10, 30)
        Me.age_RR.TabIndex = 612
        Me.age_RR.TabStop = False
        '
        'age_LL
        '
        Me.age_LL.BackColor = System.Drawing.Color.Transparent
        Me.age_LL.BackgroundImage = CType(resources.GetObject("age_LL.BackgroundImage"), System.Drawing.Image)
        Me.age_LL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.age_LL.Location = New System.Drawing.Point(275, 129)
        Me.age_LL.Name = "age_LL"
        Me.age_LL.Size = New System.Drawing.Size(10, 30)
        Me.age_LL.TabIndex = 611
        Me.age_LL.TabStop = False
        '
        'SCREENs
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(629, 338)
        Me.Controls.Add(Me.age_TT)
        Me.Controls.Add(Me.age_BB)
        Me.Controls.Add(Me.age_RR)
        Me.Controls.Add(Me.age_LL)
        Me.Controls.Add(Me.ШиринаНазвКан_lbl)
        Me.Controls.Add(Me.НазвКанала_lbl)
        Me.Controls.Add(Me.Duty_PB)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "SCREENs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCREENs"
        CType(Me.Duty_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_TT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_BB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_RR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_LL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents НазвКанала_lbl As System.Windows.Forms.Label
    Friend WithEvents ШиринаНазвКан_lbl As System.Windows.Forms.Label
    Friend WithEvents age_TT As System.Windows.Forms.PictureBox
    Friend WithEvents age_BB As System.Windows.Forms.PictureBox
    Friend WithEvents age_RR As System.Windows.Forms.PictureBox
    Friend WithEvents age_LL As System.Windows.Forms.PictureBox
    Public WithEvents Duty_PB As System.Windows.Forms.PictureBox
End Class
