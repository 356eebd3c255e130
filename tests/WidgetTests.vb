''' <summary>
''' The widget itself: the start, the messages, docking, the drop at the top edge and the search bar.
''' </summary>
Public Class WidgetTests
    Inherits FreshStart

    ''' <summary>
    ''' Drags the widget by its background, as a press and a move of the pointer would.
    ''' </summary>
    Private Sub DragBy(ByVal dx As Integer, ByVal dy As Integer)
        ' This is a press and a move with no release, so the move alone places the widget by dx
        ' and dy. A later MouseUp decides where it lands.
        Raise(Mainform, "MouseDown", Mouse(10, 10))
        Raise(Mainform, "MouseMove", Mouse(10 + dx, 10 + dy))
    End Sub

    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndDocksAtTheLeft()
        ' No settings exist before the first show. Showing writes the defaults and docks the
        ' widget left, so only its last 15 pixels stay on screen and Pull points right.
        Assert.Equal("", GetSetting("LanviTra", "Config", "Password"))
        Mainform.Show()
        Assert.Equal("1234", GetSetting("LanviTra", "Config", "Password"))
        Assert.Equal("0.8", GetSetting("LanviTra", "Config", "Opacity"))
        Assert.Equal("True", GetSetting("LanviTra", "Config", "TopON"))
        Assert.Equal(15 - Mainform.Width, Mainform.Left)
        Assert.True(Mainform.Pull.Visible)
        Assert.Equal(">", Mainform.Pull.Text)
        ' The minute can turn during the tick, so either minute is accepted. The day character is
        ' indexed by DayOfWeek, where Sunday is 0.
        Dim before As String = Now.ToString("HH:mm")
        Raise(Mainform.TimeCheck, "Tick")
        Assert.Contains(Mainform.timenow.Text, {before, Now.ToString("HH:mm")})
        Assert.Contains("星期" & "日一二三四五六".Chars(Now.DayOfWeek), Mainform.datenow.Text)
        Assert.True(Mainform.Logo.Visible)
        ' A single LogoHide tick hides the logo.
        Raise(Mainform.LogoHide, "Tick")
        Assert.False(Mainform.Logo.Visible)
    End Sub

    <Fact>
    Public Sub LaterStartKeepsAndAppliesTheStoredSettings()
        Mainform.Show()
        ' Dropping the default instance makes the next Show build a new widget. That widget must
        ' keep the stored password rather than write the default, and must apply the stored
        ' opacity, topmost, motto panel and motto text.
        My.Forms.Mainform = Nothing
        SaveSetting("LanviTra", "Config", "Password", "9999")
        SaveSetting("LanviTra", "Config", "Opacity", 0.5)
        SaveSetting("LanviTra", "Config", "TopON", False)
        SaveSetting("LanviTra", "Config", "Motto", False)
        SaveSetting("LanviTra", "Motto", "Text", "加油")
        Mainform.Show()
        Assert.Equal("9999", GetSetting("LanviTra", "Config", "Password"))
        Assert.Equal(0.5, Mainform.Opacity)
        Assert.False(Mainform.TopMost)
        Assert.False(Mainform.Panel1.Visible)
        Assert.Equal("加油", Mainform.remindtext.Text)
    End Sub

    <Fact>
    Public Sub MottoLineScrollsLongTextAndCentresShortText()
        Mainform.Show()
        ' Forty characters overflow the line, so a tick moves it one pixel left. Short text is
        ' centred in 190 pixels, so a 20-pixel label sits at 85.
        Mainform.remindtext.Text = New String("长"c, 40)
        Mainform.remindtext.Left = 0
        Raise(Mainform.txtView, "Tick")
        Assert.Equal(-1, Mainform.remindtext.Left)
        Mainform.remindtext.Text = "短"
        Raise(Mainform.txtView, "Tick")
        Assert.Equal(CInt((190 - Mainform.remindtext.Width) / 2), Mainform.remindtext.Left)
    End Sub

    <Fact>
    Public Sub MsgShowsItsTextUntilClosed()
        ' Msg reuses the default FMsg instance. After the close button hides it, the next call
        ' shows that same form again.
        Msg("你好")
        Dim shown As FMsg = FMsg
        Assert.True(shown.Visible)
        Assert.Equal("你好", shown.txt.Text)
        Raise(shown.BClose, "Click")
        Assert.False(shown.Visible)
        Msg("再见")
        Assert.Same(shown, FMsg)
        Assert.True(shown.Visible)
    End Sub

    <Fact>
    Public Sub DragPreviewsTheDropAndSidesDock()
        Mainform.Show()
        ' The first drag sets Left to 300 and Top to 0. At the top edge the drop is previewed in
        ' blue and Pull is hidden, at the bottom edge in dark red, and in between in black.
        Dim width As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim height As Integer = Screen.PrimaryScreen.Bounds.Height
        DragBy(300 - Mainform.Left, -Mainform.Top)
        Assert.Equal(Color.FromArgb(0, 122, 204), Mainform.BackColor)
        Assert.False(Mainform.Pull.Visible)
        DragBy(0, height - Mainform.Height)
        Assert.Equal(Color.DarkRed, Mainform.BackColor)
        DragBy(0, -200)
        Assert.Equal(Color.Black, Mainform.BackColor)
        ' With Left at width minus 100, Pull moves to the widget's left side and points left. The
        ' release docks the widget with 15 pixels showing at the right, and a drag past the left
        ' edge docks it left again.
        DragBy(width - Mainform.Left - 100, 0)
        Assert.True(Mainform.Pull.Visible)
        Assert.Equal("<", Mainform.Pull.Text)
        Assert.Equal(0, Mainform.Pull.Left)
        Raise(Mainform, "MouseUp", Mouse(10, 10))
        Assert.Equal(width - 15, Mainform.Left)
        DragBy(-Mainform.Left - 50, 0)
        Assert.Equal(">", Mainform.Pull.Text)
        Raise(Mainform, "MouseUp", Mouse(10, 10))
        Assert.Equal(15 - Mainform.Width, Mainform.Left)
        Assert.True(Mainform.Visible)
    End Sub

    <Fact>
    Public Sub PullSlidesOutAndDocksAgainAfterAPause()
        Mainform.Show()
        ' Pressing Pull slides the widget fully out. StayTime keeps it there for 21 ticks and
        ' docks it on the 22nd, then shows Pull and turns itself off.
        Raise(Mainform.Pull, "MouseDown", Mouse(5, 5))
        Assert.Equal(0, Mainform.Left)
        Assert.False(Mainform.Pull.Visible)
        For i As Integer = 1 To 21
            Raise(Mainform.StayTime, "Tick")
        Next
        Assert.Equal(0, Mainform.Left)
        Raise(Mainform.StayTime, "Tick")
        Assert.Equal(15 - Mainform.Width, Mainform.Left)
        Assert.True(Mainform.Pull.Visible)
        Assert.False(Mainform.StayTime.Enabled)
    End Sub

    <Fact>
    Public Sub DropAtTheTopOpensSearchAndEnterSearches()
        Mainform.Show()
        ' A drop at the top hides the widget and opens the search bar. Enter sends the query with
        ' space, ampersand and hash escaped as %20, %26 and %23, then clears the box, disposes the
        ' bar and brings the widget back docked left.
        DragBy(300 - Mainform.Left, -Mainform.Top)
        Raise(Mainform, "MouseUp", Mouse(10, 10))
        Assert.False(Mainform.Visible)
        Dim bar As FSearch = FSearch
        Assert.True(bar.Visible)
        bar.SearchKey.Text = "a b&c#d"
        Raise(bar.SearchKey, "KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("http://www.google.com/search?btnI=I%27m+Feeling+Lucky&ie=UTF-8&oe=UTF-8&q=a%20b%26c%23d", Recorded("browser.log"))
        Assert.Equal("", bar.SearchKey.Text)
        Assert.True(bar.IsDisposed)
        Assert.True(Mainform.Visible)
        Assert.Equal(15 - Mainform.Width, Mainform.Left)
    End Sub

    <Fact>
    Public Sub SearchBarHandsBackToTheWidget()
        FSearch.Show()
        ' A double click in the search box shows the widget docked at the left.
        Raise(FSearch.SearchKey, "DoubleClick")
        Assert.True(Mainform.Visible)
        Assert.Equal(15 - Mainform.Width, Mainform.Left)
        Dim bar As FSearch = FSearch
        bar.Show()
        ' A 10-pixel drag leaves the bar at the top and open. A drag 300 pixels down from the
        ' press point disposes it and shows the widget with Top 300.
        Raise(bar.SearchKey, "MouseDown", Mouse(5, 5))
        Raise(bar.SearchKey, "MouseMove", Mouse(5, 15))
        Raise(bar.SearchKey, "MouseUp", Mouse(5, 15))
        Assert.Equal(0, bar.Top)
        Assert.True(bar.Visible)
        Raise(bar.SearchKey, "MouseMove", Mouse(5, 305))
        Raise(bar.SearchKey, "MouseUp", Mouse(5, 305))
        Assert.True(bar.IsDisposed)
        Assert.Equal(300, Mainform.Top)
        Assert.True(Mainform.Visible)
    End Sub
End Class
