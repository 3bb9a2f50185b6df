''' <summary>
''' A borderless banner window whose label fills it: the form takes the label's size at load and
''' follows its background colour. It can be dragged with the mouse, nudged with the arrow keys and,
''' if the option is on, pulled back inside the screen's working area. Start position, hiding,
''' auto-close delay and off-screen protection are read from controls on Настр. The position can be
''' saved to and reloaded from Fn.ini with the S and Q keys. Both also update the position fields on
''' Настр.
''' </summary>
Public Class Tablo_Fn

  Private Const WM_NCHITTEST As Integer = &H84
  Private Const HTCAPTION As Integer = 2

  ''' <summary>
  ''' Setting the result without calling the base handler skips default hit testing for this
  ''' message, so the system drags the form from any point not covered by a child control.
  ''' </summary>
  Protected Overrides Sub WndProc(ByRef m As Message)
    'если попадание winform-окна
    If m.Msg = WM_NCHITTEST Then
      m.Result = CType(HTCAPTION, IntPtr)
      'попадание в любом участке окна рассматривается как попадание в заголовке
    Else
      MyBase.WndProc(m)
      'обрабатываем другие типы посылаемых системой сообщений
    End If
  End Sub

#Region " Перемещение без рамки "
  ''' <summary>
  ''' Cursor offset inside the label at left press; MouseMove shifts the form by the change in
  ''' offset, e.g. pressed at X=10 and now at X=15 moves Left by 5.
  ''' </summary>
  Public BarX, BarY
  Private Sub Tablo_lbl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tablo_lbl.MouseDown
    Me.Focus() ' the frame's keys reach it after a click, also under Mono
    If e.Button = MouseButtons.Left Then
      BarX = e.X
      BarY = e.Y
    End If
  End Sub
  Private Sub FZ_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tablo_lbl.MouseMove
    If e.Button = MouseButtons.Left Then
      Me.Top = Me.Top + e.Y - BarY
      Me.Left = Me.Left + e.X - BarX
    End If
  End Sub
  Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Tablo_lbl.MouseUp
    If Настр.ЗащитаОтВыходаЗаЭкран_V.Checked Then
      ' Clamping uses the edges of the working area of the screen holding the banner as limits,
      ' and runs only when off-screen protection is checked.
      Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
      ' Top is checked before bottom and left before right, so a form larger than the working area
      ' ends aligned to the bottom or right edge; each correction plays the sound.
      If Me.Left < wa.Left Then Me.Left = wa.Left : Vshick()
      If Me.Top < wa.Top Then Me.Top = wa.Top : Vshick()
      If Me.Top > wa.Bottom - Me.Height Then Me.Top = wa.Bottom - Me.Height : Vshick()
      If Me.Left > wa.Right - Me.Width Then Me.Left = wa.Right - Me.Width : Vshick()
    End If
  End Sub
  Private Sub Vshick()
    PLRs.PlaySound3("Vshick", "BG")
  End Sub
#End Region

#Region " Form "

  Private Sub Tablo_Fn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.Width = Tablo_lbl.Width
    Me.Height = Tablo_lbl.Height
    ' The three placement options run in order, so when several are checked the last one wins; the
    ' screen-corner case uses the working area's size, e.g. width 1920 and form width 300 give
    ' Left 1620.
    If Настр.ScreenCorner_T4k.Checked = True Then
      Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
      Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height
    End If
    If Настр.ProgCorner_T4k.Checked = True Then
      Me.Left = Фест.Left + 4
      Me.Top = Фест.Top + Фест.Height - Me.Height - 6
    End If
    If Настр.Пользовательские_T4k.Checked = True Then
      Me.Left = Настр.FnLeft_Л.Text
      Me.Top = Настр.FnTop_Л.Text
    End If

    ' Exit Sub skips the remaining layout once the banner is closed during load.
    If Настр.НЕпоказывать_T4k.Checked = True Then Me.Close() : Exit Sub

    Me.BringToFront()
    Tablo_lbl.BringToFront()

    ' The close button's right edge ends 7 pixels beyond the label's right edge.
    Close_кн.Left = Tablo_lbl.Width - Close_кн.Width + 7
    Close_кн.BringToFront()
  End Sub

  Private Sub Tablo_lbl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, Tablo_lbl.DoubleClick, Close_кн.Click
    Фест.НазвКанала_Л.ForeColor = Color.LimeGreen
    Me.Close()
    Me.Dispose()
  End Sub

  ''' <summary>
  ''' Each key handled here plays a click, including after saving or reloading.
  ''' </summary>
  Private Sub Prosmotr_HotKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Left Then Me.Left = Me.Left - 1 : Pic()
    If e.KeyCode = Keys.Right Then Me.Left = Me.Left + 1 : Pic()
    If e.KeyCode = Keys.Down Then Me.Top = Me.Top + 1 : Pic()
    If e.KeyCode = Keys.Up Then Me.Top = Me.Top - 1 : Pic()
    If e.KeyCode = Keys.S Then SaveNastr() : Pic()
    If e.KeyCode = Keys.Q Then NastrFromINI() : Pic()
  End Sub

#Region " НАСТРОЙКИ "

  Private Sub SaveNastr()
    ' The existing file is deleted first, so opening in Append mode writes a fresh file holding
    ' only the two position lines.
    Dim NewInitFile As String = Application.StartupPath & "\Настройки\" & "Fn" & ".ini"
    If My.Computer.FileSystem.FileExists(NewInitFile) = True Then Kill(NewInitFile)
    FileClose(112)
    FileOpen(112, NewInitFile, OpenMode.Append)
    PrintLine(112, "FnTop=" & Me.Top.ToString)
    PrintLine(112, "FnLeft=" & Me.Left.ToString)
    Настр.FnTop_Л.Text = Me.Top.ToString
    Настр.FnLeft_Л.Text = Me.Left.ToString
    FileClose(112)
  End Sub

  Sub NastrFromINI()
    Dim NewInitFile As String = Application.StartupPath & "\Настройки\" & "Fn" & ".ini"
    Dim Current_str As String
    Dim Current_str_1() As String = New String(1) {}
    ' A missing file leaves the position and the Настр fields unchanged.
    If My.Computer.FileSystem.FileExists(NewInitFile) = False Then Exit Sub
    FileClose(224)
    FileOpen(224, NewInitFile, OpenMode.Input)
    Do Until EOF(224)
      Current_str = LineInput(224)
      ' The value is the text after the first "=", converted implicitly when assigned to Top or
      ' Left; lines with other keys are ignored.
      Current_str_1 = Current_str.Split("="c)
      If Current_str.StartsWith("FnTop=") Then Me.Top = Current_str_1(1) : Настр.FnTop_Л.Text = Current_str_1(1)
      If Current_str.StartsWith("FnLeft=") Then Me.Left = Current_str_1(1) : Настр.FnLeft_Л.Text = Current_str_1(1)
    Loop
    FileClose(224)
  End Sub
#End Region

  Private Sub Pic()
    PLRs.PlaySound2("Pic", "BG")
  End Sub

  Private Sub Tablo_lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tablo_lbl.TextChanged
    Close_кн.Left = Tablo_lbl.Width - Close_кн.Width
  End Sub

  Private Sub Tablo_Fn_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    If Настр.УбиратьБаннеры_V.Checked = True Then
      ' The interval is the entry in seconds times 1000, e.g. "2.5" gives 2500 ms; non-numeric
      ' entries or values under 0.001 s stop the timer instead.
      If IsNumeric(Настр.УбиратьБаннерыЧерез_CB.Text) = True AndAlso CDbl(Настр.УбиратьБаннерыЧерез_CB.Text) * 1000 >= 1 Then
        СкрытьБаннерЧерез4с_тмр.Interval = CInt(CDbl(Настр.УбиратьБаннерыЧерез_CB.Text) * 1000)
        СкрытьБаннерЧерез4с_тмр.Start()
      Else
        СкрытьБаннерЧерез4с_тмр.Stop()
      End If
    Else
      СкрытьБаннерЧерез4с_тмр.Stop()
    End If
  End Sub

  Private Sub СкрытьБаннерЧерез4с_тмр_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles СкрытьБаннерЧерез4с_тмр.Tick
    СкрытьБаннерЧерез4с_тмр.Stop()
    Me.Close()
  End Sub

  Private Sub Tablo_lbl_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tablo_lbl.BackColorChanged
    ' The form's background matches the label, so any area the label does not cover looks the
    ' same.
    Me.BackColor = Tablo_lbl.BackColor
  End Sub
#End Region

End Class
