' Runs the dealing, the menu commands and South's card choice for a four-seat card table. Card
' state is held in two parallel arrays indexed 1 to 52: Cards records each card's seat, played
' flag and face image, and Cds holds the picture box shown for it, so the same index always refers
' to one card in both. DealNewRound drives a hand: ClearNewHandGame resets the counters and
' labels, PlacePackDeal stacks the pack face down, GetDealer advances the dealer and sets the four
' play slots, and the Dealcard routines give 13 cards to each seat before GetTheBids runs.
' Card_Click checks South's pick with Validate_PlayerCard and stores it in the slot matching
' South's place in the order, and BtnContinue_Click then clears the trick from the table.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the four trick cards in play order with a pause between each, turning each face down
    ''' first. It then sends every card flagged CardPlayed back to Deck and sets ContinuePlay and
    ''' PlayerHasPlayed.
    ''' </summary>
    Private Sub BtnContinue_Click(sender As System.Object, e As System.EventArgs) Handles BtnContinue.Click
        BtnContinue.Visible = False
        Cds(StartCard).Image = My.Resources.CardBackS
        Cds(StartCard).Visible = False
        PauseIt()
        Cds(SecondCard).Image = My.Resources.CardBackS
        Cds(SecondCard).Visible = False
        PauseIt()
        Cds(ThirdCard).Image = My.Resources.CardBackS
        Cds(ThirdCard).Visible = False
        PauseIt()
        Cds(LastCard).Image = My.Resources.CardBackS
        Cds(LastCard).Visible = False
        PauseIt()
        ' Cards(i) and Cds(i) are the same card, so hiding by i keeps the picture and the card
        ' record in step.
        For i = 1 To 52
            If Cards(i).CardPlayed Then
                Cds(i).Visible = False
                Cards(i).Position = Where.Deck
            End If
        Next
        ContinuePlay = True
        PlayerHasPlayed = True
    End Sub
    Private Sub JokerSpadesHelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JokerSpadesHelpToolStripMenuItem.Click
        Help1.ShowDialog()
    End Sub
    Private Sub ExitToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If GameStarted Then
            Result = MBox(My.Settings.Sname & " Are you sure you wish to leave even if you are in the middle of a game?", "Yes", "No", "", 1, "Really Leave?")
            ' The answer is read from Message; only 0 closes the program, and any other value
            ' returns with the game untouched.
            If Message = 0 Then
                Me.Close()
                Application.Exit()
                End
            Else
                Exit Sub
            End If
        End If
        ' With no game in progress, the program closes without asking.
        Me.Close()
        Application.Exit()
        End
    End Sub
    Private Sub NewGameToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles NewGameToolStripMenuItem1.Click
        If GameStarted Then
            Result = MBox(My.Settings.Sname & " you are in the middle of a game, are you sure you wish to start a new game?", "Yes", "No", "", 1, "Abandon current game?")
            ' GameStarted is cleared before dealing so that ClearNewHandGame also resets the game
            ' scores and round number, and GetDealer draws a fresh random dealer.
            If Message = 0 Then
                GameStarted = False
                DealNewRound()
                Exit Sub
            Else
                Exit Sub
            End If
        End If
        DealNewRound()
    End Sub
    ''' <summary>
    ''' If South leads, any card is allowed and its suit becomes StartSuit. Otherwise South must
    ''' follow StartSuit when HasStartSuit reports South still holds that suit, and may play
    ''' anything when it does not. For example, with hearts led and a heart in hand, clicking a
    ''' spade returns False.
    ''' </summary>
    Private Function Validate_PlayerCard(ByVal TheIndex As Integer) As Boolean
        Validate_PlayerCard = False
        If PlayingFirst = Players.South Then
            Validate_PlayerCard = True
            StartSuit = Cards(TheIndex).Suit
        Else
            If HasStartSuit(Players.South) Then
                If Cards(TheIndex).Suit = StartSuit Then Validate_PlayerCard = True
            Else
                Validate_PlayerCard = True
            End If
        End If
    End Function
    ''' <summary>
    ''' The clicked picture's Tag holds the card index 1 to 52, which indexes both Cards and Cds.
    ''' </summary>
    Private Sub Card_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pics As Integer = 0
        pics = CShort(sender.Tag)

        ' The empty branch leaves a click made out of turn with no effect.
        If Not PlayersTurn Then
        ElseIf CardPlayed Then
            Exit Sub
        ElseIf Cards(pics).Position <> Where.SouthPos Then
            Exit Sub
        ElseIf Not GameStarted Then
            Exit Sub
        Else
            ' A card that fails validation changes nothing, so PlayersTurn stays True and South
            ' can pick again.
            If Validate_PlayerCard(pics) Then
                CardValidated = True
                ' The turn ends here, so a second card clicked while this one moves is ignored.
                PlayersTurn = False
                ' Moving the card to Deck takes it out of South's hand, so SortSouth below closes
                ' the gap it leaves.
                Cards(pics).Position = Where.Deck
                UpdateStatus(My.Settings.Sname & " played " & Cards(pics).DisplayName, 1)
                ' Three steps with pauses animate the card from the hand to the centre spot at
                ' 324,250.
                Cds(pics).Location = New Point(311, 380)
                Cds(pics).BringToFront()
                PauseIt()
                Cds(pics).Location = New Point(323, 347)
                Cds(pics).BringToFront()
                PauseIt()
                Cds(pics).Location = New Point(324, 250)
                Cds(pics).BringToFront()
                CardSndSlow()
                SortSouth()
                PlayerHasPlayed = True

                ' Only the slot for South's seat in the play order is filled; for example, when
                ' South plays third, ThirdCard and ThirdSuit are set.
                If PlayingFirst = Players.South Then
                    StartCard = pics
                    StartSuit = Cards(pics).Suit
                ElseIf PlayingSecond = Players.South Then
                    SecondCard = pics
                    SecondSuit = Cards(pics).Suit
                ElseIf PlayingThird = Players.South Then

                    ThirdCard = pics
                    ThirdSuit = Cards(pics).Suit

                ElseIf PlayingFourth = Players.South Then
                    LastCard = pics
                    FourthSuit = Cards(pics).Suit
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' x and y are Integers, so each addition of 0.75 is rounded and moves the card by 1 pixel.
    ''' Card i lands at 300+(i-1), 190+(i-1), so card 52 sits at 351,241, on top of the pile.
    ''' </summary>
    Private Sub PlacePackDeal()
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer
        x = 300
        y = 190
        For i = 1 To 52
            Cds(i).Image = My.Resources.CardBackS()
            Cds(i).Visible = True
            Cds(i).Location = New Point(x, y)
            Cds(i).BringToFront()
            x = x + 0.75
            y = y + 0.75
        Next
    End Sub

    ''' <summary>
    ''' The game-wide values are reset only when no game is running. RoundNumber is always
    ''' incremented, so a new game starts at round 1.
    ''' </summary>
    Private Sub ClearNewHandGame()
        Dim k As Integer
        If Not GameStarted Then
            Dealer = Players.NoPlayer
            GameScore(Teams.Us) = 0
            GameScore(Teams.Them) = 0
            LblYourScore.Text = "Game Score"
            LblTheirScore.Text = "Game Score"
            RoundNumber = 0
            LblRoundNum.Text = "RoundNumber: " & RoundNumber
        End If

        RoundNumber += 1
        HandScore(Teams.Us) = 0
        HandScore(Teams.Them) = 0

        LblTheirHandScore.Text = "Hand Score: "
        LblYourHandScore.Text = "Hand Score: "
        LblRoundNum.Text = "RoundNumber: " & RoundNumber
        LblTSNBid.Text = "Bid"
        LblNtricks.Text = "Tricks"
        LblDealerN.Visible = False
        LblDealerS.Visible = False
        LblDealerW.Visible = False
        LblDealerE.Visible = False
        LblTSWBid.Text = "Bid"
        LblTSWtricks.Text = "Tricks"
        LblTSEBid.Text = "Bid"
        LblTSEtricks.Text = "Tricks"
        LblOppTeamBid.Text = "Team Bid"
        LblTheirTricksMade.Text = "Team Tricks"
        LblTSBid.Text = "Bid"
        LblSTricks.Text = "Tricks"
        LblYourTrickMade.Text = "Team Tricks"
        LblPteamBid.Text = "Team Bid"

        DoneBidding = False

        ' The bid, trick and nil arrays are indexed by seat, 1 to 4.
        For i As Byte = 1 To 4
            BidMade(i) = 0
            PlayingToLose(i) = False
            Tricks(i) = 0
            DoubleNil(i) = False
        Next

        ' Every card goes back to Deck, unplayed, face down and hidden, ready for PlacePackDeal.
        For k = 1 To 52
            Cards(k).Position = Where.Deck
            Cards(k).CardPlayed = False
            Cds(k).Image = My.Resources.CardBackS
            Cds(k).Visible = False
        Next

        ContinuePlay = False
        CardPlayed = False
        CardValidated = False

        LastCard = 0
        FourthSuit = Suits.NoSuit
        PlayingFirst = Players.NoPlayer
        PlayingSecond = Players.NoPlayer
        PlayingThird = Players.NoPlayer
        PlayingFourth = Players.NoPlayer

        PlayerHasBid = False
        StartCard = 0
        StartSuit = Suits.NoSuit
        SecondCard = 0
        SecondSuit = Suits.NoSuit
        ThirdCard = 0
        ThirdSuit = Suits.NoSuit
        TeamBids(Teams.Us) = 0
        TeamBids(Teams.Them) = 0
        TeamTricks(Teams.Them) = 0
        TeamTricks(Teams.Us) = 0
        BiddingOver = False
        NumTricksPlayed = 0
        PlayersTurn = False
        PlayerHasPlayed = False


    End Sub
    ''' <summary>
    ''' On a new game a random value 0 to 3 is drawn, and 0 is replaced by North. On every call the
    ''' stored dealer then moves one seat on (South to West, West to North, East to South, North to
    ''' East), and the seat after the new dealer plays first. For example, with West stored the
    ''' dealer becomes North, and East plays first, then South, West and North.
    ''' </summary>
    Private Sub GetDealer()
        If Not GameStarted Then
            Randomize()
            Dealer = Int(Rnd() * 4)
            If Dealer = 0 Then Dealer = Players.North
        End If

        If Dealer = Players.South Then
            Dealer = Players.West
            LblDealerW.Visible = True
            PlayingFirst = Players.North
            PlayingSecond = Players.East
            PlayingThird = Players.South
            PlayingFourth = Players.West
            UpdateStatus("Dealer is " & My.Settings.Wname & " player to bid - lead is " & My.Settings.Nname, 1)
        ElseIf Dealer = Players.West Then
            Dealer = Players.North
            LblDealerN.Visible = True
            PlayingFirst = Players.East
            PlayingSecond = Players.South
            PlayingThird = Players.West
            PlayingFourth = Players.North
            UpdateStatus("Dealer is " & My.Settings.Nname & " player to bid-lead is " & My.Settings.Ename, 1)
        ElseIf Dealer = Players.East Then
            Dealer = Players.South
            LblDealerS.Visible = True
            PlayingFirst = Players.West
            PlayingSecond = Players.North
            PlayingThird = Players.East
            PlayingFourth = Players.South
            UpdateStatus("Dealer is " & My.Settings.Sname & " player to bid - lead is " & My.Settings.Wname, 1)
        ElseIf Dealer = Players.North Then
            Dealer = Players.East
            LblDealerE.Visible = True
            PlayingFirst = Players.South
            PlayingSecond = Players.West
            PlayingThird = Players.North
            PlayingFourth = Players.East
            UpdateStatus("Dealer is " & My.Settings.Ename & " player to bid - lead is " & My.Settings.Sname, 1)
        End If
    End Sub
    ''' <summary>
    ''' Lays East's cards face down in a column at x 464, starting at y 140 and 15 pixels apart in
    ''' index order, so a full hand of 13 ends at y 320.
    ''' </summary>
    Private Sub SortEast()
        Dim upy As Integer = 140
        Dim counter = 1
        For counter = 1 To 52
            If Cards(counter).Position = Where.EastPos Then
                Cds(counter).Image = My.Resources.CardBackE()
                Cds(counter).BringToFront()
                Cds(counter).Location = New Point(464, upy)
                upy += 15
            End If
        Next
    End Sub

    ''' <summary>
    ''' DelayMS is cut to 25 for a quick deal animation and restored from the Speed setting at the
    ''' end. The card from GetSingleCard is assigned to East before the two-step move, so SortEast
    ''' then includes it in the column.
    ''' </summary>
    Private Sub DealcardE()
        DelayMS = 25
        Dim n As Integer
        n = GetSingleCard()
        Cards(n).Position = Where.EastPos
        Cds(n).Location = New Point(333, 192)
        Cds(n).BringToFront()
        PauseIt()
        Cds(n).Location = New Point(420, 165)
        Cds(n).BringToFront()
        PlayDealSound()
        PauseIt()
        SortEast()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Same layout as SortEast, but at x 159 with West's card back.
    ''' </summary>
    Private Sub SortWest()
        Dim upy As Integer = 140
        Dim counter = 1
        For counter = 1 To 52
            If Cards(counter).Position = Where.WestPos Then
                Cds(counter).Image = My.Resources.CardBackW()
                Cds(counter).BringToFront()
                Cds(counter).Location = New Point(159, upy)
                upy += 15
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors DealcardE for the West seat.
    ''' </summary>
    Private Sub DealcardW()
        DelayMS = 25
        Dim n As Integer
        n = GetSingleCard()
        Cards(n).Position = Where.WestPos
        Cds(n).Location = New Point(142, 194)
        Cds(n).BringToFront()
        PauseIt()
        Cds(n).Location = New Point(110, 167)
        Cds(n).BringToFront()
        PlayDealSound()
        PauseIt()
        SortWest()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Lays North's cards in a row at y 27; upy is used here as the x value, starting at 240 with a
    ''' 15 pixel step.
    ''' </summary>
    Private Sub SortNorth()
        Dim upy As Integer = 240
        Dim counter = 1
        For counter = 1 To 52
            If Cards(counter).Position = Where.NorthPos Then
                Cds(counter).Image = My.Resources.CardBackN()
                Cds(counter).BringToFront()
                Cds(counter).Location = New Point(upy, 27)
                upy += 15
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DealcardE for the North seat.
    ''' </summary>
    Private Sub DealcardN()
        DelayMS = 25
        Dim n As Integer
        n = GetSingleCard()
        Cards(n).Position = Where.NorthPos
        Cds(n).Location = New Point(220, 130)
        Cds(n).BringToFront()
        PauseIt()
        Cds(n).Location = New Point(230, 44)
        Cds(n).BringToFront()
        PlayDealSound()
        PauseIt()
        SortNorth()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' South's row runs from x 110 in 35 pixel steps, so 13 cards end at x 530. Cards show their
    ''' faces only once DoneBidding is set and stay face down during bidding.
    ''' </summary>
    Private Sub SortSouth()
        Dim upx As Integer = 110
        Dim counter = 1
        For counter = 1 To 52
            If Cards(counter).Position = Where.SouthPos Then
                If DoneBidding Then
                    Cds(counter).Image = Cards(counter).CardImage
                Else
                    Cds(counter).Image = My.Resources.CardBackS
                End If
                Cds(counter).BringToFront()
                Cds(counter).Location = New Point(upx, 419)
                upx += 35
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DealcardE for the South seat.
    ''' </summary>
    Private Sub DealcardS()
        DelayMS = 25
        Dim n As Integer
        n = GetSingleCard()
        Cards(n).Position = Where.SouthPos
        Cds(n).Location = New Point(200, 332)
        Cds(n).BringToFront()
        PauseIt()
        Cds(n).Location = New Point(182, 400)
        Cds(n).BringToFront()
        PlayDealSound()
        PauseIt()
        SortSouth()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' GameStarted is set only after GetDealer, so the first call draws a random dealer and later
    ''' calls rotate the one already stored.
    ''' </summary>
    Private Sub DealNewRound()
        ClearNewHandGame()
        StatusArea.Clear()
        PlayShuffle()
        PlacePackDeal()
        UpdateStatus(My.Settings.Sname & " Shuffling and dealing the cards. 13 cards each.", 1)
        GetDealer()
        GameStarted = True

        ' Each of the 13 rounds begins with the seat that plays first and ends with the dealer.
        ' For example, with East as dealer the order is South, West, North, East.
        If Dealer = Players.East Then
            For counter = 1 To 13
                DealcardS()
                DealcardW()
                DealcardN()
                DealcardE()
            Next
        ElseIf Dealer = Players.South Then
            For counter = 1 To 13
                DealcardW()
                DealcardN()
                DealcardE()
                DealcardS()
            Next
        ElseIf Dealer = Players.West Then
            For counter = 1 To 13
                DealcardN()
                DealcardE()
                DealcardS()
                DealcardW()
            Next
        ElseIf Dealer = Players.North Then
            For counter = 1 To 13
                DealcardE()
                DealcardS()
                DealcardW()
                DealcardN()
            Next
        End If

        GetTheBids()
    End Sub
    ''' <summary>
    ''' Turns South's cards face up where they lie, without moving them.
    ''' </summary>
    Private Sub ShowPlayersCards()
        Dim i As Integer
        For i = 1 To 52
            If Cards(i).Position = Where.SouthPos Then
                Cds(i).Image = Cards(i).CardImage
                Cds(i).BringToFront()
            End If
        Next
    End Sub
End Class
