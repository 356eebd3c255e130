''' <summary>
''' The lock screen, opened by the widget's lock icon.
''' </summary>
Public Class LockTests
    Inherits FreshStart

    ''' <summary>
    ''' Each assignment to pw.Text runs the screen's TextChanged handler, so every assignment is a
    ''' full unlock attempt. The screen is held in a variable because the disposed instance is what
    ''' the last assert checks.
    ''' </summary>
    <Fact>
    Public Sub OnlyTheStoredPasswordUnlocks()
        Mainform.Show()
        Raise(Mainform.lock, "Click")
        Dim screen As FLock = FLock
        Assert.True(screen.Visible)
        ' A wrong code leaves the screen open. The default password that the first show writes
        ' disposes it.
        screen.pw.Text = "0000"
        Assert.True(screen.Visible)
        screen.pw.Text = "1234"
        Assert.True(screen.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingThePasswordBoxRevealsHelpAndShutdown()
        Mainform.Show()
        FLock.Show()
        With FLock
            ' Dragging the password box downward lays BSD just under it. Clicking BSD runs cmd
            ' with the shutdown line, which is read back from the log once the other process has
            ' written it.
            Raise(.pw, "MouseDown", Mouse(5, 5))
            Raise(.pw, "MouseMove", Mouse(5, .pw.Height + 30))
            Raise(.pw, "MouseUp", Mouse(5, .pw.Height + 30))
            Assert.Equal(.pw.Top + .pw.Height, .BSD.Top)
            Raise(.BSD, "Click")
            Assert.Equal("/c shutdown -s -t 0", Recorded("cmd.log"))
            ' Dragging upward puts Help above the box and BSD back under it. Help shows the
            ' default-password message until a reminder is stored, and the stored reminder text
            ' after that.
            Raise(.pw, "MouseDown", Mouse(5, 5))
            Raise(.pw, "MouseMove", Mouse(5, -30))
            Raise(.pw, "MouseUp", Mouse(5, -30))
            Assert.Equal(.pw.Top - .Help.Height, .Help.Top)
            Assert.Equal(.pw.Top, .BSD.Top)
            Raise(.Help, "Click")
            Assert.Equal("您没有可用的密码提示(默认密码:1234)", .Inf.Text)
            SaveSetting("LanviTra", "Config", "PasswordRemind", "生日")
            Raise(.Help, "Click")
            Assert.Equal("生日", .Inf.Text)
        End With
    End Sub
End Class
