<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws. components
        ' stays Nothing when the designer added no component that needs it.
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

    ' Другая передаваемая переменная, для проверки того какие принимать данные от Основной формы - в Отчёт "Segodnia", "Another", "Vse", "Prosmotr", "Close" Или "PB"?
    Dim Datta As String
    ' ЗАГОЛОВОК
    Private Declare Function ShowWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal nCmdShow As Int32) As Int32
    ''' <summary>
    ''' Win32 hit-test message; answering it with HTCAPTION makes Windows treat the point as the
    ''' title bar.
    ''' </summary>
    Private Const WM_NCHITTEST As Int32 = &H84
    Private Const HTCAPTION As Int32 = &H2

    Private Moving As Boolean = False

    ' При загрузке - начальные настройки
    Dim NIZ, ПРАВО, StrN As Int16
    ''' <summary>
    ''' ShowWindow nCmdShow values: 6 minimizes the window, 9 restores it to its earlier size and
    ''' position.
    ''' </summary>
    Const SW_MINIMIZE = 6
    Const SW_RESTORE = 9

    Dim LastN As Integer = 0

    Dim ВремяПерез As String

    ''' <summary>
    ''' Controls and WithEvents fields are Nothing until InitializeComponent runs, so code that
    ''' touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
