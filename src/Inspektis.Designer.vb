<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Инспектис
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.МТЛклк_Л = New System.Windows.Forms.Label
        Me.И4_Л = New System.Windows.Forms.Label
        Me.ИМ_Л = New System.Windows.Forms.Label
        Me.С4тсф_Л = New System.Windows.Forms.Label
        Me.С4мм_Л = New System.Windows.Forms.Label
        Me.С4com_Л = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'МТЛклк_Л
        '
        Me.МТЛклк_Л.ForeColor = System.Drawing.Color.Silver
        Me.МТЛклк_Л.Location = New System.Drawing.Point(2, 2)
        Me.МТЛклк_Л.Name = "МТЛклк_Л"
        Me.МТЛклк_Л.Size = New System.Drawing.Size(40, 14)
        Me.МТЛклк_Л.Text = "00:00"
        '
        'И4_Л
        '
        Me.И4_Л.ForeColor = System.Drawing.Color.Silver
        Me.И4_Л.Location = New System.Drawing.Point(44, 2)
        Me.И4_Л.Name = "И4_Л"
        Me.И4_Л.Size = New System.Drawing.Size(20, 14)
        Me.И4_Л.Text = "00"
        '
        'ИМ_Л
        '
        Me.ИМ_Л.ForeColor = System.Drawing.Color.Silver
        Me.ИМ_Л.Location = New System.Drawing.Point(66, 2)
        Me.ИМ_Л.Name = "ИМ_Л"
        Me.ИМ_Л.Size = New System.Drawing.Size(20, 14)
        Me.ИМ_Л.Text = "00"
        '
        'С4тсф_Л
        '
        Me.С4тсф_Л.ForeColor = System.Drawing.Color.Gray
        Me.С4тсф_Л.Location = New System.Drawing.Point(2, 18)
        Me.С4тсф_Л.Name = "С4тсф_Л"
        Me.С4тсф_Л.Size = New System.Drawing.Size(40, 14)
        Me.С4тсф_Л.Text = ""
        '
        'С4мм_Л
        '
        Me.С4мм_Л.ForeColor = System.Drawing.Color.Gray
        Me.С4мм_Л.Location = New System.Drawing.Point(44, 18)
        Me.С4мм_Л.Name = "С4мм_Л"
        Me.С4мм_Л.Size = New System.Drawing.Size(40, 14)
        Me.С4мм_Л.Text = "0"
        '
        'С4com_Л
        '
        Me.С4com_Л.ForeColor = System.Drawing.Color.Gray
        Me.С4com_Л.Location = New System.Drawing.Point(86, 18)
        Me.С4com_Л.Name = "С4com_Л"
        Me.С4com_Л.Size = New System.Drawing.Size(40, 14)
        Me.С4com_Л.Text = "0"
        '
        'Инспектис
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(130, 34)
        Me.Controls.Add(Me.МТЛклк_Л)
        Me.Controls.Add(Me.И4_Л)
        Me.Controls.Add(Me.ИМ_Л)
        Me.Controls.Add(Me.С4тсф_Л)
        Me.Controls.Add(Me.С4мм_Л)
        Me.Controls.Add(Me.С4com_Л)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Инспектис"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents МТЛклк_Л As System.Windows.Forms.Label
    Friend WithEvents И4_Л As System.Windows.Forms.Label
    Friend WithEvents ИМ_Л As System.Windows.Forms.Label
    Friend WithEvents С4тсф_Л As System.Windows.Forms.Label
    Friend WithEvents С4мм_Л As System.Windows.Forms.Label
    Friend WithEvents С4com_Л As System.Windows.Forms.Label
End Class
