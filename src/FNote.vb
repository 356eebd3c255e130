''' <summary>
''' Notepad. The note shows once the password box holds the password that the settings window
''' changes and the lock screen compares.
''' </summary>
Public Class FNote

    Private Sub pw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pw.TextChanged
        If pw.Text = GetSetting("LanviTra", "Config", "Password", "1234") Then
            txt.Text = GetSetting("LanviTra", "Note", "text", "")
            pw.Visible = False
            txt.Visible = True
        End If
    End Sub

    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        ' Only an opened note is saved, so closing at the password box keeps the stored text.
        If txt.Visible Then SaveSetting("LanviTra", "Note", "text", txt.Text)
        Me.Close()
    End Sub
End Class
