''' <summary>
''' Shows the Spades text resource in its rules box when loaded, and closes on its Close button.
''' </summary>
Public Class Help1

    Private Sub Help1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtRules.Text = My.Resources.Spades
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

End Class
