Public Class MessageForm

    Private Chosen As Boolean

    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click, Btn2.Click, Btn3.Click
        ModMessagMsgBox.Message = Array.IndexOf(New Button() {Btn1, Btn2, Btn3}, sender)
        Chosen = True
        Close()
    End Sub

    Private Sub MessageForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every caller reads Message afterwards, so the box closes through its buttons only.
        If Not Chosen And e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

End Class
