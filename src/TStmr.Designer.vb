<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ТСтмр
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
        Me.МтлКлк_Тмр = New System.Windows.Forms.Timer(Me.components)
        Me.Смерш_тмр = New System.Windows.Forms.Timer(Me.components)
        Me.Пикетон = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'МтлКлк_Тмр
        '
        Me.МтлКлк_Тмр.Enabled = True
        Me.МтлКлк_Тмр.Interval = 2000
        '
        'Смерш_тмр
        '
        Me.Смерш_тмр.Enabled = True
        Me.Смерш_тмр.Interval = 720000
        '
        'Пикетон
        '
        Me.Пикетон.Enabled = True
        Me.Пикетон.Interval = 600000
        '
        'ТСтмр
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(88, 31)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ТСтмр"
        Me.Opacity = 0
        Me.ShowIcon = False
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents МтлКлк_Тмр As System.Windows.Forms.Timer
    Private WithEvents Смерш_тмр As System.Windows.Forms.Timer
    Friend WithEvents Пикетон As System.Windows.Forms.Timer
End Class
