<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLRs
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
        Me.WMP_1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.WMP_2 = New AxWMPLib.AxWindowsMediaPlayer
        Me.WMP_3 = New AxWMPLib.AxWindowsMediaPlayer
        Me.WMP_F = New AxWMPLib.AxWindowsMediaPlayer
        Me.WMP_CH = New AxWMPLib.AxWindowsMediaPlayer
        Me.SuspendLayout()
        Me.WMP_1.Name = "WMP_1"
        Me.WMP_2.Name = "WMP_2"
        Me.WMP_3.Name = "WMP_3"
        Me.WMP_F.Name = "WMP_F"
        Me.WMP_CH.Name = "WMP_CH"
        '
        'PLRs
        '
        Me.ClientSize = New System.Drawing.Size(100, 30)
        Me.Controls.Add(Me.WMP_1)
        Me.Controls.Add(Me.WMP_2)
        Me.Controls.Add(Me.WMP_3)
        Me.Controls.Add(Me.WMP_F)
        Me.Controls.Add(Me.WMP_CH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PLRs"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WMP_1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents WMP_2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents WMP_3 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents WMP_F As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents WMP_CH As AxWMPLib.AxWindowsMediaPlayer
End Class
