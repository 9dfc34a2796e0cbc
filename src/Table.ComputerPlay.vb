Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nil means bid 0 with no trick taken yet; once a trick is won, the seat plays by the ordinary
    ''' rules below. Order matters, because the first rule that matches leads the card and returns.
    ''' </summary>
    Private Sub PlayFirstCard(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer, WhoseTurn As Players
        ' see I am trying to determine what is the first card to play
        ' its is not based on being defendable or not because the first card to play and lost is
        ' not trick lost unless the ones who was bidding has not won o has not bag, as it happens
        ' so if the first player has won by mistake a trick which is not his he can decide to play
        ' three cards higher to beat each player
        ' but the first card can be played to all suits except spades, because defending card in
        ' not important to avoid the trick, in contrary if it is easy
        If BidMade(Who) = 0 And Tricks(Who) = 0 Then ' playing nil
            ' get lowest card not spades
            TheCard = GetLowestCardHand(Who)
            CardFirstCardFound(Who, TheCard)
        Else
            ' Each spade from 52 down to 47 is led only when every higher index in that run is
            ' already played; for example, 50 needs 52 and 51 gone. 52 needs no condition.
            If Cards(52).Position = Who Then 'big joker
                TheCard = 52
                If TheCard > 0 Then
                    CardFirstCardFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            If Cards(51).Position = Who And Cards(52).CardPlayed Then ' little joker
                TheCard = 51
                If TheCard > 0 Then
                    CardFirstCardFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            If Cards(50).Position = Who Then ' ace of spades
                If Cards(52).CardPlayed And Cards(51).CardPlayed Then
                    TheCard = 50
                    If TheCard > 0 Then
                        CardFirstCardFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
            End If
            If Cards(49).Position = Who Then 'king of spades
                If Cards(52).CardPlayed And Cards(51).CardPlayed And Cards(50).CardPlayed Then
                    TheCard = 49
                    If TheCard > 0 Then
                        CardFirstCardFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
            End If
            If Cards(48).Position = Who Then 'queen of spades
                If Cards(52).CardPlayed And Cards(51).CardPlayed And Cards(50).CardPlayed _
                    And Cards(49).CardPlayed Then
                    TheCard = 48
                    If TheCard > 0 Then
                        CardFirstCardFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
            End If
            If Cards(47).Position = Who Then 'jack of spades
                If Cards(52).CardPlayed And Cards(51).CardPlayed And Cards(50).CardPlayed _
                    And Cards(49).CardPlayed And Cards(48).CardPlayed Then
                    TheCard = 47
                    If TheCard > 0 Then
                        CardFirstCardFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
            End If
            ' The same rule applies to the runs starting at 12, 25 and 37. A held top index is led
            ' at once, and each next index down becomes eligible only after all above it in its
            ' run are played. All three runs are checked at one level before any run is checked at
            ' the next level down.
            If Cards(12).Position = Who Then
                CardFirstCardFound(Who, 12)
                Exit Sub
            End If
            If Cards(25).Position = Who Then
                CardFirstCardFound(Who, 25)
                Exit Sub
            End If
            If Cards(37).Position = Who Then
                CardFirstCardFound(Who, 37)
                Exit Sub
            End If
            If Cards(12).CardPlayed Then
                If Cards(11).Position = Who Then
                    CardFirstCardFound(Who, 11)
                    Exit Sub
                End If
            End If
            If Cards(25).CardPlayed Then
                If Cards(24).Position = Who Then
                    CardFirstCardFound(Who, 24)
                    Exit Sub
                End If
            End If
            If Cards(37).CardPlayed Then
                If Cards(36).Position = Who Then
                    CardFirstCardFound(Who, 36)
                    Exit Sub
                End If
            End If
            If Cards(12).CardPlayed And Cards(11).CardPlayed Then
                If Cards(10).Position = Who Then
                    CardFirstCardFound(Who, 10)
                    Exit Sub
                End If
            End If
            If Cards(25).CardPlayed And Cards(24).CardPlayed Then
                If Cards(23).Position = Who Then
                    CardFirstCardFound(Who, 23)
                    Exit Sub
                End If
            End If
            If Cards(37).CardPlayed And Cards(36).CardPlayed Then
                If Cards(35).Position = Who Then
                    CardFirstCardFound(Who, 35)
                    Exit Sub
                End If
            End If
            If Cards(12).CardPlayed And Cards(11).CardPlayed And Cards(10).CardPlayed Then
                If Cards(9).Position = Who Then
                    CardFirstCardFound(Who, 9)
                    Exit Sub
                End If
            End If
            If Cards(25).CardPlayed And Cards(24).CardPlayed And Cards(23).CardPlayed Then
                If Cards(22).Position = Who Then
                    CardFirstCardFound(Who, 22)
                    Exit Sub
                End If
            End If
            If Cards(37).CardPlayed And Cards(36).CardPlayed And Cards(35).CardPlayed Then
                If Cards(34).Position = Who Then
                    CardFirstCardFound(Who, 34)
                    Exit Sub
                End If
            End If
            ' still not found
            WhoseTurn = GetPartner(Who)
            ' While the partner is still nil (bid 0, no trick yet), the highest card in hand is
            ' led, so this seat rather than the partner is likelier to take the trick.
            If BidMade(WhoseTurn) = 0 And Tricks(WhoseTurn) = 0 Then 'partner playing nil
                TheCard = GetHighestCardHand(Who)
                If TheCard > 0 Then
                    CardFirstCardFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            ' still not found
            TheCard = PlaySoleCardSuit(Who)
            ' A positive return from PlaySoleCardSuit is led. Zero or below falls through to the
            ' lowest card.
            If TheCard > 0 Then
                CardFirstCardFound(Who, TheCard)
                Exit Sub
            End If
            ' still not found
            TheCard = GetLowestCardHand(Who)
            If TheCard > 0 Then
                CardFirstCardFound(Who, TheCard)
                Exit Sub
            End If
            ' Last resort is the lowest-index card held. With an empty hand a message is shown and
            ' nothing is played.
            For I = 1 To 52
                If Cards(I).Position = Who Then
                    TheCard = I
                    Exit For
                End If
            Next
            If TheCard > 0 Then
                CardFirstCardFound(Who, TheCard)
                Exit Sub
            Else
                MsgBox _
                    (" Something wrong regarding first card " & Who & " did not find one to play")
            End If
        End If
    End Sub
    ''' <summary>
    ''' All four ...Found routines keep one rule: an index below 1 shows a message and plays
    ''' nothing. Otherwise the index and its suit are stored before PlayCard is called.
    ''' </summary>
    Private Sub CardFourFound(ByVal who As Players, ByVal theCard As Integer)

        ' last card found, play it
        If theCard < 1 Then
            MsgBox(" Something wrong regarding fourth card " & who & " did not find one to play.")
        Else
            LastCard = theCard
            FourthSuit = Cards(LastCard).Suit
            PlayCard(who, LastCard)
        End If
    End Sub
    ''' <summary>
    ''' Same rule as CardFourFound, storing ThirdCard and ThirdSuit.
    ''' </summary>
    Private Sub CardThirdFound(ByVal Who As Players, ByVal TheCard As Integer)

        ' Third card found, play it
        If TheCard < 1 Then
            MsgBox(" Something wrong regarding third card " & Who & " did not find one to play.")
        Else
            ThirdCard = TheCard
            ThirdSuit = Cards(ThirdCard).Suit
            PlayCard(Who, ThirdCard)
        End If
    End Sub
    ''' <summary>
    ''' Same rule as CardFourFound, storing SecondCard and SecondSuit.
    ''' </summary>
    Private Sub CardSecondFound(ByVal Who As Players, ByVal TheCard As Integer)

        ' Second card found, play it
        If TheCard < 1 Then
            MsgBox(" Something wrong regarding second card " & Who & " did not find one to play")
        Else
            SecondCard = TheCard
            SecondSuit = Cards(SecondCard).Suit
            PlayCard(Who, SecondCard)
        End If
    End Sub
    Private Sub SecondPlayingNil(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer
        ' Player is playing nil
        If HasStartSuit(Who) Then ' tries to play a higher card of the same suit without getting the trick
            ' Scanning down from 52, the first held card of the led suit with a Value below the
            ' led card is played, so it cannot beat the lead.
            For I = 52 To 1 Step -1
                If Cards(I).Position = Who Then
                    If Cards(I).Suit = StartSuit Then
                        If Cards(I).Value < Cards(StartCard).Value Then
                            TheCard = I
                            Exit For
                        End If
                    End If
                End If
            Next
            ' TheCard stays 0 when no losing card exists. The fallback must then follow suit with
            ' the lowest-index card, which may take the trick.
            If TheCard > 0 Then
                CardSecondFound(Who, TheCard)
                Exit Sub
            Else
                ' can not worry about beating partner, is impossible for select suit
                ' is a sure trick
                For I = 1 To 52
                    If Cards(I).Position = Who Then
                        If Cards(I).Suit = StartSuit Then
                            TheCard = I
                            Exit For
                        End If
                    End If
                Next
                If TheCard > 0 Then
                    CardSecondFound(Who, TheCard)
                    Exit Sub
                Else
                    ' can not happen
                End If
            End If
        Else
            ' Void in the led suit, so the highest card is discarded.
            TheCard = GetHighestCardHand(Who)
            If TheCard > 0 Then
                CardSecondFound(Who, TheCard)
                Exit Sub
            Else
                ' can not happen
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike SecondPlayingNil, the search for a losing card runs upward, so it takes the
    ''' lowest-index losing card. If none loses, the highest-index card of the suit is played. A
    ''' void hand plays its lowest card, then whatever FailSafe returns.
    ''' </summary>
    Private Sub SecondStartPlayingNil(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer
        ' start nil and second player to play
        ' does not have starting suit ?
        If HasStartSuit(Who) Then ' tries to play a higher card of the same suit without getting the trick
            For I = 1 To 52
                If Cards(I).Position = Who Then
                    If Cards(I).Suit = StartSuit Then
                        If Cards(I).Value < Cards(StartCard).Value Then
                            CardSecondFound(Who, I)
                            Exit Sub
                        End If
                    End If
                End If
            Next
            ' can not worry about beating partner, is impossible for select suit
            ' is a sure trick
            For I = 52 To 1 Step -1
                If Cards(I).Position = Who Then
                    If Cards(I).Suit = StartSuit Then
                        CardSecondFound(Who, I)
                        Exit Sub
                    End If
                End If
            Next
        Else
            ' Only played to second player in entire game
            TheCard = GetLowestCardHand(Who)
            If TheCard > 0 Then
                CardSecondFound(Who, TheCard)
                Exit Sub
            Else
                ' FailSafe's result is passed on unchecked; CardSecondFound reports it if it is
                ' below 1.
                TheCard = FailSafe(Who)
                CardSecondFound(Who, TheCard)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same search order as SecondStartPlayingNil. The choice goes through CardSecondFound, so it
    ''' sets SecondCard and SecondSuit.
    ''' </summary>
    Private Sub SecondThirdPlayingNil(ByVal who As Players)
        Dim TheCard As Integer = 0, I As Integer

        ' does not have starting suit ?
        If HasStartSuit(who) Then ' tries to play a higher card of the same suit without getting the trick
            ' only one card to play so TheCard is the one to play
            For I = 1 To 52
                If Cards(I).Position = who Then
                    If Cards(I).Suit = StartSuit Then
                        If Cards(I).Value < Cards(StartCard).Value Then
                            CardSecondFound(who, I)
                            Exit Sub
                        End If
                    End If
                End If
            Next
            ' can not worry about beating partner, is impossible for select suit
            ' is a sure trick
            For I = 52 To 1 Step -1
                If Cards(I).Position = who Then
                    If Cards(I).Suit = StartSuit Then
                        ' only one card to play
                        CardSecondFound(who, I)
                        Exit Sub
                    End If
                End If
            Next
            ' can not happen ?
        Else
            ' only played to second player in entire game
            TheCard = GetLowestCardHand(who)
            If TheCard > 0 Then
                CardSecondFound(who, TheCard)
                Exit Sub
            Else
                TheCard = FailSafe(who)
                CardSecondFound(who, TheCard)
            End If
        End If
    End Sub
    ''' <summary>
    ''' TheCard starts at -1, so every "&gt; 0" test below means a card was actually chosen.
    ''' </summary>
    Private Sub PlaySecondCard(ByVal Who As Players)
        Dim TheCard As Integer = -1, I As Integer
        ' now we have two suits to worry the first and the second
        If BidMade(Who) = 0 And Tricks(Who) = 0 Then
            ' playing nil
            SecondPlayingNil(Who)
        Else
            If HasStartSuit(Who) Then
                If BeatStartCard(Who) = False Then
                    ' can not beat it, so it is the lowest card I could play its suit
                    ' does not matter if partner
                    TheCard = LowestCardSuit(Who, StartSuit)
                    If TheCard > 0 Then
                        CardSecondFound(Who, TheCard)
                    End If
                Else
                    ' The upward scan takes the first held card of the led suit with a Value above
                    ' the led card, which is the lowest-index card that beats it.
                    For I = 1 To 52
                        If Cards(I).Position = Who Then
                            If Cards(I).Suit = StartSuit Then
                                If Cards(I).Value > Cards(StartCard).Value _
                                    Then
                                    TheCard = I
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    ' can not worry about beating partner, is impossible for select suit
                    ' is a sure trick
                    If TheCard > 0 Then
                        CardSecondFound(Who, TheCard)
                        Exit Sub
                    Else
                        ' could not found, so the lowest card of this suit is played
                        ' because the partner, if not bidding or trick counted has to beat this card
                        TheCard = LowestCardSuit(Who, StartSuit)
                        If TheCard > 0 Then
                            CardSecondFound(Who, TheCard)
                            Exit Sub
                        Else
                            ' can not occur because you must have cards
                            For I = 1 To 52
                                If Cards(I).Position = Who Then
                                    If Cards(I).Suit = StartSuit _
                                        Then
                                        TheCard = I
                                        Exit For
                                    End If
                                End If
                            Next
                            If TheCard > 0 Then
                                CardSecondFound(Who, TheCard)
                            End If
                        End If
                    End If
                End If
            Else
                ' can not follow the suit start
                ' if it is spades first try to play the spades, if not found or another suit start
                If StartSuit = Suits.Spades Then
                    ' could not found any higher spade not played yet
                    ' play the lowest card
                    TheCard = GetLowestCardHand(Who)
                    ' Spades were led and none are held, so no trump is possible and the lowest
                    ' card is shed.
                    If TheCard > 0 Then
                        CardSecondFound(Who, TheCard)
                        Exit Sub
                    End If
                Else
                    ' Void in a non-spade lead: the lowest-index spade held is played to trump.
                    ' With no spade, the lowest card in hand is discarded.
                    For I = 1 To 52
                        If Cards(I).Position = Who Then
                            If Cards(I).Suit = Suits.Spades Then
                                TheCard = I
                                Exit For
                            End If
                        End If
                    Next
                    If TheCard > 0 Then
                        CardSecondFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
                ' if can not play this, get the best to reduce cards
                TheCard = GetLowestCardHand(Who)
                If TheCard > 0 Then
                    CardSecondFound(Who, TheCard)
                    Exit Sub
                Else
                    ' still not found
                    TheCard = FailSafe(Who)
                    If TheCard > 0 Then
                        CardSecondFound(Who, TheCard)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub ThirdPlayingNil(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer

        'now two suits to worry and played to third player
        ' does not have starting suit ?
        If HasStartSuit(Who) Then ' tries to play a higher card of the same suit without getting the trick
            ' only one card to play so TheCard is the one to play
            ' is the same as the first one
            If Cards(StartCard).Suit = Cards(SecondCard).Suit Then
                ' This applies only when the first two cards share a suit. The highest-index card
                ' of the led suit below both Values is played, so it beats neither.
                For I = 52 To 1 Step -1
                    If Cards(I).Position = Who Then
                        If Cards(I).Suit = StartSuit Then
                            If Cards(I).Value < Cards(StartCard).Value And Cards(I).Value < Cards(SecondCard).Value _
                                Then
                                TheCard = I
                                Exit For
                            End If
                        End If
                    End If
                Next
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            ' can not worry about beating partner, is impossible for select suit
            ' is a sure trick
            If Cards(StartCard).Suit <> Suits.Spades And Cards(SecondCard).Suit = Suits.Spades Then
                TheCard = GetHighestCardHandSuit(Who, StartSuit)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            ' There is no Exit For here, so TheCard ends as the highest-index card of the led suit
            ' in the hand, not the lowest.
            For I = 1 To 52
                If Cards(I).Position = Who Then
                    If Cards(I).Suit = StartSuit Then
                        TheCard = I
                    End If
                End If
            Next
            If TheCard > 0 Then
                CardThirdFound(Who, TheCard)
            End If
        Else
            ' only played to second player in entire game
            TheCard = GetHighestCardHand(Who)
            ' Void in the led suit, so the highest card is discarded.
            If TheCard > 0 Then
                CardThirdFound(Who, TheCard)
                Exit Sub
            Else
                ' can not be
            End If
        End If
    End Sub
    Private Sub ThirdPartnerPlayingNil(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer
        ' third player to play and partner first and second has been played
        ' play second suit until played, then the start suit
        If HasStartSuit(Who) Then
            If BeatStartCard(Who) = False Then
                ' can not win ''' Not must try to win!!!!!!!
                TheCard = LowestCardSuit(Who, StartSuit)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                End If
            Else
                ' When BeatStartCard reports a possible win, the highest-index card of the led
                ' suit is played, as the first match scanning down.
                For I = 52 To 1 Step -1
                    If Cards(I).Position = Who Then
                        If Cards(I).Suit = StartSuit Then
                            TheCard = I
                            If TheCard > 0 Then
                                CardThirdFound(Who, TheCard)
                                Exit Sub
                            Else
                                ' can not be
                            End If
                        End If
                    End If
                Next
                ' still not found
                ' partner playing nil
                TheCard = LowestCardSuit(Who, StartSuit)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                    Exit Sub
                Else
                    For I = 1 To 52
                        If Cards(I).Position = Who Then
                            If Cards(I).Suit = StartSuit Then
                                TheCard = I
                            End If
                            If TheCard > 0 Then
                                CardThirdFound(Who, TheCard)
                                Exit Sub
                            Else
                                ' can not be
                            End If
                        End If
                    Next
                End If
            End If
        Else
            ' can not follow the suit start if has second second suit
            ' if spades played first try to play spades to reduce suits
            ' start spades the easy way
            If StartSuit = Suits.Spades Then
                ' could not follow the spades, play the lowest card
                TheCard = GetLowestCardHand(Who)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                    Exit Sub
                End If
            Else
                ' try to play a spade
                For I = 52 To 1 Step -1
                    ' Void in a non-spade lead: the highest-index spade is played, where
                    ' PlaySecondCard plays the lowest.
                    If Cards(I).Position = Who Then
                        If Cards(I).Suit = Suits.Spades Then
                            TheCard = I
                            If TheCard > 0 Then
                                CardThirdFound(Who, TheCard)
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
            ' now play whatever
            TheCard = GetLowestCardHand(Who)
            If TheCard > 0 Then
                CardThirdFound(Who, TheCard)
                Exit Sub
            Else
                ' can not be ?
            End If
        End If
    End Sub
    Private Sub PlayThirdCard(ByVal Who As Players)
        Dim TheCard As Integer, I As Integer
        Dim PartnerWinning As Boolean = False, WinningPlayer As Players, partner As Players

        'Instructions: only three cards has to be played to Who, if only the start player and one player has been played to Who
        'the best card to play is the lowest one to get rid of unnecesary cards, and try-to-win cards.
        'if second player has been played to Who, who has to digest that partner can be trying to win
        ' or not, the procedure is to play the highest card of start suit until played ace, the king, etc.
        ' in the case of playing second suit, same logic, begin the higher card played, the ace and decreasing
        ' if the second player is taken the main suit, so the main try-to-win is to get and play this card, any of
        ' them, to reduce the cards of rivals
        ' to decide if trying to win this hand and playing second or trying not to win it, is made calling
        ' function GetCardWinning()
        ' then is decided if playing the highest rank or trying to sacrifice it
        WinningPlayer = GetCardWinning()
        ' only one player is forcing that the second player push this player
        Select Case Who
            ' PartnerWinning is True only when the card winning so far belongs to Who's partner
            ' (North with South, East with West). South has no case, so for South PartnerWinning
            ' keeps its False default.
            Case Players.North
                ' getting card winning -1 have decided if try to win is played before
                If WinningPlayer = Players.South Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
            Case Players.East
                If WinningPlayer = Players.West Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
            Case Players.West
                If WinningPlayer = Players.East Then
                    PartnerWinning = True
                Else
                    PartnerWinning = False
                End If
        End Select
        TheCard = -1
        If BidMade(Who) = 0 And Tricks(Who) = 0 Then
            ' is playing third and playing nil
            ThirdPlayingNil(Who)
        Else
            If HasStartSuit(Who) Then
                If PartnerWinning = False Then
                    ' can not beat, could not happen unless short suit
                    ' try to find a winning one in the same suit
                    For I = 52 To 1 Step -1
                        ' Partner not winning: the highest-index card of the led suit whose Value
                        ' exceeds SecondCard's Value is played. The Value test does not check
                        ' SecondCard's suit.
                        If Cards(I).Position = Who Then
                            If Cards(I).Suit = StartSuit And Cards(I).Value > Cards(SecondCard).Value _
                                Then
                                ' found a beatable the higher one
                                ' because the second player not be allow to beat this card, so if I can beat
                                ' this card the rival will not (He is trying to win?)
                                CardThirdFound(Who, I)
                                Exit Sub
                            End If
                        End If
                    Next
                    ' can not beat
                    ' play the lowest card
                    ' if not the same suit, can be the winning card, if the second player do not beat it
                    TheCard = LowestCardSuit(Who, StartSuit)
                    If TheCard > 0 Then
                        CardThirdFound(Who, TheCard)
                        Exit Sub
                    End If
                Else
                    ' mas arriba lanza cartas
                    ' to win this trick
                    ' can not beat
                    TheCard = LowestCardSuit(Who, StartSuit)
                    ' Partner is already winning, so the lowest card of the led suit is given.
                    If TheCard > 0 Then
                        CardThirdFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
                ' has not the start suit
            Else
                If PartnerWinning = True Then
                    ' partner winning, tries to play highest spades, if there are and has not started suit
                    For I = 1 To 52
                        If Cards(I).Position = Who Then
                            ' A spade is taken only if neither the led card nor the second card is
                            ' a spade and the led card is not an ace. The first match is the
                            ' lowest-index spade.
                            If StartSuit <> Suits.Spades And Cards(SecondCard).Suit <> Suits.Spades _
                                And Cards(StartCard).Value <> CardValues.Ace Then
                                If Cards(I).Suit = Suits.Spades Then
                                    TheCard = I
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If TheCard > 0 Then
                        CardThirdFound(Who, TheCard)
                        Exit Sub
                    End If
                    ' catch the first, the one with the higher rank will be played
                    TheCard = GetLowestCardHand(Who)
                    If TheCard > 0 Then
                        CardThirdFound(Who, TheCard)
                        Exit Sub
                    End If
                Else
                    'this is the one where you play spade the higher
                    ' to reduce naturally spades
                    ' to win this trick
                    ' so play spades to keep properly hand
                    ' can not follow, try to play a spade to reduce cards
                    For I = 1 To 52
                        If Cards(I).Position = Who Then
                            If StartSuit <> Suits.Spades And Cards(SecondCard).Suit <> Suits.Spades _
                                Then
                                If Cards(I).Suit = Suits.Spades Then
                                    TheCard = I
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If TheCard > 0 Then
                        CardThirdFound(Who, I)
                        Exit Sub
                    Else
                        ' Reached only when no spade qualified above, for example after the second
                        ' card trumped. A spade is played only if its Value is above SecondCard's,
                        ' and scanning down takes the highest such spade.
                        For I = 52 To 1 Step -1
                            If Cards(I).Position = Who Then
                                If StartSuit <> Suits.Spades And Cards(SecondCard).Suit = Suits.Spades _
                                    Then
                                    If Cards(I).Suit = Suits.Spades And Cards(I).Value > Cards(SecondCard).Value _
                                        Then
                                        TheCard = I
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If TheCard > 0 Then
                            CardThirdFound(Who, I)
                            Exit Sub
                        End If
                    End If
                End If
                ' can not play anything, then play the best and so get all suits
                partner = GetPartner(Who)
                ' If the partner is still nil, the highest card is shed. Otherwise the lowest card
                ' is played, then FailSafe is tried.
                If BidMade(partner) = 0 And Tricks(partner) = 0 Then 'partner playing nil
                    TheCard = GetHighestCardHand(Who)
                    If TheCard > 0 Then
                        CardThirdFound(Who, TheCard)
                        Exit Sub
                    End If
                End If
                ' not playing partner
                TheCard = GetLowestCardHand(Who)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                    Exit Sub
                End If
                ' could be empty hand?? play any card then (only spades)
                TheCard = FailSafe(Who)
                If TheCard > 0 Then
                    CardThirdFound(Who, TheCard)
                End If
            End If
        End If
    End Sub
    Private Sub FourthPlayingNil(ByVal Who As Players)
        Dim TheCard As Integer = 0, I As Integer

        ' ALL SUITS TO WORRY
        ' last card to play when is one left is easy

        If HasStartSuit(Who) Then
            If Cards(StartCard).Suit = Cards(SecondCard).Suit And Cards(ThirdCard).Suit = StartSuit _
                Then
                ' three cards same suit, look the higher to beat first three card
                For I = 52 To 1 Step -1
                    ' All three played cards share the led suit. The highest-index held card below
                    ' all three Values is played, so it beats none.
                    If Cards(I).Position = Who Then
                        If Cards(I).Suit = StartSuit Then
                            If Cards(I).Value < Cards(StartCard).Value And Cards(I).Value < Cards(SecondCard).Value _
                                And Cards(I).Value < Cards(ThirdCard).Value Then
                                CardFourFound(Who, I)
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
            ' can not play his suit and still not beat them all
            ' this is why he plays if has only one suit
            If Cards(StartCard).Suit <> Suits.Spades And (Cards(SecondCard).Suit = Suits.Spades Or _
                Cards(ThirdCard).Suit = Suits.Spades) Then
                ' A suit other than spades was led and the second or third card is a spade, so a
                ' card of the led suit cannot win and the highest of that suit is shed.
                TheCard = GetHighestCardHandSuit(Who, StartSuit)
                If TheCard > 0 Then
                    CardFourFound(Who, TheCard)
                    Exit Sub
                End If
            End If
            ' Otherwise the lowest-index card of the led suit is played.
            For I = 1 To 52
                If Cards(I).Position = Who Then
                    If Cards(I).Suit = StartSuit Then
                        CardFourFound(Who, I)
                        Exit Sub
                    End If
                End If
            Next
        Else
            ' Void in the led suit, so the highest card is discarded.
            TheCard = GetHighestCardHand(Who)
            If TheCard > 0 Then
                CardFourFound(Who, TheCard)
                Exit Sub
            Else
                ' can not occur
            End If
        End If
    End Sub
End Class
