<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tablo_Fn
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tablo_Fn))
        Me.Tablo_lbl = New System.Windows.Forms.Label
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
        Me.Tablo_lbl.Size = New System.Drawing.Size(231, 42)
        Me.Tablo_lbl.TabIndex = 2
        Me.Tablo_lbl.Text = "НЕТ НЕСУЩЕЙ"
        Me.Tablo_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Close_кн
        '
        Me.Close_кн.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Close_кн.BackColor = System.Drawing.Color.Transparent
        Me.Close_кн.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Close_кн.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Close_кн.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Close_кн.Location = New System.Drawing.Point(392, -1)
        Me.Close_кн.Name = "Close_кн"
        Me.Close_кн.Size = New System.Drawing.Size(17, 15)
        Me.Close_кн.TabIndex = 386
        Me.Close_кн.Text = "X"
        '
        'СкрытьБаннерЧерез4с_тмр
        '
        Me.СкрытьБаннерЧерез4с_тмр.Interval = 4000
        '
        'Tablo_Fn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.OrangeRed
        Me.ClientSize = New System.Drawing.Size(406, 41)
        Me.ControlBox = False
        Me.Controls.Add(Me.Close_кн)
        Me.Controls.Add(Me.Tablo_lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Tablo_Fn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Нет Fn"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tablo_lbl As System.Windows.Forms.Label
    Friend WithEvents Close_кн As System.Windows.Forms.Label
    Friend WithEvents СкрытьБаннерЧерез4с_тмр As System.Windows.Forms.Timer
End Class
