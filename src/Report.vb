' Lets the borderless report form be moved by dragging and keeps it on screen after a drag.
' Hit-testing reports the form surface as a caption, so Windows itself can drag the window.
' Separately, mouse handlers on the top label and on the form move it by hand from a stored grab
' point. Releasing the top label can clamp the form into the working area of its current screen,
' depending on a checkbox on the settings form Настр.
Imports System.Management
Imports System.Data.OleDb
Imports System.Threading
Partial Public Class Отчёт
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these fields, as the mouse handlers below
    ''' do for Top_lbl and Me.
    ''' </summary>
    Friend WithEvents Tabl_Ot4et As System.Windows.Forms.DataGridView
    Friend WithEvents ClearTable_кн As System.Windows.Forms.Button
    Friend WithEvents Today_кн As System.Windows.Forms.Button
    Friend WithEvents AnotherDate_кн As System.Windows.Forms.Button
    Friend WithEvents ElClock_lbl As System.Windows.Forms.Label
    Friend WithEvents ElClock_Tmr As System.Windows.Forms.Timer
    Friend WithEvents TodayDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents Segodnia_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AnotherDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents SaveNastrOt4eta_кн As System.Windows.Forms.Button
    Friend WithEvents Sobitie_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Kanal_CB As System.Windows.Forms.ComboBox
    Friend WithEvents PickDate_Clndr As System.Windows.Forms.MonthCalendar
    Friend WithEvents VseStroki_кн As System.Windows.Forms.Button
    Friend WithEvents ОбновитьТаблицу_кн As System.Windows.Forms.Button
    Friend WithEvents End_кн As System.Windows.Forms.Button
    Friend WithEvents ShowProsmotrForm_кн As System.Windows.Forms.Button
    Friend WithEvents DlitAvarii_lbl As System.Windows.Forms.Label
    Friend WithEvents DlitAvarii_кн As System.Windows.Forms.Button
    Friend WithEvents NoOt4etFile_lbl As System.Windows.Forms.Label
    Friend WithEvents СкрытьНеконкретные_ЛКн As System.Windows.Forms.Label
    Private WithEvents СкрытьДействия_ЛКн As System.Windows.Forms.Label
    Private WithEvents TreyTrigger_кн As Button
    Friend WithEvents ПоказатьСкрытьФЗД_кн As System.Windows.Forms.Button
    Friend WithEvents Home_кн As System.Windows.Forms.Button
    Friend WithEvents ОбновлОтчёта_тмр As System.Windows.Forms.Timer
    Friend WithEvents TOPicon As PictureBox
    Friend WithEvents Top_lbl As Label
    Private WithEvents ToTray_кн As Button
    Private WithEvents Svernut_кн As Button
    Private WithEvents Off_кн As Button
    Friend WithEvents NotifyIconn As NotifyIcon
    Friend WithEvents АвтоОбновлТаблОтчёта_V As CheckBox
    Friend WithEvents age_TT As PictureBox
    Friend WithEvents age_BB As PictureBox
    Friend WithEvents age_RR As PictureBox
    Friend WithEvents age_LL As PictureBox
    Friend WithEvents PB As PictureBox
    Friend WithEvents Close_кн As Label
    Friend WithEvents Время As DataGridViewTextBoxColumn
    Friend WithEvents IndexSnimka As DataGridViewTextBoxColumn
    Friend WithEvents Канал As DataGridViewTextBoxColumn
    Friend WithEvents Событие As DataGridViewTextBoxColumn
    Friend WithEvents НаПЭ_V As CheckBox
    Friend WithEvents ИспБыстрПросмотр_V As CheckBox
    Private WithEvents НаПЭ_кн As Button
    Friend WithEvents TT As ToolTip

    ''' <summary>
    ''' WM_NCHITTEST (0x84) asks which part of the window lies under the cursor. Answering 2
    ''' (HTCAPTION) makes the form surface act as a title bar, and every other message goes to the
    ''' base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_NCHITTEST As Integer = 132
        If m.Msg = WM_NCHITTEST Then
            m.Result = CType(2, IntPtr)
        Else
            MyBase.WndProc(m)
        End If
    End Sub


    'Панель заголовка(движение формы)
    Private BarX As Object
    ''' <summary>
    ''' BarX and BarY are Object, so the arithmetic in lbl_MouseMove is late-bound. Both hold the
    ''' label-relative point where the left button went down.
    ''' </summary>
    Private BarY As Object
    Private Sub lbl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Top_lbl.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            BarX = e.X
            BarY = e.Y
        End If
    End Sub

    'Границы формы(движение формы)
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    ''' <summary>
    ''' Sets the Moving flag that Form_MouseMove tests; this handler never clears it.
    ''' </summary>
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            Moving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Keeps the grabbed point under the cursor. With BarY = 10 and the cursor now at e.Y = 25 in
    ''' label coordinates, Top grows by 15. This relies on lbl_MouseDown having stored BarX and BarY
    ''' first.
    ''' </summary>
    Private Sub lbl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Top_lbl.MouseMove
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Top = (Top + e.Y) - BarY
            Left = (Left + e.X) - BarX
        End If
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If Moving Then
            Dim NewLocation As New Point
            ' With MouseDownX = 40 and e.X = 55, the form shifts right by 15 pixels.
            NewLocation.X = Location.X + (e.X - MouseDownX)
            NewLocation.Y = Location.Y + (e.Y - MouseDownY)
            Location = NewLocation
        End If
    End Sub

    Private Sub lbl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Top_lbl.MouseUp
        ' Clamping happens only on release, so the form may leave the screen while it is being
        ' dragged.
        If My.Forms.Настр.ЗащитаОтВыходаЗаЭкран_V.Checked = True Then
            Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
            If Left < wa.Left Then
                Left = wa.Left
            End If
            If Top < wa.Top Then
                Top = wa.Top
            End If

            ' The working area of the screen holding the form is used, origin included.
            If Top > wa.Bottom - Height Then
                Top = wa.Bottom - Height
            End If

            If Left > wa.Right - Width Then
                Left = wa.Right - Width
            End If
        End If
    End Sub
End Class
