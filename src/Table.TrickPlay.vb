' Chooses and plays the computer seats' cards within a trick, credits each trick to its winner and
' runs the thirteen-trick loop of a hand. PlayHand reads PlayingFirst to pick the seat order,
' calls the per-position choosers for West, North and East, and waits on South through DoEvents
' loops until click code sets PlayerHasPlayed or ContinuePlay. The fourth-seat choosers read the
' shared trick state (StartSuit, StartCard, SecondCard, ThirdCard, ThirdSuit, GetCardWinning) and
' pass their chosen index to CardFourFound. After each trick, AnnounceWinnerAndPosition rotates
' PlayingFirst through PlayingFourth so the winner leads the next trick. CheckBidScores runs once
' all thirteen tricks are done.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks Who's fourth card while trying not to win the trick, using the same helpers as
    ''' PlayFourthCard.
    ''' </summary>
    Private Sub FourthPartnerNil(ByVal Who As Players)
        Dim CardNum As Integer = 0
        Dim Index As Integer

        If HasStartSuit(Who) = True Then
            ' This runs only when Who can follow suit. It needs all three earlier cards in the
            ' start suit, scans downward from index 52 and takes the first card of Who's in that
            ' suit that is lower than all three. For example, after start-suit values 10, 12 and
            ' 8, a 7 qualifies but a 9 does not, since 9 is not below 8.
            For Index = 52 To 1 Step -1
                If Cards(Index).Position = Who Then
                    If Cards(Index).Suit = StartSuit And Cards(SecondCard).Suit = StartSuit And Cards(ThirdCard).Suit = StartSuit Then
                        If Cards(Index).Value < Cards(StartCard).Value And Cards(Index).Value < Cards(SecondCard).Value And Cards(Index).Value < Cards(ThirdCard).Value Then
                            CardNum = Index
                            Exit For
                        End If
                    End If
                End If
            Next

            If CardNum > 0 Then
                CardFourFound(Who, CardNum)
                Exit Sub
            End If
            ' No card fits under all three, or an earlier card was off-suit, so the lowest
            ' start-suit card is played.
            CardNum = LowestCardSuit(Who, StartSuit)
            If CardNum > 0 Then
                CardFourFound(Who, CardNum)
                Exit Sub
            End If
            Exit Sub
        End If
        'they don't have start suit
        CardNum = GetHighestCardHand(Who)
        If CardNum > 0 Then
            CardFourFound(Who, CardNum)
            Exit Sub
        End If
        For Index = 52 To 1 Step -1
            If Cards(Index).Position = Who Then
                CardFourFound(Who, Index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses the last card of a trick for West, North or East. A nil bidder with no tricks is
    ''' handed to FourthPlayingNil. Otherwise Who ducks when the partner is winning and tries to win
    ''' as cheaply as these searches allow when not, with LowestCardSuit, GetLowestCardHand and
    ''' FailSafe as fallbacks.
    ''' </summary>
    Private Sub PlayFourthCard(ByVal Who As Players)
        Dim CardNum As Integer = 0
        Dim Index As Integer

        ' Winner is the seat currently holding the trick after three cards. It is compared against
        ' PlayingFirst and PlayingThird below to tell which earlier card must be beaten.
        Dim Winner As Players = GetCardWinning()
        Dim PartnerWinning As Boolean = False

        ' PartnerWinning is True only when the current winner is Who's partner (West with East,
        ' North with South). South has no Case and keeps False. When True, Who plays low instead
        ' of trying to overtake.
        Select Case Who
            Case Players.West
                If Winner = Players.East Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
            Case Players.North
                If Winner = Players.South Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
            Case Players.East
                If Winner = Players.West Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
        End Select

        ' A zero bid with no tricks taken yet means Who still tries to make nil, so the winning
        ' logic below is skipped.
        If BidMade(Who) = 0 And Tricks(Who) = 0 Then
            FourthPlayingNil(Who)
            Exit Sub
        End If
        If HasStartSuit(Who) = True Then
            If PartnerWinning = True Then
                CardNum = LowestCardSuit(Who, StartSuit)
                If CardNum > 0 Then
                    CardFourFound(Who, CardNum)
                    Exit Sub
                End If
            End If
            If PartnerWinning = False Then
                ' The leader holds the trick, so the first start-suit card in index order whose
                ' value exceeds StartCard is played.
                If Winner = PlayingFirst Then
                    For Index = 1 To 52
                        If Cards(Index).Position = Who Then
                            If Cards(Index).Suit = StartSuit Then
                                If Cards(Index).Value > Cards(StartCard).Value Then
                                    CardNum = Index
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If CardNum > 0 Then
                        CardFourFound(Who, CardNum)
                        Exit Sub
                    End If
                End If
                'start suit is not spades, third card was spades
                If Winner = PlayingThird Then 'they are winning
                    If StartSuit <> Suits.Spades And ThirdSuit = Suits.Spades Then
                        CardNum = LowestCardSuit(Who, StartSuit)
                        If CardNum > 0 Then 'no start suit card can beat the spade
                            CardFourFound(Who, CardNum) 'so the lowest one is thrown
                            Exit Sub
                        End If
                    End If
                    ' The third card followed suit and holds the trick, so Who needs a start-suit
                    ' card above ThirdCard. The first one in index order is taken.
                    If StartSuit = ThirdSuit Then
                        For Index = 1 To 52
                            If Cards(Index).Position = Who Then
                                If Cards(Index).Suit = StartSuit Then
                                    If Cards(Index).Value > Cards(ThirdCard).Value Then
                                        CardNum = Index
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If CardNum > 0 Then
                            CardFourFound(Who, CardNum)
                            Exit Sub
                        End If
                    End If

                End If
                ' Reached when no overtaking card was found, or when PlayingSecond holds the
                ' trick, since no branch above tests the second card. Either way the cheapest
                ' start-suit card is given up.
                CardNum = LowestCardSuit(Who, StartSuit)
                If CardNum > 0 Then
                    CardFourFound(Who, CardNum)
                    Exit Sub
                End If
                ' FailSafe is used only if LowestCardSuit found nothing, although HasStartSuit
                ' said Who holds the suit.
                CardNum = FailSafe(Who)
                If CardNum > 0 Then
                    CardFourFound(Who, CardNum)
                    Exit Sub
                End If
            End If 'partner not winning
        Else 'does not have start suit?
            ' With spades led and none held, Who has no trump to win with, so the lowest card in
            ' hand is discarded.
            If StartSuit = Suits.Spades Then
                CardNum = GetLowestCardHand(Who)
                If CardNum > 0 Then
                    CardFourFound(Who, CardNum)
                    Exit Sub
                End If

            End If 'suit is spades
            ' Each search below starts with CardNum at 0, because every earlier hit ended the
            ' method with Exit Sub. Without that, a stale index could be played.
            If PartnerWinning = False Then
                ' The leader's card is not a spade here, so any spade wins. The first spade in
                ' index order is played.
                If Winner = PlayingFirst Then
                    For Index = 1 To 52
                        If Cards(Index).Position = Who Then
                            If Cards(Index).Suit = Suits.Spades Then
                                CardNum = Index
                                Exit For
                            End If
                        End If
                    Next
                    If CardNum > 0 Then
                        CardFourFound(Who, CardNum)
                        Exit Sub
                    End If
                End If
                ' The third seat won by trumping, so only a spade higher than ThirdCard can take
                ' the trick.
                If Winner = PlayingThird And ThirdSuit = Suits.Spades Then
                    For Index = 1 To 52
                        If Cards(Index).Position = Who Then
                            If Cards(Index).Suit = Suits.Spades Then
                                If Cards(Index).Value > Cards(ThirdCard).Value Then
                                    CardNum = Index
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If CardNum > 0 Then
                        CardFourFound(Who, CardNum)
                        Exit Sub
                    End If
                End If

                ' The third seat is winning with a non-spade, so any spade overtakes it.
                If Winner = PlayingThird And ThirdSuit <> Suits.Spades Then
                    For Index = 1 To 52
                        If Cards(Index).Position = Who Then
                            If Cards(Index).Suit = Suits.Spades Then
                                CardNum = Index
                                Exit For
                            End If
                        End If
                    Next
                    If CardNum > 0 Then
                        CardFourFound(Who, CardNum)
                        Exit Sub
                    End If
                End If

            End If
            ' The partner already holds the trick, so the lowest card in hand is thrown instead of
            ' a trump.
            If PartnerWinning = True Then
                CardNum = GetLowestCardHand(Who)
                If CardNum > 0 Then
                    CardFourFound(Who, CardNum)
                    Exit Sub
                End If
            End If
            'if we get here we have no spade that wins

            CardNum = GetLowestCardHand(Who)
            If CardNum > 0 Then
                CardFourFound(Who, CardNum)
                Exit Sub
            End If
            CardNum = FailSafe(Who)
            If CardNum > 0 Then
                CardFourFound(Who, CardNum)
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Credits the trick to the winner and to the team total. South and North share
    ''' TeamTricks(Teams.Us), and West and East share TeamTricks(Teams.Them). The winner
    ''' then leads and the rest follow in rotation. For example, if North wins, the order
    ''' becomes North, East, South, West.
    ''' </summary>
    Private Sub AnnounceWinnerAndPosition(ByVal TheWinner As Players)
        If TheWinner = Players.South Then
            Tricks(Players.South) += 1
            LblSTricks.Text = "Tricks: " & Tricks(Players.South)
            TeamTricks(Teams.Us) += 1
            LblYourTrickMade.Text = "Team Tricks: " & TeamTricks(Teams.Us)
            UpdateStatus(My.Settings.Sname & " was the winner of that trick and will now lead. Click 'Next Play' to play next trick.", 1)
            ' These four fields are what PlayHand's Select Case reads when the next trick starts,
            ' so the rotation set here decides who plays next.
            PlayingFirst = Players.South
            PlayingSecond = Players.West
            PlayingThird = Players.North
            PlayingFourth = Players.East
        ElseIf TheWinner = Players.West Then
            Tricks(Players.West) += 1
            LblTSWtricks.Text = "Tricks: " & Tricks(Players.West)
            TeamTricks(Teams.Them) += 1
            LblTheirTricksMade.Text = "Team Tricks: " & TeamTricks(Teams.Them)
            UpdateStatus(My.Settings.Wname & " was the winner of that trick and will now lead. Click 'Next Play' to play next trick.", 1)
            PlayingFirst = Players.West
            PlayingSecond = Players.North
            PlayingThird = Players.East
            PlayingFourth = Players.South
        ElseIf TheWinner = Players.North Then
            Tricks(Players.North) += 1
            LblNtricks.Text = "Tricks: " & Tricks(Players.North)
            TeamTricks(Teams.Us) += 1
            LblYourTrickMade.Text = "Team Tricks: " & TeamTricks(Teams.Us)
            UpdateStatus(My.Settings.Nname & " was the winner of that trick and will now lead a card. Click 'Next Play' to play next trick.", 1)
            PlayingFirst = Players.North
            PlayingSecond = Players.East
            PlayingThird = Players.South
            PlayingFourth = Players.West
        Else
            UpdateStatus(My.Settings.Ename & " was the winner of that trick and will now lead a card. Click 'Next Play' to play next trick.", 1)
            Tricks(Players.East) += 1
            LblTSEtricks.Text = "Tricks: " & Tricks(Players.East)
            TeamTricks(Teams.Them) += 1
            LblTheirTricksMade.Text = "Team Tricks: " & TeamTricks(Teams.Them)
            PlayingFirst = Players.East
            PlayingSecond = Players.South
            PlayingThird = Players.West
            PlayingFourth = Players.North
        End If
    End Sub

    ''' <summary>
    ''' Plays the thirteen tricks of one hand. Each trick is played in the order set by
    ''' PlayingFirst, South's card comes from a click, and the next trick starts only after the
    ''' Continue button is pressed.
    ''' </summary>
    Private Sub PlayHand()
        Dim TheWinner As Players

        For I As Integer = 1 To 13 'making 13 plays here
            ' Every Case ends with Exit For, so this inner loop body runs once per trick.
            ' PlayingFirst is read fresh at each trick, after AnnounceWinnerAndPosition has
            ' updated it.
            For PlayIt As Byte = 1 To 4
                Select Case PlayingFirst
                    ' With West leading, South is fourth, so South's click completes the trick
                    ' before GetTrickWinner runs.
                    Case Players.West
                        PlayFirstCard(Players.West)
                        PauseIt()
                        PlaySecondCard(Players.North)
                        PauseIt()
                        PlayThirdCard(Players.East)
                        PauseIt()
                        UpdateStatus(My.Settings.Sname & " please click on card to play.", 1)
                        PlayerHasPlayed = False
                        PlayersTurn = True
                        ' This loop keeps the form responsive while it waits. It ends only when
                        ' event code run by DoEvents sets PlayerHasPlayed, so the flag is cleared
                        ' first to avoid an earlier click ending the wait at once.
                        Do
                            Application.DoEvents()
                        Loop Until PlayerHasPlayed = True
                        PlayerHasPlayed = False
                        PauseIt()
                        ' The winner is computed only after all four cards are down, then credited
                        ' and used to set the new order.
                        TheWinner = GetTrickWinner()
                        AnnounceWinnerAndPosition(TheWinner)
                        BtnContinue.Visible = True
                        ContinuePlay = False
                        ' The next trick waits until the Continue button's handler sets
                        ' ContinuePlay. The flag is reset on both sides of the wait so each press
                        ' advances exactly one trick.
                        Do
                            Application.DoEvents()
                        Loop Until ContinuePlay = True
                        ContinuePlay = False
                        PauseIt()
                        Exit For
                    ' North leads, South plays third from a click, and West plays fourth through
                    ' PlayFourthCard.
                    Case Players.North
                        PlayFirstCard(Players.North)
                        PauseIt()
                        PlaySecondCard(Players.East)
                        PauseIt()

                        UpdateStatus(My.Settings.Sname & " please click on card to play.", 1)
                        PlayerHasPlayed = False
                        PlayersTurn = True
                        Do
                            Application.DoEvents()
                        Loop Until PlayerHasPlayed = True
                        PlayerHasPlayed = False
                        PauseIt()
                        PlayFourthCard(Players.West)
                        PauseIt()
                        TheWinner = GetTrickWinner()
                        AnnounceWinnerAndPosition(TheWinner)
                        BtnContinue.Visible = True
                        ContinuePlay = False
                        Do
                            Application.DoEvents()
                        Loop Until ContinuePlay = True
                        ContinuePlay = False
                        PauseIt()
                        Exit For
                    ' South leads, so the human card comes first and the three computer seats
                    ' follow in clockwise order.
                    Case Players.South
                        UpdateStatus(My.Settings.Sname & " please click on card to play.", 1)
                        PlayerHasPlayed = False
                        PlayersTurn = True
                        Do
                            Application.DoEvents()
                        Loop Until PlayerHasPlayed = True
                        PlayerHasPlayed = False
                        PauseIt()
                        PlaySecondCard(Players.West)
                        PauseIt()
                        PlayThirdCard(Players.North)
                        PauseIt()
                        PlayFourthCard(Players.East)
                        PauseIt()
                        TheWinner = GetTrickWinner()
                        AnnounceWinnerAndPosition(TheWinner)
                        BtnContinue.Visible = True
                        ContinuePlay = False
                        Do
                            Application.DoEvents()
                        Loop Until ContinuePlay = True
                        ContinuePlay = False
                        PauseIt()
                        Exit For
                    ' East leads, South plays second, and West and North take the third and fourth
                    ' seats.
                    Case Players.East
                        PlayFirstCard(Players.East)
                        UpdateStatus(My.Settings.Sname & " please click on card to play.", 1)
                        PlayerHasPlayed = False
                        PlayersTurn = True
                        Do
                            Application.DoEvents()
                        Loop Until PlayerHasPlayed = True
                        PlayerHasPlayed = False
                        PauseIt()
                        PlayThirdCard(Players.West)
                        PauseIt()
                        PlayFourthCard(Players.North)
                        PauseIt()
                        TheWinner = GetTrickWinner()
                        AnnounceWinnerAndPosition(TheWinner)
                        BtnContinue.Visible = True
                        ContinuePlay = False
                        Do
                            Application.DoEvents()
                        Loop Until ContinuePlay = True
                        ContinuePlay = False
                        PauseIt()
                        Exit For
                End Select
            Next
        Next
        ' Scoring against the bids runs only after all thirteen tricks are played.
        CheckBidScores()
    End Sub


    ''' <summary>
    ''' Moves a computer seat's chosen card face up to its spot in the center, marks it played,
    ''' reports it and re-sorts that seat's hand. For South, only the image, flags and delay are
    ''' changed here.
    ''' </summary>
    Private Sub PlayCard(ByVal Who As Players, ByVal TheIndex As Integer)
        ' DelayMS is held at 400 while the card is shown and put back to My.Settings.Speed at the
        ' end, so code that reads it in between sees 400.
        DelayMS = 400
        Cds(TheIndex).Image = Cards(TheIndex).CardImage
        Cards(TheIndex).CardPlayed = True
        ' Setting Position to Where.Deck takes the card out of the hand, so later searches that
        ' test Position = Who no longer find it.
        Cards(TheIndex).Position = Where.Deck
        If Who = Players.West Then
            ' The spots are West (264, 208), North (324, 163) and East (384, 208), so West sits
            ' left of center, East sits right and North sits higher.
            Cds(TheIndex).Location = New Point(264, 208)
            PauseIt()
            Cds(TheIndex).BringToFront()
            PlayDealSound()
        ElseIf Who = Players.North Then
            Cds(TheIndex).Location = New Point(324, 163)
            PauseIt()
            PlayDealSound()
        ElseIf Who = Players.East Then
            Cds(TheIndex).Location = New Point(384, 208)
            PauseIt()
            Cds(TheIndex).BringToFront()
            PlayDealSound()
        End If
        Cards(TheIndex).Position = Where.Deck
        PauseIt()
        ' Each hand is re-sorted only after the card's Position has left the seat, so the played
        ' card is not laid out again with the hand.
        If Who = Players.West Then
            UpdateStatus(My.Settings.Wname & " played " & Cards(TheIndex).DisplayName, 1)
            SortWest()
        End If
        If Who = Players.North Then
            UpdateStatus(My.Settings.Nname & " played " & Cards(TheIndex).DisplayName, 1)
            SortNorth()
        End If

        If Who = Players.East Then
            UpdateStatus(My.Settings.Ename & " played " & Cards(TheIndex).DisplayName, 1)
            SortEast()
        End If
        ' Restores the user's speed setting for the pauses between plays.
        DelayMS = My.Settings.Speed

    End Sub
End Class
