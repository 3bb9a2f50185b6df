' Holds part of a designer-generated Windows Forms form: the controls it exposes, Win32 interop
' for finding a window by class or title and sending or posting messages to it, the message
' constants used with that interop, and a few fields of form state. FindWindow supplies the window
' handle that SendMessageA or PostMessage needs, so a lookup comes first in any such exchange.
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Настр
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers can attach through Handles clauses; because they are Friend,
    ''' other code in the same assembly can read and change these controls directly.
    ''' </summary>
    Friend WithEvents RefreshPorts_bttn As System.Windows.Forms.Button
    Friend WithEvents ClosePort_кн As System.Windows.Forms.Button
    Friend WithEvents Connect_bttn As System.Windows.Forms.Button
    Friend WithEvents СвернутьUSB_кн As System.Windows.Forms.Button
    Friend WithEvents ОбновитьНастрUSB_кн As System.Windows.Forms.Button
    Friend WithEvents СохранитьНастрUSB_кн As System.Windows.Forms.Button
    Friend WithEvents Potok_lbl As System.Windows.Forms.Label
    Friend WithEvents Port_lbl As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ОттенокЧёрного_lbl As System.Windows.Forms.Label
    Friend WithEvents ПаузаМеждуСМС_нисп As System.Windows.Forms.ComboBox
    Friend WithEvents ПаузаМеждуСМС_lbl As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents смсВОССТзв_V As System.Windows.Forms.CheckBox
    Friend WithEvents смсНЕТзв_V As System.Windows.Forms.CheckBox
    Friend WithEvents emВОССТзв_V As System.Windows.Forms.CheckBox
    Friend WithEvents emНЕТзв_V As System.Windows.Forms.CheckBox
    Friend WithEvents КонтролироватьЗС_V As System.Windows.Forms.CheckBox
    Friend WithEvents Об_email_в_отчёт_V As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Grid columns come in three kinds here: text, check box and image. The column type each is
    ''' declared with decides the cell editor and the kind of value its cells use.
    ''' </summary>
    Friend WithEvents Fn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V_Fn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents СработокДоАварии As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Карт As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V_Карт As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V_LR As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Звук As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Откл As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Вкл As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ИнтИзмерУр_ТБ As System.Windows.Forms.TextBox
    Friend WithEvents Прикр_Восст_звук_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Восст_Fn_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Конкр_звук_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Восст_карт_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Предв_звук_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Конкр_Fn_V As System.Windows.Forms.CheckBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Прикр_Конкр_карт_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Предв_Fn_V As System.Windows.Forms.CheckBox
    Friend WithEvents Прикр_Предв_карт_V As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Radio buttons clear each other only when they share a parent container, so these two
    ''' interval choices stay mutually exclusive only while they sit together.
    ''' </summary>
    Friend WithEvents ДежСнимки_2мин_тчк As System.Windows.Forms.RadioButton
    Friend WithEvents ДежСнимки_5мин_тчк As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Returns the handle of a top-level window whose class name and title match. Passing Nothing
    ''' for either argument matches any value, and IntPtr.Zero comes back when no window matches.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto)> _
    Public Shared Function FindWindow(<MarshalAs(UnmanagedType.LPTStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Sends the message and blocks until the target window's procedure has handled it, then
    ''' returns that procedure's result.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessageA", CharSet:=CharSet.Auto)> _
    Public Shared Function SendMessageA(ByVal hBhWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As UInteger) As Integer
    End Function

    ''' <summary>
    ''' Unlike SendMessageA, this queues the message to the window's thread and returns at once,
    ''' with nonzero meaning the post succeeded.
    ''' </summary>
    <DllImport("User32.dll", EntryPoint:="PostMessage")> _
    Public Shared Function PostMessage(ByVal hBhWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        ' Binding the PostMessage API function
    End Function

    Const WM_USER As Integer = &H400  ' Our new WM_USER constant.
    ''' <summary>
    ''' Message numbers from WM_USER upward are free for private use; this one is &amp;H400 + 200 =
    ''' 1024 + 200 = 1224.
    ''' </summary>
    Const WM_BHCMD As Integer = WM_USER + 200  ' Our new WM_BHCMD constant.
    ''' <summary>
    ''' 132 is &amp;H84. A window answers this message with a hit-test code, and answering HTCAPTION
    ''' makes Windows treat the point as the title bar.
    ''' </summary>
    Const WM_NCHITTEST As Integer = 132  ' Non-Client system command.
    Const HTCAPTION As Integer = 2  ' Non-Client caption.

    ''' <summary>
    ''' Declared without a type, so both are Object and accept any value.
    ''' </summary>
    Public BarX, BarY
    Private MouseDownX As Integer
    Private MouseDownY As Integer

    ''' <summary>
    ''' A Byte, so it holds only 0 through 255.
    ''' </summary>
    Public УрRGB As Byte

End Class
