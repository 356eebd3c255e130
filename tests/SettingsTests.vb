''' <summary>
''' The settings window, opened by the widget's settings icon.
''' </summary>
Public Class SettingsTests
    Inherits FreshStart

    ''' <summary>
    ''' Key under the local machine hive whose value named LanviTra holds the path Windows starts at
    ''' logon.
    ''' </summary>
    Private Const Run As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    <Fact>
    Public Sub BasicPageAppliesAndSavesTheSettings()
        Mainform.Show()
        Raise(Mainform.Settings, "Click")
        With FSet
            Assert.True(.Visible)
            ' Scroll applies set1b as a percentage, so 50 gives an opacity of 0.5. The opacity,
            ' the motto typed in set1e and the CTop change are each applied and saved at once,
            ' before the window closes.
            .set1b.Value = 50
            Raise(.set1b, "Scroll")
            Assert.Equal(0.5, Mainform.Opacity)
            .set1e.Text = "加油"
            Assert.Equal("加油", Mainform.remindtext.Text)
            Raise(.CTop, "Click")
            Assert.False(Mainform.TopMost)
            Assert.Equal("0.5", GetSetting("LanviTra", "Config", "Opacity"))
            Assert.Equal("加油", GetSetting("LanviTra", "Motto", "Text"))
            Assert.Equal("False", GetSetting("LanviTra", "Config", "TopON"))
            ' set1f hides the motto panel and tk turns auto-hide off. Each is stored as the text
            ' False.
            Raise(.set1f, "Click")
            Assert.False(Mainform.Panel1.Visible)
            Assert.Equal("False", GetSetting("LanviTra", "Config", "Motto"))
            Raise(.tk, "Click")
            Assert.Equal("False", GetSetting("LanviTra", "Config", "AutoHide"))
            ' Closing saves the motto again, so text typed after the last save is kept.
            .set1e.Text = "再见"
            Raise(.BClose, "Click")
        End With
        Assert.Equal("再见", GetSetting("LanviTra", "Motto", "Text"))
    End Sub

    <Fact>
    Public Sub StartWithWindowsWritesAndDeletesTheRunValue()
        ' Removing the value first makes the box start unchecked. Each click then flips the value
        ' between the executable path and no value.
        Registry.LocalMachine.OpenSubKey(Run, True).DeleteValue("LanviTra", False)
        Mainform.Show()
        Raise(Mainform.Settings, "Click")
        Assert.False(FSet.set1g.Checked)
        Raise(FSet.set1g, "Click")
        Assert.Equal(Application.ExecutablePath, Registry.LocalMachine.OpenSubKey(Run).GetValue("LanviTra"))
        Raise(FSet.set1g, "Click")
        Assert.Null(Registry.LocalMachine.OpenSubKey(Run).GetValue("LanviTra"))
        ' A click with the box forced to checked while no value exists ends in the permission
        ' message rather than an exception.
        FSet.set1g.Checked = True
        Raise(FSet.set1g, "Click")
        Assert.Equal("设置失败 请检查您是否有足够的权限", FMsg.txt.Text)
        ' After a Logo click, the reopened settings window finds the value and shows the box
        ' checked.
        Raise(Mainform.Logo, "Click")
        FSet.Close()
        Raise(Mainform.Settings, "Click")
        Assert.True(FSet.set1g.Checked)
        ' With the whole Run key deleted, a Logo click fails with the permission message. The
        ' message is cleared first so the assert sees a new one, and Finally recreates the key
        ' even if the click throws, so later tests still find it.
        Registry.LocalMachine.DeleteSubKeyTree(Run)
        FMsg.txt.ResetText()
        Try
            Raise(Mainform.Logo, "Click")
        Finally
            Registry.LocalMachine.CreateSubKey(Run).Close()
        End Try
        Assert.Equal("设置失败 请检查您是否有足够的权限", FMsg.txt.Text)
    End Sub

    <Fact>
    Public Sub PasswordChangeNamesEachMistakeAndTakesEffect()
        Mainform.Show()
        Raise(Mainform.Settings, "Click")
        With FSet
            ' Label3 checks the old password, then an empty new password, then whether the two new
            ' entries match. Each mistake names itself in the message, and the mismatch leaves the
            ' stored password as it was.
            Raise(.set2, "Click")
            Assert.True(.set2p.Visible)
            .pw1.Text = "0000"
            Raise(.Label3, "Click")
            Assert.Equal("您的原密码输入错误", FMsg.txt.Text)
            .pw1.Text = "1234"
            Raise(.Label3, "Click")
            Assert.Equal("密码不能为空", FMsg.txt.Text)
            .pw2.Text = "5678"
            .pw3.Text = "8765"
            ' Different texts draw the same image, so all three boxes mask what is typed.
            Assert.Equal(Drawn(.pw1), Drawn(.pw2))
            Assert.Equal(Drawn(.pw2), Drawn(.pw3))
            Raise(.Label3, "Click")
            Assert.Equal("您两次输入的新密码不一致", FMsg.txt.Text)
            Assert.Equal("1234", GetSetting("LanviTra", "Config", "Password"))
            .pw3.Text = "5678"
            .pw4.Text = "生日"
            Raise(.Label3, "Click")
            Assert.Equal("保存成功", FMsg.txt.Text)
        End With
        ' The new password and its reminder are stored, and the lock screen then opens only with
        ' the new password.
        Assert.Equal("5678", GetSetting("LanviTra", "Config", "Password"))
        Assert.Equal("生日", GetSetting("LanviTra", "Config", "PasswordRemind"))
        Raise(Mainform.lock, "Click")
        Dim screen As FLock = FLock
        screen.pw.Text = "1234"
        Assert.False(screen.IsDisposed)
        screen.pw.Text = "5678"
        Assert.True(screen.IsDisposed)
        ' Label4 also clears the reminder and restores the default password, which opens the lock
        ' screen again.
        Raise(FSet.Label4, "Click")
        Assert.Equal("", GetSetting("LanviTra", "Config", "PasswordRemind"))
        Raise(Mainform.lock, "Click")
        screen = FLock
        screen.pw.Text = "1234"
        Assert.True(screen.IsDisposed)
    End Sub

    <Fact>
    Public Sub SettingsIconBringsBackTheWholeBasicPage()
        Mainform.Show()
        Raise(Mainform.Settings, "Click")
        ' The about page shows the assembly version, and opening set2 hides the basic page's
        ' controls.
        Raise(FSet.about, "Click")
        Assert.True(FSet.aboutf.Visible)
        Assert.Equal("Version: " & My.Application.Info.Version.ToString, FSet.Ver.Text)
        Raise(FSet.set2, "Click")
        Assert.False(FSet.CTop.Visible)
        ' A double click on the form hides it. The settings icon then brings it back on the basic
        ' page, with the password and about panels hidden.
        Raise(FSet, "MouseDoubleClick", Mouse(5, 5))
        Assert.False(FSet.Visible)
        Raise(Mainform.Settings, "Click")
        Assert.True(FSet.Visible)
        Assert.True(FSet.CTop.Visible)
        Assert.True(FSet.set1g.Visible)
        Assert.False(FSet.set2p.Visible)
        Assert.False(FSet.aboutf.Visible)
    End Sub
End Class
