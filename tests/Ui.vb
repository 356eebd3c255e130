<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests do as a user would: raise a control's own event, read what a stand-in in stubs/
''' recorded, and start from a machine where the program never ran.
''' </summary>
Module Ui
    Sub Raise(ByVal target As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, New Object() {If(e, EventArgs.Empty)})
    End Sub

    Function Mouse(ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left) As MouseEventArgs
        Return New MouseEventArgs(button, 1, x, y, 0)
    End Function

    ''' <summary>
    ''' The control as it is drawn on the screen, as a PNG in base64.
    ''' </summary>
    Function Drawn(ByVal box As Control) As String
        Dim image As New Bitmap(box.Width, box.Height)
        box.DrawToBitmap(image, New Rectangle(0, 0, box.Width, box.Height))
        Dim png As New IO.MemoryStream
        image.Save(png, Imaging.ImageFormat.Png)
        Return Convert.ToBase64String(png.ToArray())
    End Function

    ''' <summary>
    ''' The last line that a stand-in wrote to its log in LANVITRA_RUN. It runs as a process of its
    ''' own, so this waits for it, up to ten seconds.
    ''' </summary>
    Function Recorded(ByVal log As String) As String
        Dim path As String = IO.Path.Combine(Environment.GetEnvironmentVariable("LANVITRA_RUN"), log)
        For i As Integer = 1 To 100
            If IO.File.Exists(path) AndAlso IO.File.ReadAllText(path).EndsWith(vbLf) Then
                Dim lines() As String = IO.File.ReadAllLines(path)
                IO.File.Delete(path)
                Return lines(lines.Length - 1)
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function
End Module

''' <summary>
''' Each test starts with no stored settings and no open window.
''' </summary>
Public MustInherit Class FreshStart
    Sub New()
        My.Forms.Mainform = Nothing
        My.Forms.FSearch = Nothing
        My.Forms.FLock = Nothing
        My.Forms.FSet = Nothing
        My.Forms.FNote = Nothing
        My.Forms.FPlan = Nothing
        My.Forms.FMsg = Nothing
        Try
            DeleteSetting("LanviTra")
        Catch ex As ArgumentException
        End Try
    End Sub
End Class
