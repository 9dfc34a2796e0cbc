''' <summary>
''' The game's own message box: a question with up to three buttons of any caption.
''' </summary>
Module ModMessagMsgBox

    ' The number of the button clicked in the last MBox, 0 for the first.
    Public Message As Integer
    ' Where the callers keep what MBox returns.
    Public Result As Integer

    ''' <summary>
    ''' Shows Text under Title with the question icon (Icon 1) or the information icon (Icon 2)
    ''' and a button for each caption that is not empty. Returns the button clicked, as Message.
    ''' </summary>
    Public Function MBox(ByVal Text As String, ByVal Button1 As String, ByVal Button2 As String, ByVal Button3 As String, ByVal Icon As Integer, ByVal Title As String) As Integer
        Using Box As New MessageForm
            Box.Text = Title
            Box.LblText.Text = Text
            Box.PicIcon.Image = If(Icon = 1, My.Resources.MsgboxQuestion1, My.Resources.MSGBInfo1)
            Dim Captions() As String = {Button1, Button2, Button3}
            Dim Buttons() As Button = {Box.Btn1, Box.Btn2, Box.Btn3}
            For I As Integer = 0 To 2
                Buttons(I).Text = Captions(I)
                Buttons(I).Visible = Captions(I) <> ""
            Next
            Box.ShowDialog()
        End Using
        Return Message
    End Function

End Module
