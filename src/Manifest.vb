' Form that hands control to one check routine as it loads.
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Public Class Манифест


    Private Sub Манифест_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Инспектис.ПровДемоРгстр()
    End Sub

End Class
