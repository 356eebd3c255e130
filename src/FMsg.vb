Public Class FMsg

    ''' <summary>
    ''' Hides rather than closes, so Msg keeps reusing the default instance.
    ''' </summary>
    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        Hide()
    End Sub
End Class
