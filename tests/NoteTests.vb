''' <summary>
''' The notepad, opened by the widget's note icon.
''' </summary>
Public Class NoteTests
    Inherits FreshStart

    <Fact>
    Public Sub OnlyThePasswordShowsTheNote()
        Mainform.Show()
        ' The stored note shows only after the password matches. The wrong code keeps the text box
        ' hidden.
        SaveSetting("LanviTra", "Note", "text", "买菜")
        Raise(Mainform.note, "Click")
        Assert.True(FNote.Visible)
        FNote.pw.Text = "0000"
        Assert.False(FNote.txt.Visible)
        FNote.pw.Text = "1234"
        Assert.True(FNote.txt.Visible)
        Assert.Equal("买菜", FNote.txt.Text)
    End Sub

    <Fact>
    Public Sub NoteIsKeptWhenClosedAndEmptiedByTheReset()
        Mainform.Show()
        Raise(Mainform.note, "Click")
        FNote.pw.Text = "1234"
        FNote.txt.Text = "开会"
        ' Closing an opened note saves its text. The second close happens at the password box, so
        ' the saved text must survive it.
        Raise(FNote.BClose, "Click")
        Raise(Mainform.note, "Click")
        Raise(FNote.BClose, "Click")
        Raise(Mainform.note, "Click")
        FNote.pw.Text = "1234"
        Assert.Equal("开会", FNote.txt.Text)
        Raise(FNote.BClose, "Click")
        ' Label4 on the settings window resets both the note and the lock password, so the default
        ' code then opens an empty note.
        Raise(FSet.Label4, "Click")
        Assert.Equal("您的记事本、锁屏密码已经被重置", FMsg.txt.Text)
        Raise(Mainform.note, "Click")
        FNote.pw.Text = "1234"
        Assert.Equal("", FNote.txt.Text)
    End Sub
End Class
