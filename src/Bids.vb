Public Class Bids

    ' A bid of 0 is nil.
    Private Sub BtnBid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBid.Click
        BidMade(Players.South) = CInt(NudBid.Value)
        PlayerHasBid = True
        Close()
    End Sub

    Private Sub Bids_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' GetTheBids waits for PlayerHasBid, so only a bid closes the dialog.
        If Not PlayerHasBid And e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

End Class
