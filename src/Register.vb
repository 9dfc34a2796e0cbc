''' <summary>
''' The reminder shown at every start of an unregistered copy. It never registers the copy.
''' </summary>
Public Class Register

    Private Sub BtnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContinue.Click
        Close()
    End Sub

End Class
