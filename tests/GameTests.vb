''' <summary>
''' Tests that drive the card table through Person the way a player would, checking dealing,
''' bidding, trick play, hand scoring, the end of a game and the menu commands. Each test opens a
''' table inside a Using block and registers answers for the dialogs it expects, keyed by their
''' text, before doing whatever brings them up. A run is ended either by StopGame inside an answer
''' or by the AtTable hook throwing GameStopped, so the call that starts it is wrapped in
''' Assert.Throws(Of GameStopped). Scoring tests write the shared game state (bids, tricks, Dealer,
''' GameScore) directly through LayOutHand and then call CheckBidScores by name, so no cards need to
''' be played.
''' </summary>
Public Class GameTests

    ''' <summary>
    ''' Text of the first prompt of each deal, used both to answer it and to stop a game there.
    ''' </summary>
    Private Const AskBid As String = "Bid Double Nil or see cards."

    ' Clockwise seat order: South, West, North, East.
    Private Shared Function NextSeat(ByVal Who As Players) As Players
        ' Seats are numbered 1 to 4 in play order, so Mod 4 + 1 wraps East (4) back to South (1)
        ' and moves West (2) to North (3).
        Return CType(Who Mod 4 + 1, Players)
    End Function

    Private Shared Function Name(ByVal Who As Players) As String
        ' The array is indexed by the seat's number, so South (1) to East (4) pick the four names
        ' from the settings.
        Return {"", Person.Settings.Sname, Person.Settings.Wname, Person.Settings.Nname, Person.Settings.Ename}(Who)
    End Function

    ''' <summary>
    ''' Answers both halves of South's bid: See Cards on the first prompt, then the number set on
    ''' NudBid before Bid is clicked.
    ''' </summary>
    Private Shared Sub BidWith(ByVal P As Person, ByVal Bid As Integer)
        P.Answer(AskBid, Sub(f) Person.ClickButton(f, "See Cards"))
        P.Answer("Make your bid", Sub(f)
                                      CType(f, Bids).NudBid.Value = Bid
                                      Person.ClickButton(f, "Bid")
                                  End Sub)
    End Sub

    ' Stops the game once the deal is done and South has been asked for a bid.
    Private Shared Sub StopWhenAskedToBid(ByVal P As Person)
        ' South's bid of 1 is registered together with an AskBid answer that clicks See Cards and
        ' then calls StopGame, so the run ends inside the bid prompt with the new hand already
        ' dealt.
        BidWith(P, 1)
        P.Answer(AskBid, Sub(f)
                             Person.ClickButton(f, "See Cards")
                             P.StopGame()
                         End Sub)
    End Sub

    Private Shared Sub StopAtSouthsTurn(ByVal P As Person)
        P.AtTable = Sub(t)
                        ' Hooks every table update and throws as soon as the PlayersTurn field is
                        ' true, which leaves the state as it was when play came round to South.
                        If CBool(Person.Field("PlayersTurn")) Then Throw New GameStopped()
                    End Sub
    End Sub

    <Fact>
    Public Sub NewGameDealsAndEverySeatBids()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            BidWith(P, 4)
            ' Runs inside the first bid prompt, after the deal but before South has bid, so these
            ' checks see the table as dealt.
            Dim SeeCards As Action(Of Form) = Sub(f)
                                                  ' Dealt: 13 cards each, every card in one hand.
                                                  For Each Seat As Players In {Players.South, Players.West, Players.North, Players.East}
                                                      Assert.Equal(13, Person.Hand(Seat).Count)
                                                  Next
                                                  Dim DealerLabels = {T.LblDealerS, T.LblDealerW, T.LblDealerN, T.LblDealerE}
                                                  ' Exactly one dealer marker may be visible, the one
                                                  ' at index Dealer - 1, because the label array
                                                  ' follows seat order South first.
                                                  Assert.Equal({DealerLabels(Dealer - 1)}, DealerLabels.Where(Function(l) l.Visible))
                                                  ' The seat after the dealer leads, e.g. a dealer of
                                                  ' East (4) gives South (1).
                                                  Assert.Equal(NextSeat(Dealer), PlayingFirst)
                                                  Assert.Contains(Name(Players.South) & " Shuffling and dealing the cards. 13 cards each.", T.StatusArea.Lines)
                                                  Person.ClickButton(f, "See Cards")
                                              End Sub
            P.Answer(AskBid, SeeCards)
            P.Answer("Make your bid", Sub(f)
                                          ' See Cards turned South's hand face up before Bids opened.
                                          For Each i As Integer In Person.Hand(Players.South)
                                              ' A card counts as face up when its picture box
                                              ' shows the same Image object as the card's
                                              ' CardImage.
                                              Assert.Same(Cards(i).CardImage, Cds(i).Image)
                                          Next
                                          CType(f, Bids).NudBid.Value = 4
                                          Person.ClickButton(f, "Bid")
                                      End Sub)
            ' South's bid form needs an answer, but stopping at South's turn lets the three
            ' computer seats bid first, so their labels and status lines can be checked below.
            StopAtSouthsTurn(P)
            Assert.Throws(Of GameStopped)(Sub() T.NewGameToolStripMenuItem1.PerformClick())

            Assert.Contains("Make your bid", P.Seen)
            Dim BidLabels = {T.LblTSBid, T.LblTSWBid, T.LblTSNBid, T.LblTSEBid}
            For Each Seat As Players In {Players.West, Players.North, Players.East}
                ' BidLabels is in seat order, so index Seat - 1 is the label of that seat.
                Assert.Equal("Bid: " & BidMade(Seat), BidLabels(Seat - 1).Text)
                Assert.Contains(Name(Seat) & " has bid " & BidMade(Seat), T.StatusArea.Lines)
            Next
            Assert.Equal(4, BidMade(Players.South))
            Assert.Equal("Bid: 4", T.LblTSBid.Text)
            Assert.Contains(Name(Players.South) & " has bid 4", T.StatusArea.Lines)
            ' Team bids add partners: South with North and West with East, e.g. South 4 and North
            ' 2 show "Team Bid 6".
            Assert.Equal("Team Bid " & (4 + BidMade(Players.North)), T.LblPteamBid.Text)
            Assert.Equal("Team Bid " & (BidMade(Players.West) + BidMade(Players.East)), T.LblOppTeamBid.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleNilBidsZeroForTwoHundredAndShowsTheHand()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            P.Answer(AskBid, Sub(f) Person.ClickButton(f, "Double Nil"))
            StopAtSouthsTurn(P)
            Assert.Throws(Of GameStopped)(Sub() T.NewGameToolStripMenuItem1.PerformClick())
            Assert.True(DoubleNil(Players.South))
            Assert.Equal(0, BidMade(Players.South))
            Assert.Equal("Bid: 0", T.LblTSBid.Text)
            Assert.Contains(Name(Players.South) & " has bid Double Nil for 200 points.", T.StatusArea.Lines)
            For Each i As Integer In Person.Hand(Players.South)
                Assert.Same(Cards(i).CardImage, Cds(i).Image)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Plays a whole hand: South plays the first card it may, after trying a card that does not
    ''' follow suit, and each trick is checked against the rules before Next Play is clicked.
    ''' </summary>
    <Fact>
    Public Sub PlayAHandOfThirteenTricks()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            ' The leader of the first trick is only known once the deal is done, so it is read
            ' inside the bid prompt below.
            Dim Leader As Players = Players.NoPlayer
            Dim TricksPlayed As Integer = 0
            BidWith(P, 3)
            P.Answer(AskBid, Sub(f)
                                 Leader = PlayingFirst
                                 Person.ClickButton(f, "See Cards")
                             End Sub)
            P.AtTable = Sub(tb)
                            ' Next Play being visible means all four cards of the trick are down;
                            ' the trick is checked, the winner must be the seat the game made lead
                            ' next, and it becomes the leader for the following check.
                            If tb.BtnContinue.Visible Then
                                Dim Winner As Players = CheckTrick(Leader)
                                Assert.Equal(Winner, PlayingFirst)
                                Leader = Winner
                                TricksPlayed += 1
                                tb.BtnContinue.PerformClick()
                            ElseIf CBool(Person.Field("PlayersTurn")) Then
                                Dim Held As List(Of Integer) = Person.Hand(Players.South)
                                Dim Following = Held.Where(Function(i) Cards(i).Suit = StartSuit).ToList()
                                ' Only when South is not leading and holds both the suit led and
                                ' some other suit is an off-suit card a wrong play; clicking it
                                ' must leave the card in South's hand position.
                                If PlayingFirst <> Players.South And Following.Count > 0 And Following.Count < Held.Count Then
                                    Dim OffSuit As Integer = Held.First(Function(i) Cards(i).Suit <> StartSuit)
                                    Person.ClickPicture(Cds(OffSuit))
                                    Assert.Equal(Where.SouthPos, Cards(OffSuit).Position)
                                End If
                                ' South must follow suit when it can; when leading or when it
                                ' holds none of the suit led, any card in the hand may be played.
                                Dim Playable As List(Of Integer) = If(PlayingFirst <> Players.South And Following.Count > 0, Following, Held)
                                ' A second card clicked while the first one moves is not played.
                                If Playable.Count > 1 Then tb.BeginInvoke(Sub() Person.ClickPicture(Cds(Playable(1))))
                                Person.ClickPicture(Cds(Playable(0)))
                                ' Exactly one card left the hand, so the queued second click did
                                ' not play another card.
                                Assert.Equal(Held.Count - 1, Person.Hand(Players.South).Count)
                            End If
                        End Sub
            Dim TricksTaken() As Integer = Nothing
            Dim TrickLabels() As String = Nothing
            ' Which of the three end-of-hand forms appears depends on the scores, so each gets the
            ' same answer: record tricks and labels, close the form and stop.
            For Each Ending As String In {"Game not over.", "Congratulations!", "Better Luck Next Time!"}
                P.Answer(Ending, Sub(f)
                                     TricksTaken = Tricks.ToArray()
                                     TrickLabels = {T.LblSTricks.Text, T.LblTSWtricks.Text, T.LblNtricks.Text, T.LblTSEtricks.Text}
                                     Person.ClickButton(f, If(f.Text = "Game not over.", "Right", "Play"))
                                     P.StopGame()
                                 End Sub)
            Next
            Assert.Throws(Of GameStopped)(Sub() T.NewGameToolStripMenuItem1.PerformClick())
            Assert.Equal(13, TricksPlayed)
            ' Tricks is indexed by seat from 1, so the sum over the array must equal the 13 tricks
            ' of the hand.
            Assert.Equal(13, TricksTaken.Sum())
            For Seat As Integer = 1 To 4
                ' A seat with no tricks shows the bare word "Tricks", e.g. 0 gives "Tricks" and 5
                ' gives "Tricks: 5".
                Assert.Equal(If(TricksTaken(Seat) = 0, "Tricks", "Tricks: " & TricksTaken(Seat)), TrickLabels(Seat - 1))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Checks the trick on the table against the rules and returns the seat that should win it:
    ''' jokers, then the ace of spades, then spades, then the suit led.
    ''' </summary>
    Private Shared Function CheckTrick(ByVal Leader As Players) As Players
        Dim Played = {StartCard, SecondCard, ThirdCard, LastCard}
        ' The four cards of a trick must all differ.
        Assert.Equal(4, Played.Distinct().Count())
        Dim Led As Suits = Cards(StartCard).Suit
        ' The cards are taken in play order from the leader, so the seat is moved clockwise once
        ' per card.
        Dim Seat As Players = Leader
        Dim Best As Integer = -1, Winner As Players
        For Each c As Integer In Played
            ' Every card of the finished trick must be in the Deck position, not in a hand.
            Assert.Equal(Where.Deck, Cards(c).Position)
            ' A seat that did not follow the suit led must hold none of it.
            If Cards(c).Suit <> Led Then Assert.DoesNotContain(Person.Hand(Seat), Function(i) Cards(i).Suit = Led)
            ' A card of the suit led scores its Value, a spade adds 100 and any other suit
            ' subtracts 100; e.g. hearts led with a heart of Value 10 gives 10, a club of 14 gives
            ' -86 and a spade of 3 gives 103, which wins.
            Dim Rank As Integer = If(Cards(c).Suit = Suits.Spades, 100, If(Cards(c).Suit = Led, 0, -100)) + Cards(c).Value
            ' Best starts at -1 and the first card is always of the suit led, so the leader wins
            ' until a higher card comes; with the strict comparison an equal rank never takes the
            ' trick.
            If Rank > Best Then
                Best = Rank
                Winner = Seat
            End If
            Seat = NextSeat(Seat)
        Next
        Return Winner
    End Function

    ''' <summary>
    ''' Lays out a finished hand as the play leaves it: bids, tricks and double nils by seat, South
    ''' first, with the team totals.
    ''' </summary>
    Private Shared Sub LayOutHand(ByVal Bids() As Integer, ByVal Taken() As Integer, ByVal Blind() As Boolean)
        ' The arrays are South first, index 0, while the game's arrays are indexed by seat number
        ' 1 to 4.
        For Seat As Integer = 1 To 4
            BidMade(Seat) = Bids(Seat - 1)
            Tricks(Seat) = Taken(Seat - 1)
            DoubleNil(Seat) = Blind(Seat - 1)
        Next
        ' Team 1 is South and North (seats 1 and 3), team 2 is West and East (seats 2 and 4).
        TeamBids(1) = BidMade(1) + BidMade(3)
        TeamBids(2) = BidMade(2) + BidMade(4)
        TeamTricks(1) = Tricks(1) + Tricks(3)
        TeamTricks(2) = Tricks(2) + Tricks(4)
        ' Hand scores are cleared and GameStarted set so that CheckBidScores can score the
        ' laid-out hand as if it had just been played.
        HandScore(1) = 0
        HandScore(2) = 0
        GameStarted = True
    End Sub

    <Fact>
    Public Sub ScoreTheHandThenDealTheNextWithTheDealerMovedOn()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            Dealer = Players.West
            RoundNumber = 1
            GameScore(1) = 100
            GameScore(2) = 50
            ' North makes a nil; South and North bid 3 and take 4; West and East bid 6 and take 9.
            LayOutHand({3, 2, 0, 4}, {4, 3, 0, 6}, {False, False, False, False})
            P.Answer("Game not over.", Sub(f)
                                           ' Team 1 takes 30 for the bid, 1 for the extra trick
                                           ' and 100 for North's nil, 131, making 100 + 131 = 231;
                                           ' team 2 takes 60 + 3 = 63, making 50 + 63 = 113.
                                           Assert.Equal({"Game Score: 231", "Hand Score: 131", "Game Score 113", "Hand Score: 63"},
                                                        {T.LblYourScore.Text, T.LblYourHandScore.Text, T.LblTheirScore.Text, T.LblTheirHandScore.Text})
                                           Person.ClickButton(f, "Right")
                                       End Sub)
            StopWhenAskedToBid(P)
            Assert.Throws(Of GameStopped)(Sub() Person.Run("CheckBidScores"))
            ' Once the hand is scored the deal moves on one seat, from West to North, and the
            ' round count rises.
            Assert.Equal(Players.North, Dealer)
            Assert.True(T.LblDealerN.Visible)
            Assert.Equal(2, RoundNumber)
            ' GameScore has an element 0 beside the two team totals.
            Assert.Equal({0, 231, 113}, GameScore)
            Assert.Equal(13, Person.Hand(Players.South).Count)
        End Using
    End Sub

    ''' <summary>
    ''' Nil and double nil won and lost, a bid made with overtricks and a bid missed.
    ''' </summary>
    <Fact>
    Public Sub ScoringRules()
        Using P As New Person()
            P.OpenTable()
            Dim Scores() As Integer = Nothing
            P.Answer("Game not over.", Sub(f)
                                           Scores = {GameScore(1), HandScore(1), GameScore(2), HandScore(2)}
                                           Person.ClickButton(f, "Right")
                                           P.StopGame()
                                       End Sub)
            ' Each case holds bids, tricks taken and double nils by seat, South first, then team
            ' 1's expected game and hand score and the same for team 2; from a game score of zero
            ' the two equal each other. Case 1 gives team 2 a won double nil of 200 plus 30 and 7
            ' extra tricks, 237; case 2 gives team 2 a lost double nil, -200, plus 55, -145; case
            ' 3 gives team 2 a lost nil, -100, plus 38, -62.
            Dim Cases = {
                ({1, 0, 2, 3}, {2, 0, 1, 10}, {False, True, False, False}, {30, 30}, {237, 237}),
                ({0, 0, 4, 5}, {0, 1, 3, 9}, {True, True, False, False}, {160, 160}, {-145, -145}),
                ({0, 3, 2, 0}, {0, 4, 2, 7}, {False, False, False, False}, {120, 120}, {-62, -62})}
            For Each C In Cases
                ' Scores are reset per case so that game score equals hand score.
                GameScore(1) = 0
                GameScore(2) = 0
                LayOutHand(C.Item1, C.Item2, C.Item3)
                Assert.Throws(Of GameStopped)(Sub() Person.Run("CheckBidScores"))
                ' Scores was filled inside the "Game not over." answer, so it holds the values at
                ' the moment the form was shown.
                Assert.Equal({C.Item4(0), C.Item4(1), C.Item5(0), C.Item5(1)}, Scores)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AWinIsRecordedAndPlayDealsANewGame()
        Using P As New Person()
            P.OpenTable()
            Dim Won As Integer = Person.Settings.NGWPlayer
            Dealer = Players.South
            RoundNumber = 4
            GameScore(1) = 480
            GameScore(2) = 300
            ' Team 1 bids 5 and takes 5 for 50, reaching 530, while team 2 reaches 362, so South's
            ' side wins.
            LayOutHand({3, 3, 2, 3}, {3, 4, 2, 4}, {False, False, False, False})
            P.Answer("Congratulations!", Sub(f) Person.ClickButton(f, "Play"))
            StopWhenAskedToBid(P)
            Assert.Throws(Of GameStopped)(Sub() Person.Run("CheckBidScores"))
            Assert.Contains("Congratulations!", P.Seen)
            Assert.Equal(Won + 1, Person.Settings.NGWPlayer)
            ' Reading the settings again shows the new win count was saved, not only changed in
            ' memory.
            Person.Settings.Reload()
            Assert.Equal(Won + 1, Person.Settings.NGWPlayer)
            ' A won game resets the scores and the round count, and the score label loses its
            ' number.
            Assert.Equal({0, 0, 0}, GameScore)
            Assert.Equal(1, RoundNumber)
            Assert.Equal("Game Score", Person.Table.LblYourScore.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Equal scores at 500 or more record no win and deal one more hand. A side at -250 or below
    ''' loses, South's side too.
    ''' </summary>
    <Fact>
    Public Sub EqualScoresPastFiveHundredPlayOnAndMinusTwoFiftyLoses()
        Using P As New Person()
            P.OpenTable()
            Dim Won As Integer = Person.Settings.NGWPlayer, Lost As Integer = Person.Settings.NGWOpps
            P.Answer("One More Hand!", Sub(f) Person.ClickButton(f, "Right"))
            P.Answer("Better Luck Next Time!", Sub(f) Person.ClickButton(f, "Play"))
            P.Answer("Game not over.", Sub(f) Person.ClickButton(f, "Right"))
            StopWhenAskedToBid(P)
            Dealer = Players.South
            GameScore(1) = 480
            GameScore(2) = 480
            ' Each team bids 2 and takes 2 for 20, so both reach 500 with equal scores.
            LayOutHand({1, 1, 1, 1}, {1, 1, 1, 1}, {False, False, False, False})
            Assert.Throws(Of GameStopped)(Sub() Person.Run("CheckBidScores"))
            Assert.Contains("One More Hand!", P.Seen)
            ' A tie past 500 records no win for either side.
            Assert.Equal({Won, Lost}, {Person.Settings.NGWPlayer, Person.Settings.NGWOpps})

            ' South and North bid 3 and take 1: 30 off -230.
            GameScore(1) = -230
            GameScore(2) = 100
            LayOutHand({2, 1, 1, 1}, {0, 1, 1, 1}, {False, False, False, False})
            Assert.Throws(Of GameStopped)(Sub() Person.Run("CheckBidScores"))
            ' Team 1 ends at -260, at or below -250, so the opponents' win count rises and the
            ' scores are reset.
            Assert.Equal({Won, Lost + 1}, {Person.Settings.NGWPlayer, Person.Settings.NGWOpps})
            Assert.Equal({0, 0, 0}, GameScore)
        End Using
    End Sub

    <Fact>
    Public Sub NewGameDuringAGameAsksBeforeDealingAgain()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            LayOutHand({2, 3, 4, 1}, {0, 0, 0, 0}, {False, False, False, False})
            GameScore(1) = 120
            GameScore(2) = 0
            RoundNumber = 3
            P.Answer("Abandon current game?", Sub(f) Person.ClickButton(f, "No"))
            T.NewGameToolStripMenuItem1.PerformClick()
            ' Answering No leaves the laid-out hand and scores as they were.
            Assert.Equal({0, 120, 0}, GameScore)
            Assert.Equal(3, RoundNumber)
            ' No deal took place, so all 52 cards are still held by no player.
            Assert.Equal(52, Person.Hand(Players.NoPlayer).Count)

            P.Answer("Abandon current game?", Sub(f) Person.ClickButton(f, "Yes"))
            StopWhenAskedToBid(P)
            Assert.Throws(Of GameStopped)(Sub() T.NewGameToolStripMenuItem1.PerformClick())
            Assert.Equal({0, 0, 0}, GameScore)
            Assert.Equal(1, RoundNumber)
            Assert.Equal(13, Person.Hand(Players.South).Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExitDuringAGameAsksAndNoKeepsTheProgram()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            GameStarted = True
            P.Answer("Really Leave?", Sub(f) Person.ClickButton(f, "No"))
            ' GameStarted being set is what brings up the Really Leave? question.
            T.ExitToolStripMenuItem1.PerformClick()
            Assert.Contains("Really Leave?", P.Seen)
            Assert.True(T.Visible)
            Assert.True(GameStarted)
        End Using
    End Sub

    <Fact>
    Public Sub GamesWonShowsBothSidesWins()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            Person.Settings.NGWPlayer = 3
            Person.Settings.NGWOpps = 5
            Dim Shown As String = Nothing
            P.Answer("Games won statistics", Sub(f)
                                                 Shown = CType(f, MessageForm).LblText.Text
                                                 Person.ClickButton(f, "Right")
                                             End Sub)
            T.GamesWonToolStripMenuItem.PerformClick()
            ' The two counts from the settings appear in the message in the order South's team,
            ' then the opponents.
            Assert.Equal(Person.Settings.Sname & " your team have won 3 against their team score of wins with 5.", Shown)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteStatisticsAsksAndYesPutsBothCountsToZero()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            Person.Settings.NGWPlayer = 3
            Person.Settings.NGWOpps = 5
            ' Saving first lets the Reload below show whether Yes really wrote zeros to the stored
            ' settings.
            Person.Settings.Save()
            P.Answer("Delete all statistics?", Sub(f) Person.ClickButton(f, "No"))
            T.DeleteStatisticsToolStripMenuItem.PerformClick()
            Assert.Equal({3, 5}, {Person.Settings.NGWPlayer, Person.Settings.NGWOpps})

            P.Answer("Delete all statistics?", Sub(f) Person.ClickButton(f, "Yes"))
            T.DeleteStatisticsToolStripMenuItem.PerformClick()
            ' Reload reads the stored settings, so the zeros must have been saved, not just set in
            ' memory.
            Person.Settings.Reload()
            Assert.Equal({0, 0}, {Person.Settings.NGWPlayer, Person.Settings.NGWOpps})
        End Using
    End Sub

End Class
