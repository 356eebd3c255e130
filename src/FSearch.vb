''' <summary>
''' Shows a search bar pinned to the top centre of the primary screen and hands its text to a Google
''' web search. Enter in SearchKey or a click on BOK both go through GoSearch, which opens the
''' query, clears the box, parks Mainform mostly off the left screen edge with Pull showing "&gt;",
''' and closes this form. Double-clicking SearchKey does the same without searching. Dragging
''' SearchKey moves the whole form. Releasing it low enough swaps to Mainform at that spot, and
''' releasing it higher snaps the bar back to the top.
''' </summary>
Public Class FSearch
    ''' <summary>
    ''' Drop-shadow bit that Load ORs into the window class style.
    ''' </summary>
    Const CS_DROPSHADOW As Integer = &H20000
    Const GCL_STYLE As Integer = (-26)

    Declare Function SetClassLong Lib "user32" Alias "SetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Declare Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer


    ''' <summary>
    ''' Cursor position inside SearchKey at the last mouse-down, used as the drag anchor.
    ''' </summary>
    Public X As Integer
    Public Y As Integer


    Private Sub FSearch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Me.Top = 0
        ' Dividing with / gives a Double that is rounded on assignment, so a screen 1920 wide and
        ' a form 401 wide give 759.5, which becomes Left 760.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub


    Private Sub FSearch_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Top = 0
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    Private Sub BlueLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueLine.Click

    End Sub

    Private Sub BOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOK.Click
        GoSearch()
    End Sub

    Private Sub BOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BOK.MouseEnter
        BOK.BackColor = Color.FromArgb(15, 15, 15)
    End Sub

    Private Sub BOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BOK.MouseLeave
        BOK.BackColor = Color.Black
    End Sub

    Private Sub SearchKey_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchKey.DockChanged

    End Sub

    Private Sub SearchKey_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchKey.DoubleClick
        ' Puts Mainform's top a third of the spare height down: on a screen 1080 high with a form
        ' 300 high, this gives 260.
        Mainform.Top = (Screen.PrimaryScreen.Bounds.Height - Mainform.Height) / 3
        ' Leaves only a 15-pixel strip of Mainform on screen.
        Mainform.Left = -Mainform.Width + 15
        Mainform.Pull.Left = Mainform.Width - Mainform.Pull.Width
        Mainform.Pull.Text = ">"
        Mainform.Pull.Visible = True
        Mainform.BackColor = Color.Black
        Mainform.Show()
        Me.Close()
    End Sub

    Private Sub SearchKey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchKey.KeyDown
        If e.KeyCode = Keys.Enter Then
            GoSearch()
        End If
    End Sub

    Private Sub GoSearch()
        ' EscapeDataString percent-encodes the text so spaces, & and # can't break the query
        ' string.
        System.Diagnostics.Process.Start("http://www.google.com/search?btnI=I%27m+Feeling+Lucky&ie=UTF-8&oe=UTF-8&q=" & Uri.EscapeDataString(SearchKey.Text))
        SearchKey.Text = ""
        Mainform.Top = (Screen.PrimaryScreen.Bounds.Height - Mainform.Height) / 3
        Mainform.Left = -Mainform.Width + 15
        Mainform.Pull.Left = Mainform.Width - Mainform.Pull.Width
        Mainform.Pull.Text = ">"
        Mainform.Pull.Visible = True
        Mainform.BackColor = Color.Black
        Mainform.Show()
        Me.Close()
    End Sub

    Private Sub SearchKey_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchKey.MouseDown

        X = e.X
        Y = e.Y

    End Sub

    Private Sub SearchKey_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchKey.MouseMove

        ' While dragging, the form follows the cursor, so the cursor's offset returns to the
        ' anchor and there is nothing to move.
        If X = e.X And Y = e.Y Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Anchor 10,5 and cursor at 14,5 move the form 4 pixels right.
            Me.Left = Me.Left + e.X - X
            Me.Top = Me.Top + e.Y - Y
        End If

    End Sub

    Private Sub SearchKey_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchKey.MouseUp
        ' The threshold is half of Mainform's height: with Mainform 300 high, releasing at Top 150
        ' or lower on screen opens Mainform.
        If Me.Top >= Mainform.Height / 2 Then
            Mainform.Top = Me.Top
            ' Centres the wider Mainform on the bar's dropped position.
            Mainform.Left = Me.Left - (Mainform.Width - Me.Width) / 2
            Mainform.BackColor = Color.Black
            Mainform.Show()
            Me.Close()
        Else
            Me.Top = 0
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        End If

    End Sub


    Private Sub SearchKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchKey.TextChanged

    End Sub

    Private Sub FSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the class style and ORs in the shadow bit, so the other style bits stay set.
        SetClassLong(Me.Handle, GCL_STYLE, GetClassLong(Me.Handle, GCL_STYLE) Or CS_DROPSHADOW)
        Me.Top = 0
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
End Class
