''' <summary>
''' Msg puts text into FMsg's txt, shows FMsg, and returns 0.
''' </summary>
Module Module1

    Function Msg(ByVal txt As String)
        FMsg.txt.Text = txt
        FMsg.Show()
        Return 0
    End Function

End Module
