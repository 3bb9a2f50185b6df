' Declares state for a Windows Forms form: a serial port, a window handle looked up when the form
' is created, public flags, and an embedded browser whose events can be handled. It also has the
' constructor that builds the controls and the disposal that releases them.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Management
Imports NAudio.Wave
Imports System.Net.Sockets
Imports System.Xml.Serialization
Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class Настр
    Inherits System.Windows.Forms.Form

    Public SMSport = New SerialPort
    Const WIN_CLASS As String = "TMain"
    Const APP_NAME As String = "BeholdTV"
    ''' <summary>
    ''' Field initializers run as each form instance is built, so the window is sought once by class
    ''' and title, before InitializeComponent. A window opened later is not picked up here.
    ''' </summary>
    Dim hBhWnd As IntPtr = FindWindow(WIN_CLASS, APP_NAME)
    Private Moving As Boolean = False
    Public NumberPP As Integer = 10
    Dim SdelanoSnimkov As Byte = 0
    Public СМСвручную As Boolean = False
    Public WithEvents MyWBrowser As New WebBrowser
    Public EMвручную As Boolean = False
    Dim ВыделСтанция As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is still disposed even if disposing the components throws.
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

End Class
