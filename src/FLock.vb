Public Class FLock

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.F4 Or Keys.Alt) Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub FLock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.TopMost = True
        Me.Focus()
    End Sub

    Private Sub FLock_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        pw.Width = Windows.Forms.Screen.PrimaryScreen.Bounds.Width * 0.15
        BSD.Width = pw.Width
        BSD.Height = pw.Height
        Help.Width = pw.Width
        Help.Height = pw.Height
        pw.Left = (Me.Width - pw.Width) / 2
        pw.Top = (Me.Height - pw.Height) / 2
        BSD.Left = pw.Left
        BSD.Top = pw.Top
        Help.Top = pw.Top
        Help.Left = pw.Left
    End Sub

    Private Sub pw_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TopMost = True
        pw.Focus()
    End Sub

    Public DX As Integer
    Public DY As Integer
    Private Sub KeepTop_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeepTop.Tick
        Me.TopMost = True
    End Sub
    Public DragON As Boolean
    Private Sub pw_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pw.MouseDown
        DX = e.X
        DY = e.Y
        DragON = True
    End Sub

    Private Sub pw_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pw.MouseMove
        If DragON Then
            If e.Y > pw.Height Then
                Help.Top = pw.Top
                BSD.Top = pw.Top + e.Y - BSD.Height
            End If
            If e.Y < 0 Then
                BSD.Top = pw.Top
                Help.Top = pw.Top + e.Y
            End If
        End If
    End Sub

    Private Sub pw_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pw.MouseUp
        If BSD.Top > pw.Top Then
            BSD.Top = pw.Top + pw.Height
        End If
        If Help.Top < pw.Top Then
            Help.Top = pw.Top - Help.Height
        End If
        DragON = False
    End Sub

    Private Sub FLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSD.Click
        Shell("cmd.exe /c shutdown -s -t 0", vbHide)
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        If GetSetting("LanviTra", "Config", "PasswordRemind") = "" Then
            Inf.Text = "您没有可用的密码提示(默认密码:1234)"
            Inf.Left = (Me.Width - Inf.Width) / 2
            Inf.Top = (Me.Height - Inf.Height) / 2 + 100
        Else
            Inf.Text = GetSetting("LanviTra", "Config", "PasswordRemind")
            Inf.Left = (Me.Width - Inf.Width) / 2
            Inf.Top = (Me.Height - Inf.Height) / 2 + 100
        End If
    End Sub

    Private Sub pw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pw.TextChanged
        If pw.Text = GetSetting("LanviTra", "Config", "Password", "1234") Then Me.Close()
    End Sub
End Class
