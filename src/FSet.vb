' Runs a borderless settings window that reads stored options with GetSetting, shows them in its
' controls, and pushes changes both back to storage with SaveSetting and straight onto Mainform
' (opacity, motto text and panel, topmost). Three header labels act as tabs: each click handler
' shows one group of controls, hides the others, and moves the headers so the active one sits
' above its group. The window is dragged through the X and Y fields, which the form, Panel1 and l1
' mouse-down handlers set and the matching mouse-move handlers read. Start with Windows is a value
' in the machine-wide Run registry key, and a password pane changes or resets the stored password.
Imports Microsoft.Win32

Public Class FSet
    ''' <summary>
    ''' Class style bit that makes Windows draw a shadow under the window; setting_Load ORs it into
    ''' the class style read through the GCL_STYLE index.
    ''' </summary>
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private Const GCL_STYLE As Integer = (-26)
    Public Declare Function SetClassLong Lib "user32" Alias "SetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Public Declare Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Mouse-down point in the coordinates of the control that got the press; each drag handler
    ''' moves the form by the distance from it. For example, a press at (10, 5) and a move to (14,
    ''' 8) shift the form 4 pixels right and 3 down. The form moves with the pointer, so the pointer
    ''' returns to the same point inside the control, and X and Y need no update during the drag.
    ''' </summary>
    Public X, Y As Integer

    Private Sub setting_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        ' Double-click hides the window instead of closing it and skips SaveConfig, so only what a
        ' checkbox click already saved is kept.
        Hide()
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        X = e.X
        Y = e.Y
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Move events can arrive with the pointer still at the press point; leaving early avoids a
        ' zero move.
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub

    Private Sub zjm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zjm.Tick
        ' The label follows the slider by polling on each timer tick rather than on Scroll, so it
        ' also catches values set in code, such as the one LoadConfig sets.
        set1c.Text = set1b.Value
    End Sub

    Private Sub set1b_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set1b.Scroll
        ' The slider works in hundredths: a value of 80 gives Mainform an opacity of 0.8. Scroll
        ' is raised only by the user, so LoadConfig setting the value leaves Mainform alone.
        Mainform.Opacity = Val(set1b.Value / 100)
    End Sub

    Private Sub LoadConfig()
        ' Opacity is stored as a fraction with 0.8 as the default and scaled to the slider, so a
        ' stored 0.65 puts the slider at 65; VB converts the stored text to a number before
        ' multiplying.
        set1b.Value = GetSetting("LanviTra", "Config", "Opacity", 0.8) * 100
        set1c.Text = GetSetting("LanviTra", "Config", "Opacity", 0.8) * 100
        set1e.Text = GetSetting("LanviTra", "Motto", "Text")
        ' The three checkboxes default to checked when nothing is stored; otherwise they get back
        ' the True or False text SaveConfig writes, converted to Boolean.
        CTop.Checked = GetSetting("LanviTra", "Config", "TopON", True)
        tk.Checked = GetSetting("LanviTra", "Config", "AutoHide", True)
        set1f.Checked = GetSetting("LanviTra", "Config", "Motto", True)
        Dim myreg As RegistryKey
        ' The Run key is opened read-only here. Start with Windows shows as checked only when a
        ' non-empty LanviTra value exists.
        myreg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)
        If myreg.GetValue("LanviTra") <> "" Then
            set1g.Checked = True
        Else
            set1g.Checked = False
        End If
        myreg.Close()
    End Sub

    Private Sub setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ver.Text = "Version: " & My.Application.Info.Version.ToString
        ' LoadConfig runs before the panes are laid out; its change to set1e already copies the
        ' stored motto to Mainform.
        LoadConfig()
        ' Adds the drop-shadow bit to the window class style while keeping the bits already set.
        SetClassLong(Handle, GCL_STYLE, GetClassLong(Handle, GCL_STYLE) Or CS_DROPSHADOW)
        ToolTip1.SetToolTip(set1b, "拉动滑动块来改变透明度")
        ' Starts on the basic pane: a leading 〉 marks the active header and · the others, the
        ' convention the three click handlers keep.
        set1.Text = "〉基础设置"
        set1a.Visible = True
        set1b.Visible = True
        set1c.Visible = True
        set1d.Visible = True
        set1e.Visible = True
        set1f.Visible = True
        set1g.Visible = True
        tk.Visible = True
        set2p.Visible = False
        set2p.Left = 2
        set2p.Top = 104
        ' The password hint is loaded once here, empty if none was saved.
        pw4.Text = GetSetting("LanviTra", "Config", "PasswordRemind", "")
        set2.Top = 320
        set2.Text = "·功能设置"
        about.Top = 355
        about.Text = "·关于本软件"
    End Sub

    Private Sub set1e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set1e.TextChanged
        ' Every edit, including the one LoadConfig makes, is copied to Mainform at once; the text
        ' is stored only by SaveConfig.
        Mainform.remindtext.Text = set1e.Text
    End Sub

    Private Sub set2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set2.Click
        set1.Text = "·基础设置"
        set1a.Visible = False
        set1b.Visible = False
        set1c.Visible = False
        set1d.Visible = False
        set1e.Visible = False
        set1f.Visible = False
        set1g.Visible = False
        CTop.Visible = False
        tk.Visible = False
        ' The function pane replaces the basic controls, and the set2 header moves up to 76, just
        ' under set1, so it sits above set2p.
        set2p.Visible = True
        aboutf.Visible = False
        about.Text = "·关于本软件"
        set2.Text = "〉功能设置"
        set2.Top = 76
        about.Top = 355
    End Sub

    Private Sub set1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set1.Click
        set1.Text = "〉基础设置"
        set1a.Visible = True
        set1b.Visible = True
        set1c.Visible = True
        set1d.Visible = True
        set1e.Visible = True
        set1f.Visible = True
        set1g.Visible = True
        CTop.Visible = True
        tk.Visible = True
        set2p.Visible = False
        aboutf.Visible = False
        set2.Top = 320
        set2.Text = "·功能设置"
        about.Top = 355
        about.Text = "·关于本软件"
    End Sub

    Private Sub set1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set1.MouseLeave
        set1.ForeColor = Label1.ForeColor
    End Sub

    Private Sub set1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set1.MouseMove
        set1.ForeColor = Color.AliceBlue
    End Sub

    Private Sub set2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set2.MouseLeave
        set2.ForeColor = Label1.ForeColor
    End Sub

    Private Sub set2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set2.MouseMove
        set2.ForeColor = Color.AliceBlue
    End Sub

    Private Sub about_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles about.MouseLeave
        about.ForeColor = Label1.ForeColor
    End Sub

    Private Sub about_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles about.MouseMove
        about.ForeColor = Color.AliceBlue
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' The old password must match the stored one, or 1234 when none has been saved; only then
        ' is the new password checked, first for being empty, then against its confirmation.
        If pw1.Text = GetSetting("LanviTra", "Config", "Password", "1234") Then
            If pw2.Text = "" Then
                Msg("密码不能为空")
            Else
                If pw2.Text = pw3.Text Then
                    SaveSetting("LanviTra", "Config", "Password", pw3.Text)
                    SaveSetting("LanviTra", "Config", "PasswordRemind", pw4.Text)
                    ' Only the new password fields are cleared; pw1 and the hint keep their text.
                    pw2.Text = ""
                    pw3.Text = ""
                    Msg("保存成功")

                Else
                    Msg("您两次输入的新密码不一致")
                End If
            End If
        Else
            Msg("您的原密码输入错误")
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' This puts back the Config Password and PasswordRemind keys that Label3_Click writes and
        ' the notepad and lock screen read, and empties the note that the old password guarded.
        SaveSetting("LanviTra", "Config", "Password", 1234)
        SaveSetting("LanviTra", "Note", "text", "")
        SaveSetting("LanviTra", "Config", "PasswordRemind", "")
        Msg("您的记事本、锁屏密码已经被重置")
    End Sub

    Private Sub about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles about.Click
        set1.Text = "·基础设置"
        set1a.Visible = False
        set1b.Visible = False
        set1c.Visible = False
        set1d.Visible = False
        set1e.Visible = False
        set1f.Visible = False
        set1g.Visible = False
        CTop.Visible = False
        tk.Visible = False
        set2p.Visible = False
        ' The about header moves up to 111, under set2 at 76, and the about panel is placed below
        ' it at 144.
        about.Top = 111
        aboutf.Visible = True
        aboutf.Top = 144
        aboutf.Left = 5
        about.Text = "〉关于本软件"
        set2.Text = "·功能设置"
        set2.Top = 76
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FPlan.Show()
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub l1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub l1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Hide()
    End Sub

    Private Sub l1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        X = e.X
        Y = e.Y
    End Sub

    Private Sub l1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Same drag as the form handler, reading the X and Y that l1_MouseDown stores.
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub

    Private Sub Label4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.MouseLeave
        ' Hover colors: the reset button turns Brown under the pointer and back to DarkRed on
        ' leave, and Label3 does the same in greens.
        Label4.BackColor = Color.DarkRed
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label4.BackColor = Color.Brown
    End Sub

    Private Sub Label3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
        Label3.BackColor = Color.DarkGreen
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Label3.BackColor = Color.Green
    End Sub

    Private Sub SaveConfig()
        ' Stores the opacity Mainform already has, which the slider's Scroll handler set, rather
        ' than reading the slider.
        SaveSetting("LanviTra", "Config", "Opacity", Mainform.Opacity)
        SaveSetting("LanviTra", "Motto", "Text", set1e.Text)
        ' Besides saving, the motto panel's visibility and Mainform's TopMost are applied here;
        ' AutoHide is only saved.
        Mainform.Panel1.Visible = set1f.Checked
        SaveSetting("LanviTra", "Config", "Motto", set1f.Checked)
        SaveSetting("LanviTra", "Config", "AutoHide", tk.Checked)
        SaveSetting("LanviTra", "Config", "TopON", CTop.Checked)
        Mainform.TopMost = CTop.Checked
    End Sub

    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        ' Closing through this button is the path that saves everything before the form goes away.
        SaveConfig()
        Me.Close()
    End Sub

    Private Sub BClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.MouseEnter
        BClose.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    Private Sub BClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.MouseLeave
        BClose.BackColor = Color.FromArgb(45, 45, 45)
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        ' Panel1 uses the same X and Y as the form handlers; MouseDown and MouseMove both come
        ' from Panel1, so the offsets share one coordinate space.
        X = e.X
        Y = e.Y
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If X = e.X And Y = e.Y Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If
    End Sub

    Private Sub set1f_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles set1f.Click
        ' Each of the three checkboxes saves the whole configuration on click, so its change
        ' reaches Mainform right away.
        SaveConfig()
    End Sub

    Private Sub tk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tk.Click
        SaveConfig()
    End Sub
    Private Sub CTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CTop.Click
        SaveConfig()
    End Sub

    Private Sub set1g_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles set1g.Click
        ' Writing under HKLM can fail without elevated rights, and deleting a Run value that does
        ' not exist throws. On either failure the key is closed, the box goes back to what it
        ' showed before the click, and the message below is shown.
        On Error GoTo 1
        Dim myreg As RegistryKey
        ' Click comes after the box has already toggled, so Checked is the state the user asked
        ' for; the Run value holds the full executable path so Windows starts the program at logon
        ' for every user.
        myreg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        If set1g.Checked = True Then
            myreg.SetValue("LanviTra", Application.ExecutablePath)
        Else
            myreg.DeleteValue("LanviTra")
        End If
        myreg.Close()
        Exit Sub
1:
        If Not myreg Is Nothing Then myreg.Close()
        ' Setting Checked in code does not raise Click, so the revert does not run this handler
        ' again.
        set1g.Checked = Not set1g.Checked
        Msg("设置失败 请检查您是否有足够的权限")
    End Sub

    Private Sub set1g_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set1g.CheckedChanged

    End Sub
End Class
