Public Class exitFrm
    Private Sub yesBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yesBtn.Click
        ClockFrm.EXITAPP()
    End Sub

    Private Sub noBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noBtn.Click
        Me.Close()
    End Sub
End Class
