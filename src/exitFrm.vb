Public Class exitFrm
    Private Sub yesBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yesBtn.Click
        ' Hiding ends this dialog's modal loop at once; EXITAPP then runs in the main loop, since a modal
        ' loop would take its quit message and the program would go on.
        Me.Hide()
        ClockFrm.BeginInvoke(New MethodInvoker(AddressOf ClockFrm.EXITAPP))
    End Sub

    Private Sub noBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noBtn.Click
        Me.Close()
    End Sub
End Class
