''' <summary>
''' The reminder, opened by the widget's remind icon.
''' </summary>
Public Class PlanTests
    Inherits FreshStart

    <Fact>
    Public Sub ReminderShowsOnTheWidgetUntilItsMinute()
        Mainform.Show()
        SaveSetting("LanviTra", "Motto", "Text", "加油")
        Raise(Mainform.remind, "Click")
        ' Keeps the minute from turning between setting the reminder and its check.
        If Now.Second >= 58 Then Threading.Thread.Sleep(3000)
        ' The first reminder is five minutes ahead, so a tick leaves it on the motto line and
        ' shows no message. Close only hides the form, so the check timer keeps running.
        With FPlan
            .tp.Value = Now.AddMinutes(5)
            .txt.Text = "开会"
            Raise(.OK, "Click")
            Dim pending As String = .tp.Value.ToString("HH:mm") & " 开会"
            Assert.Equal(pending, Mainform.remindtext.Text)
            Raise(.check, "Tick")
            Assert.Equal(pending, Mainform.remindtext.Text)
            Assert.False(FMsg.Visible)
            Raise(.BClose, "Click")
            Assert.False(.Visible)
            ' With the picker set to now, the next tick matches the minute. It shows the reminder
            ' text, puts the stored motto back and stops the timer.
            .tp.Value = Now
            Raise(.OK, "Click")
            Raise(.check, "Tick")
            Assert.True(FMsg.Visible)
            Assert.Equal("开会", FMsg.txt.Text)
            Assert.Equal("加油", Mainform.remindtext.Text)
            Assert.False(.check.Enabled)
        End With
    End Sub

    <Fact>
    Public Sub EmptyReminderIsRefused()
        Mainform.Show()
        Raise(Mainform.remind, "Click")
        ' Empty text is refused before anything changes. The timer stays off and the motto line
        ' keeps its empty fresh-start text.
        Raise(FPlan.OK, "Click")
        Assert.Equal("提醒内容不能为空", FMsg.txt.Text)
        Assert.False(FPlan.check.Enabled)
        Assert.Equal("", Mainform.remindtext.Text)
    End Sub
End Class
