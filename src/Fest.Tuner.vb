' Declares the state and Win32 hooks of a Windows Forms window that holds a libZPlay player and
' NAudio wave-input, DirectSound-output and WAV-writer fields. The user32 imports find another
' program's window by class and title, then send or post messages to it, and the handle is looked
' up once as the form is built. Public text-and-count pairs are left for other code to read and
' set. Construction builds the designer controls, and disposal releases the component container
' before the base form.
Imports System.Threading
Imports System.Management
Imports System.IO
Imports System.Runtime.InteropServices
Imports NAudio

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Фест
    Inherits System.Windows.Forms.Form


    Dim player As New libZPlay.ZPlay
    Dim LoadMode As Integer
    Dim ReverseMode As Boolean
    Dim Echo As Boolean
    Dim VocalCut As Boolean = False
    Dim SideCut As Boolean = False
    Dim NextSong As Boolean = False
    Dim FadeFinished As Boolean = False
    Dim fStream As FileStream = Nothing
    Dim br As BinaryReader = Nothing
    Dim BufferCounter As Integer
    Dim CallbackFunc As libZPlay.TCallbackFunc
    Dim BlockSlideLeft As Boolean = False
    Dim BlockSlideRight As Boolean = False

    ''' <summary>
    ''' This runs as a field initializer, so the lookup happens once per form instance, before
    ''' InitializeComponent runs. FindWindow returns IntPtr.Zero when no matching window exists.
    ''' </summary>
    Dim hBhWnd As IntPtr = FindWindow(WIN_CLASS, APP_NAME)

    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
Public Shared Function FindWindow(<MarshalAs(UnmanagedType.LPTStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpWindowName As String) As IntPtr
    End Function


    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
Public Shared Function SendMessageA(ByVal hBhWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As UInteger) As Integer
    End Function

    Const WM_USER As Integer = &H400
    ''' <summary>
    ''' A message number in the application range above WM_USER: &amp;H400 + &amp;HC8 = &amp;H4C8,
    ''' which is 1224.
    ''' </summary>
    Const WM_BHCMD As Integer = WM_USER + &HC8

    <DllImport("User32.dll")> _
    Public Shared Function PostMessage(ByVal hBhWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Int32
    End Function

    Public СМСзам As String = ""
    Public СМСзамN As Short = 0
    Public СМСотт As String = ""
    Public СМСоттN As Short = 0
    Public СМСfn As String = ""
    Public СМСfnN As Short = 0
    Public СМСFnVosst As String = ""
    Public СМСFnVosstN As Short = 0
    Public смсНЕТзв As String = ""
    Public смсНЕТзвN As Short = 0
    Public смсВОССТзв As String = ""
    Public смсВОССТзвN As Short = 0

    Dim Moving As Boolean = False
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    ''' <summary>
    ''' These are standard Win32 values. Answering WM_NCHITTEST with HTCAPTION makes Windows treat
    ''' the point as the title bar.
    ''' </summary>
    Const WM_NCHITTEST As Integer = &H84
    Const HTCAPTION As Integer = 2
    Public BarX, BarY

    Dim ФЗвидимы As Boolean = False

    Dim Oprosov As Integer = 0
    Private ChnnlName2sr As String

    Public КонтрольКартВедётся As Boolean = False
    Dim НетFn As Short = 0
    Dim ChnlName As String = ""
    Dim S4звукЕсть As Short = 0
    Dim LL As Integer = 0
    Dim RR As Integer = 0
    Public СкриныДляEmail As New ArrayList


    Private DvGrTop1, DvGrTop2, DvBeholdTop1, DvBeholdTop2 As Long

    ' Для Аудиоустройств
    Dim sourceStream As NAudio.Wave.WaveIn = Nothing
    Dim waveOut As NAudio.Wave.DirectSoundOut = Nothing
    Dim waveWriter As NAudio.Wave.WaveFileWriter = Nothing
    Dim мин As UInteger = 22

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        ' The Nothing check covers a form whose container was never created.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
