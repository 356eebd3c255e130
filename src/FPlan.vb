''' <summary>
''' Timed reminder. While one is pending, the main window's motto line shows it instead of the
''' stored motto.
''' </summary>
Public Class FPlan
    Dim PlanTime As String
    Dim PlanText As String

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If txt.Text = "" Then
            Msg("提醒内容不能为空")
            Exit Sub
        End If
        ' One reminder at a time: a new OK replaces the pending one.
        PlanTime = tp.Value.ToString("HH:mm")
        PlanText = txt.Text
        Mainform.remindtext.Text = PlanTime & " " & PlanText
        check.Enabled = True
    End Sub

    Private Sub check_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check.Tick
        If Now.ToString("HH:mm") = PlanTime Then
            check.Enabled = False
            Msg(PlanText)
            Mainform.remindtext.Text = GetSetting("LanviTra", "Motto", "Text", "")
        End If
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so a pending reminder's timer keeps running.
    ''' </summary>
    Private Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        Hide()
    End Sub
End Class
