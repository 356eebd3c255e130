' A small floating clock-and-date panel that the user drags around the screen, and where it is
' dropped decides what happens next. Dropped at a side edge, it docks mostly off-screen behind a
' pull tab; dropped at the bottom edge, it ends the process; dropped at the top edge, it hides and
' opens FSearch. Mouse-down handlers record the grab point and set DragON, mouse-move handlers
' shift the form and call EdgeCheck to preview the outcome, and mouse-up handlers call WinOut to
' commit it. Options come from GetSetting in the application's settings section, which FirstRun
' seeds on the first load, and timers drive the clock, the scrolling motto, logo hiding and
' re-docking.
Imports Microsoft.Win32
Public Class Mainform
    ''' <summary>
    ''' Win32 class-long accessors; Load uses them to read the window class style and write it back
    ''' with the drop-shadow bit ORed in.
    ''' </summary>
    Public Declare Function SetClassLong Lib "user32" Alias "SetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Public Declare Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Returning True for Alt+F4 swallows that keystroke so it cannot close the form; every other
    ''' key goes to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = (Keys.F4 Or Keys.Alt)) Then
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' CS_DROPSHADOW is the class-style bit for a shadow, and GCL_STYLE is the index that selects
    ''' the class style.
    ''' </summary>
    Const CS_DROPSHADOW As Integer = &H20000
    Const GCL_STYLE As Integer = (-26)
    ''' <summary>
    ''' X and Y hold the cursor position inside the pressed control at mouse-down. Each MouseMove
    ''' reports coordinates in the same control's space, so e.X - X is how far the form must move.
    ''' DragON is set on mouse-down and cleared by WinOut, and EdgeCheck does nothing while it is
    ''' False.
    ''' </summary>
    Public X As Integer
    Public Y As Integer
    Public DragON As Boolean
    Dim adw As String
    ''' <summary>
    ''' st counts StayTime ticks since the last mouse activity on the form.
    ''' </summary>
    Dim st As Integer
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        X = e.X
        Y = e.Y
        DragON = True
    End Sub
    ''' <summary>
    ''' Previews what WinOut will do while a drag is in progress. With AutoHide on, it shows the
    ''' pull tab at whichever side edge the form touches. For example, with a 1920 screen and a 200
    ''' wide form, Left &gt;= 1720 puts a "&lt;" tab at the form's left, and Left &lt;= 0 puts a
    ''' "&gt;" tab at its right. The back colour marks the vertical outcome: dark red at the bottom
    ''' (exit), blue at the top (search) and black in between.
    ''' </summary>
    Private Sub EdgeCheck()
        If GetSetting("LanviTra", "Config", "AutoHide", True) = True And DragON = True Then
            Dim Ed As Boolean = False
            If Me.Left >= (Screen.PrimaryScreen.Bounds.Width - Me.Width) Then
                Pull.Left = 0
                Pull.Text = "<"
                Pull.Visible = True
                Ed = True
            End If
            If Me.Left <= 0 Then
                Pull.Left = Me.Width - Pull.Width
                Pull.Text = ">"
                Pull.Visible = True
                Ed = True
            End If
            If Ed = False Then Pull.Visible = False
        End If
        If DragON = True And Me.Top >= (Screen.PrimaryScreen.Bounds.Height - Me.Height) Then
            Me.BackColor = Drawing.Color.DarkRed
        End If
        If DragON = True And Me.Top <= 0 Then
            Me.BackColor = Drawing.Color.FromArgb(0, 122, 204)
        End If
        If DragON = True And Me.Top > 0 And Me.Top < (Screen.PrimaryScreen.Bounds.Height - Me.Height) Then
            Me.BackColor = Drawing.Color.Black
        End If
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Any movement over the form resets the stay counter, so a form pulled out stays open
        ' while the mouse is on it.
        st = 0
        ' After the form moves by the delta, the cursor is back at the grab offset, so events with
        ' no real movement are skipped here.
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
        EdgeCheck()
        ' Moving over the bare form means the pointer has left the icons, so their hover borders
        ' are cleared.
        Settings.BorderStyle = BorderStyle.None
        remind.BorderStyle = BorderStyle.None
        note.BorderStyle = BorderStyle.None
        lock.BorderStyle = BorderStyle.None
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetClassLong(Me.Handle, GCL_STYLE, GetClassLong(Me.Handle, GCL_STYLE) Or CS_DROPSHADOW)
        ' An empty FirstRun value means defaults were never written; the marker is saved after
        ' seeding so this runs once.
        If GetSetting("LanviTra", "Config", "FirstRun", "") = "" Then
            FirstRun()
            SaveSetting("LanviTra", "Config", "FirstRun", 1)
        End If
        ' Vertical position is one third of the free height, for example (1080 - 300) / 3 = 260.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 3
        ' The form starts docked at the left with 15 pixels showing (for example Left = -185 for
        ' width 200), matching the ">" tab set below.
        Me.Left = 0 - Me.Width + 15
        Pull.Left = Me.Width - Pull.Width
        Pull.Text = ">"
        Pull.Visible = True
        Logo.Text = "LanviTra " & My.Application.Info.Version.ToString
        ' The stored setting text is converted to the Double that Opacity needs; 0.8 is the
        ' default.
        Me.Opacity = GetSetting("LanviTra", "Config", "Opacity", 0.8)
        Panel1.Visible = GetSetting("LanviTra", "Config", "Motto", True)
        remindtext.Text = GetSetting("LanviTra", "Motto", "Text", "")
        Me.TopMost = GetSetting("LanviTra", "Config", "TopON", True)
    End Sub
    ''' <summary>
    ''' Writes a default for each key that Load, EdgeCheck and WinOut read, so later GetSetting
    ''' calls find stored values.
    ''' </summary>
    Private Sub FirstRun()
        SaveSetting("LanviTra", "Config", "Password", "1234")
        SaveSetting("LanviTra", "Config", "PasswordRemind", "")
        SaveSetting("LanviTra", "Config", "Motto", True)
        SaveSetting("LanviTra", "Config", "AutoHide", True)
        SaveSetting("LanviTra", "Config", "TopON", True)
        SaveSetting("LanviTra", "Config", "AutoRun", False)
        SaveSetting("LanviTra", "Config", "Opacity", 0.8)
        SaveSetting("LanviTra", "Motto", "Text", "")
    End Sub
    ''' <summary>
    ''' Resets FSet to its first settings page layout before toggling it, so it always opens on that
    ''' page.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settings.Click
        FSet.set1.Text = "〉基础设置"
        FSet.set1a.Visible = True
        FSet.set1b.Visible = True
        FSet.set1c.Visible = True
        FSet.set1d.Visible = True
        FSet.set1e.Visible = True
        FSet.set1f.Visible = True
        FSet.set1g.Visible = True
        FSet.CTop.Visible = True
        FSet.tk.Visible = True
        FSet.set2p.Visible = False
        FSet.aboutf.Visible = False
        FSet.set2p.Left = 2
        FSet.set2p.Top = 104
        FSet.set2.Top = 320
        FSet.set2.Text = "·功能设置"
        FSet.about.Top = 355
        FSet.about.Text = "·关于本软件"
        If Not (FSet.Visible) Then FSet.Show() Else FSet.Hide()
    End Sub
    Private Sub Settings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Settings.MouseLeave
        Settings.BorderStyle = BorderStyle.None
    End Sub
    Private Sub remind_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles remind.MouseLeave
        remind.BorderStyle = BorderStyle.None
    End Sub
    Private Sub Settings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Settings.MouseMove
        Settings.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub remind_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles remind.MouseMove
        remind.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub note_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles note.MouseLeave
        note.BorderStyle = BorderStyle.None
    End Sub
    Private Sub note_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles note.MouseMove
        note.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub lock_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lock.MouseLeave
        lock.BorderStyle = BorderStyle.None
    End Sub
    Private Sub lock_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lock.MouseMove
        lock.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub TimeCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeCheck.Tick
        ' Zero-pads hour and minute to two digits, for example 9:05 becomes "09:05" and 14:07
        ' stays "14:07".
        If Hour(Now) < 10 Then
            If Minute(Now) < 10 Then
                timenow.Text = "0" & Hour(Now) & ":0" & Minute(Now)
            Else
                timenow.Text = "0" & Hour(Now) & ":" & Minute(Now)
            End If
        Else
            If Minute(Now) < 10 Then
                timenow.Text = Hour(Now) & ":0" & Minute(Now)
            Else
                timenow.Text = Hour(Now) & ":" & Minute(Now)
            End If
        End If
        ' With the default first day, Weekday returns 1 for Sunday through 7 for Saturday, and
        ' each value maps to its weekday name.
        If Weekday(Now) = 1 Then
            datenow.Text = Date.Today & "  星期日  "
        ElseIf Weekday(Now) = 2 Then
            datenow.Text = Date.Today & "  星期一  "
        ElseIf Weekday(Now) = 3 Then
            datenow.Text = Date.Today & "  星期二  "
        ElseIf Weekday(Now) = 4 Then
            datenow.Text = Date.Today & "  星期三  "
        ElseIf Weekday(Now) = 5 Then
            datenow.Text = Date.Today & "  星期四  "
        ElseIf Weekday(Now) = 6 Then
            datenow.Text = Date.Today & "  星期五  "
        ElseIf Weekday(Now) = 7 Then
            datenow.Text = Date.Today & "  星期六  "
        End If
        ' After the first tick the interval is fixed at one second, whatever it was set to before.
        If Not TimeCheck.Interval = 1000 Then TimeCheck.Interval = 1000
    End Sub
    Private Sub timenow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles timenow.MouseDown
        X = e.X
        Y = e.Y
        DragON = True
    End Sub
    ''' <summary>
    ''' The label handlers run EdgeCheck before the unmoved check, unlike the form's own handler.
    ''' </summary>
    Private Sub timenow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles timenow.MouseMove
        EdgeCheck()
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub
    Private Sub datenow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datenow.MouseDown
        X = e.X
        Y = e.Y
        DragON = True
    End Sub
    Private Sub datenow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datenow.MouseMove
        EdgeCheck()
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub
    Private Sub label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Logo.MouseDown
        X = e.X
        Y = e.Y
        DragON = True
    End Sub
    Private Sub label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Logo.MouseMove
        EdgeCheck()
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub
    ''' <summary>
    ''' These two handlers have no Handles clause, so they run only if attached with AddHandler.
    ''' </summary>
    Private Sub remindtext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        X = e.X
        Y = e.Y
        DragON = True
    End Sub
    Private Sub remindtext_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        EdgeCheck()
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub
    Private Sub lock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lock.Click
        FLock.Show()
    End Sub
    ''' <summary>
    ''' Clicking the tab snaps the form fully on-screen at the edge it was docked to and starts the
    ''' countdown that re-docks it.
    ''' </summary>
    Private Sub Pull_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pull.MouseDown
        Pull.Visible = False
        If Me.Left >= (Screen.PrimaryScreen.Bounds.Width - Me.Width) Then Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width
        If Me.Left <= 0 Then Me.Left = 0
        StayTime.Enabled = True
        st = 0
    End Sub
    Private Sub StayTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StayTime.Tick
        ' In a single-line If, every colon-separated statement after Else belongs to the Else.
        ' Starting from 0, st climbs to 21, and on the next tick WinOut re-docks the form and the
        ' timer stops, unless mouse activity has reset st first.
        If st <= 20 Then st += 1 Else WinOut() : st = 0 : StayTime.Enabled = False
    End Sub
    Private Sub Form1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        st = 0
    End Sub
    ''' <summary>
    ''' A one-shot timer that hides the logo label and then disables itself.
    ''' </summary>
    Private Sub LogoHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoHide.Tick
        Logo.Visible = False
        LogoHide.Enabled = False
    End Sub
    Private Sub note_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles note.Click
        FNote.Show()
    End Sub
    Private Sub remind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remind.Click
        FPlan.Show()
    End Sub
    Private Sub Panel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        WinOut()
    End Sub
    Private Sub Mainform_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        WinOut()
    End Sub
    ''' <summary>
    ''' Commits the drop position; StayTime also calls it to re-dock. The side docking needs
    ''' AutoHide and leaves 15 pixels visible: at the right, Left = screen width - 15, and at the
    ''' left, Left = 15 - Width. The top and bottom checks run whether or not AutoHide is on.
    ''' </summary>
    Private Sub WinOut()
        DragON = False
        If GetSetting("LanviTra", "Config", "AutoHide", True) = True Then
            If Me.Left >= (Screen.PrimaryScreen.Bounds.Width - Me.Width) Then
                Me.Left = Screen.PrimaryScreen.Bounds.Width - 15
                Pull.Visible = True
            End If
            If Me.Left <= 0 Then
                Me.Left = 0 - Me.Width + 15
                Pull.Visible = True
            End If
        End If
        If Me.Top >= (Screen.PrimaryScreen.Bounds.Height - Me.Height) Then
            ' End stops the process at once, without raising the usual form closing events.
            Me.Hide()
            End
        End If
        If Me.Top <= 0 Then
            Me.Hide()
            FSearch.Show()
        End If
    End Sub
    Private Sub timenow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles timenow.MouseUp
        WinOut()
    End Sub
    Private Sub datenow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datenow.MouseUp
        WinOut()
    End Sub
    Private Sub txtView_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtView.Tick
        ' Scrolls the motto when it is wider than the 190 pixel strip. It moves left one pixel per
        ' tick until its right end reaches 190, then jumps back to 0. For example, text 300 wide
        ' runs from Left 0 to -110. Text narrower than 190 is centred instead, so a width of 150
        ' gives Left 20.
        If remindtext.Left + remindtext.Width > 190 Then remindtext.Left = remindtext.Left - 1
        If remindtext.Left + remindtext.Width = 190 Then remindtext.Left = 0
        If remindtext.Width < 190 Then remindtext.Left = (190 - remindtext.Width) / 2
    End Sub
    Private Sub Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Logo.Click
        ' Writing the executable path under the machine-wide Run key starts the app at logon. Any
        ' failure, including a key that cannot be opened for writing, jumps to label 1.
        On Error GoTo 1
        Dim Vkey As RegistryKey
        Vkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        Vkey.SetValue("LanviTra", Application.ExecutablePath)
        Vkey.Close()
        Exit Sub
1:
        ' The key is closed only if it was opened, and then the user is told that they may lack
        ' permission.
        If Not Vkey Is Nothing Then Vkey.Close()
        Msg("设置失败 请检查您是否有足够的权限")
    End Sub

End Class
