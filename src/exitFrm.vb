Public Class exitFrm
    Private Sub yesBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yesBtn.Click
        ' EXITAPP runs once this dialog's modal loop has ended, or that loop would take the quit message.
        Me.Close()
        ClockFrm.BeginInvoke(New MethodInvoker(AddressOf ClockFrm.EXITAPP))
    End Sub

    Private Sub noBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noBtn.Click
        Me.Close()
    End Sub
End Class
