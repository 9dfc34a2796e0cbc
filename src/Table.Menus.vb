' Draws the table, builds the 52 face-down card boxes, and handles the menu commands for player
' names, statistics, registration and leaving. Table_Load runs first. It may show the registration
' dialog, then calls MakingCards and SetItUp, reads the delay and the four seat names from
' My.Settings, and posts a welcome message. The name and statistics handlers write to My.Settings
' and save at once, so the labels and MBox texts read back the stored values. Closing asks for
' confirmation and then either ends the program or cancels the close.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the whole client area with a BurlyWood to DarkGoldenrod gradient whose span runs from
    ''' the top-left corner to (Width, 23). It then paints a 200 by 200 green square at (250, 150),
    ''' under the spot where MakingCards stacks the deck.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim lgBrush As New System.Drawing.Drawing2D.LinearGradientBrush( _
         New Point(0, 0), New Point(Width, 23), Color.BurlyWood, Color.DarkGoldenrod)
        g.FillRectangle(lgBrush, ClientRectangle)
        lgBrush.Dispose()
        e.Graphics.FillRectangle(Brushes.Green, 250, 150, 200, 200)

    End Sub
    
    ''' <summary>
    ''' Creates 52 PictureBoxes showing the card back, each tagged with its number 1 to 52 so
    ''' Card_Click can tell them apart. Each box is stored in Cds at that index and marked as in the
    ''' deck in Cards. The shared Card field is left pointing to the last box.
    ''' </summary>
    Sub MakingCards()

        ' The top-left corner of card 1, which lies inside the green square painted by OnPaint.
        Dim Xval As Integer = 350
        Dim Yval As Integer = 190

        'Making the cards
        For NumOfCards As Short = 1 To 52

            Card = New PictureBox


            Card.Image = My.Resources.CardBackS
            Card.BorderStyle = BorderStyle.None
            Card.Padding = New System.Windows.Forms.Padding(1, 1, 1, 1)
            Card.BackColor = System.Drawing.Color.Black
            Card.SizeMode = PictureBoxSizeMode.AutoSize
            Card.Size = New System.Drawing.Size(54, 72)
            Card.Tag = NumOfCards
            ' Setting Parent adds the box to the form's controls, and that is what puts it on the
            ' table.
            Card.Parent = Me
            AddHandler Card.Click, AddressOf Card_Click
            Cds(NumOfCards) = Card
            Cds(NumOfCards).Visible = True
            Cds(NumOfCards).Location = New Point(Xval, Yval)
            ' Storing the result in an Integer rounds the 0.75 step to a whole pixel. 350 - 0.75 =
            ' 349.25 becomes 349, and 190 + 0.75 = 190.75 becomes 191, so each card sits one pixel
            ' left of and one pixel below the one before. Card 52 lands at (299, 241), still
            ' inside the square.
            Xval = Xval - 0.75
            Yval = Yval + 0.75


            Cards(NumOfCards).Position = Where.Deck

        Next

    End Sub

    'Register Block------------------------------------------------------------------------
    Private Sub RegisterNowOnly12ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterNowOnly12ToolStripMenuItem.Click
        ' Hands the checkout address to the shell, so the user's default browser opens it.
        System.Diagnostics.Process.Start("https://www.regnow.com/checkout/cart/new/YOUR-PRODUCT-ID")
    End Sub

    'Menu Options Block----------------------------------------------------------------------------------------
    Private Sub EnterYourNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterYourNameToolStripMenuItem.Click
        Dim Name As String

        ' InputBox gives the empty string on Cancel, which leaves the stored name as it is.
        Name = InputBox("Please enter your name here", "Your Name")
        If Name = "" Then Exit Sub

        ' Saving at once lets the name outlast this session, and the label is then refreshed from
        ' the stored setting.
        My.Settings.Sname = Name
        My.Settings.Save()
        LblSname.Text = My.Settings.Sname

    End Sub

    Private Sub EnterWestNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterWestNameToolStripMenuItem.Click
        Dim Name As String

        Name = InputBox("Please enter West's name here", "West's Name")
        If Name = "" Then Exit Sub

        My.Settings.Wname = Name
        My.Settings.Save()
        LblWname.Text = My.Settings.Wname
    End Sub
    Private Sub EnterNorthNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterNorthNameToolStripMenuItem.Click
        Dim Name As String

        Name = InputBox("Please enter North's name here", "North's Name")
        If Name = "" Then Exit Sub

        My.Settings.Nname = Name
        My.Settings.Save()
        LblNname.Text = My.Settings.Nname
    End Sub
    Private Sub EnterEastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterEastNameToolStripMenuItem.Click
        Dim Name As String

        Name = InputBox("Please enter East's name here", "East's Name")
        If Name = "" Then Exit Sub

        My.Settings.Ename = Name
        My.Settings.Save()
        LblEname.Text = My.Settings.Ename
    End Sub

    'About Box Block-------------------------------------------------------------------------------
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub
    'Statistic Block-------------------------------------------------------------------------------
    Private Sub DeleteStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteStatisticsToolStripMenuItem.Click
        ' Yes and No are the two buttons offered. The counters are zeroed only when
        ' ModMessagMsgBox.Message is 0, and any other answer leaves them untouched.
        Result = MBox(My.Settings.Sname + " this action will put all game scores back to zero. Is this what you wish to do?", "Yes", "No", "", 1, "Delete all statistics?")

        If ModMessagMsgBox.Message = 0 Then
            My.Settings.NGWPlayer = 0
            My.Settings.NGWOpps = 0
            My.Settings.Save()

        Else
            Exit Sub
        End If


    End Sub

    Private Sub GamesWonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GamesWonToolStripMenuItem.Click
        ' Only the "Right" button is offered, so the reply is never examined.
        Result = MBox(My.Settings.Sname + " your team have won " + CStr(My.Settings.NGWPlayer) + " against their team score of wins with " + CStr(My.Settings.NGWOpps) + ".", "Right", "", "", 1, "Games won statistics")

    End Sub

    Private Sub Table_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Yes ends the application outright, and No cancels the close so the table stays open.
        ' Raised by Application.Exit, which holds the open forms' lock, End would wait for ever on
        ' the finalizer of an undisposed form that needs that lock, so the End after the caller's
        ' Application.Exit ends it.
        Select Case MsgBox("Do you really want to leave even if you are in the middle of a game?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm")
            Case MsgBoxResult.Yes
                Me.Dispose()
                Application.Exit()
                If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
                End
            Case MsgBoxResult.No
                e.Cancel = True
        End Select
    End Sub

    Private Sub Table_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The registration dialog is modal, so card building waits until it closes. Only a
        ' registered copy gets the new window title.
        If My.Settings.Registered = False Then
            Register.ShowDialog()
        Else : Text = " Joker Spades - Registered Version."
        End If
        ' MakingCards fills Cds and Cards before SetItUp is called.
        MakingCards()
        SetItUp()
        DelayMS = My.Settings.Speed

        LblNname.Text = My.Settings.Nname
        LblEname.Text = My.Settings.Ename
        LblWname.Text = My.Settings.Wname
        LblSname.Text = My.Settings.Sname

        ' Earlier status text is cleared so the welcome message starts the area.
        StatusArea.Clear()

        UpdateStatus(My.Settings.Sname + " welcome to Joker Spades. Press F2 for new game or change options first if you wish.", 1)
    End Sub

End Class
