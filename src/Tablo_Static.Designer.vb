<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tablo_Static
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tablo_Static))
        Me.Tablo_lbl = New System.Windows.Forms.Label
        Me.ClR = New System.Windows.Forms.Label
        Me.EnP = New System.Windows.Forms.Label
        Me.Close_кн = New System.Windows.Forms.Label
        Me.СкрытьБаннерЧерез4с_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Tablo_lbl
        '
        Me.Tablo_lbl.AutoSize = True
        Me.Tablo_lbl.BackColor = System.Drawing.Color.OrangeRed
        Me.Tablo_lbl.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Tablo_lbl.Font = New System.Drawing.Font("Arial Narrow", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Tablo_lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tablo_lbl.Location = New System.Drawing.Point(0, 0)
        Me.Tablo_lbl.Name = "Tablo_lbl"
        Me.Tablo_lbl.Size = New System.Drawing.Size(275, 42)
        Me.Tablo_lbl.TabIndex = 3
        Me.Tablo_lbl.Text = "__ЗАМЁРЗ  канал  "
        Me.Tablo_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClR
        '
        Me.ClR.AutoSize = True
        Me.ClR.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClR.ForeColor = System.Drawing.Color.Gainsboro
        Me.ClR.Location = New System.Drawing.Point(371, 22)
        Me.ClR.Name = "ClR"
        Me.ClR.Size = New System.Drawing.Size(13, 13)
        Me.ClR.TabIndex = 384
        Me.ClR.Text = "0"
        Me.ClR.Visible = False
        '
        'EnP
        '
        Me.EnP.AutoSize = True
        Me.EnP.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EnP.ForeColor = System.Drawing.Color.Gainsboro
        Me.EnP.Location = New System.Drawing.Point(339, 22)
        Me.EnP.Name = "EnP"
        Me.EnP.Size = New System.Drawing.Size(13, 13)
        Me.EnP.TabIndex = 383
        Me.EnP.Text = "0"
        Me.EnP.Visible = False
        '
        'Close_кн
        '
        Me.Close_кн.BackColor = System.Drawing.Color.Transparent
        Me.Close_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Close_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Close_кн.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Close_кн.Location = New System.Drawing.Point(392, -1)
        Me.Close_кн.Name = "Close_кн"
        Me.Close_кн.Size = New System.Drawing.Size(17, 15)
        Me.Close_кн.TabIndex = 385
        Me.Close_кн.Text = "X"
        '
        'СкрытьБаннерЧерез4с_тмр
        '
        Me.СкрытьБаннерЧерез4с_тмр.Interval = 4000
        '
        'Tablo_Static
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.OrangeRed
        Me.ClientSize = New System.Drawing.Size(406, 41)
        Me.ControlBox = False
        Me.Controls.Add(Me.Close_кн)
        Me.Controls.Add(Me.ClR)
        Me.Controls.Add(Me.EnP)
        Me.Controls.Add(Me.Tablo_lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Tablo_Static"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Замёрз канал"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tablo_lbl As System.Windows.Forms.Label
    Friend WithEvents ClR As System.Windows.Forms.Label
    Friend WithEvents EnP As System.Windows.Forms.Label
    Friend WithEvents Close_кн As System.Windows.Forms.Label
    Friend WithEvents СкрытьБаннерЧерез4с_тмр As System.Windows.Forms.Timer
End Class
