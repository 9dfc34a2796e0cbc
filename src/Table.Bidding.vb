Partial Public Class Table
    Inherits System.Windows.Forms.Form

    Private Sub GetTheBids()
        ' Each block bids clockwise from PlayingFirst through South, West, North and East,
        ' wrapping round so every seat bids once. The order matters because each computer's double
        ' nil check reads the bids already made.
        If PlayingFirst = Players.West Then

            ComputerBid(Players.West)
            UpdateStatus(My.Settings.Wname & " has bid " & BidMade(Players.West), 1)
            LblTSWBid.Text = "Bid: " & BidMade(Players.West)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.North)
            UpdateStatus(My.Settings.Nname & " has bid " & BidMade(Players.North), 1)
            LblTSNBid.Text = "Bid: " & BidMade(Players.North)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.East)
            UpdateStatus(My.Settings.Ename & " has bid " & BidMade(Players.East), 1)
            LblTSEBid.Text = "Bid: " & BidMade(Players.East)
            PauseIt()
            PlayBeep()
            UpdateStatus(My.Settings.Sname & " please make your bid.", 1)
            ' Message 0 takes the See Cards path. Any other value is handled as a Double Nil bid.
            Result = MBox(My.Settings.Sname & " Do you wish to make a Double Blind bid or see your cards then bid?", "See Cards", "Double Nil", "", 1, "Bid Double Nil or see cards.")
            If Message = 0 Then
                ShowPlayersCards()
                PauseIt()
                Bids.ShowDialog()
                ' This loop keeps the form responsive and moves on only once PlayerHasBid is true.
                ' It is reset so the next round waits again.
                Do
                    Application.DoEvents()
                Loop Until PlayerHasBid = True
                PlayerHasBid = False
            Else
                ' This is a blind bid: the cards are shown only after DoubleNil is set and the bid
                ' is fixed at 0.
                DoubleNil(Players.South) = True
                BidMade(Players.South) = 0
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                UpdateStatus(My.Settings.Sname & " has bid Double Nil for 200 points.", 1)
                ShowPlayersCards()
                Beep()
            End If
            If DoubleNil(Players.South) = False Then
                ShowPlayersCards()
                UpdateStatus(My.Settings.Sname & " has bid " & BidMade(Players.South), 1)
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                PlayBeep()
            End If

        End If
        If PlayingFirst = Players.North Then
            'Players.North = North location index.  This is the computer who holds seat North
            ComputerBid(Players.North)
            UpdateStatus(My.Settings.Nname & " has bid " & BidMade(Players.North), 1)
            LblTSNBid.Text = "Bid: " & BidMade(Players.North)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.East)
            UpdateStatus(My.Settings.Ename & " has bid " & BidMade(Players.East), 1)
            'Players.East = East location index.  This is the computer who holds seat East
            LblTSEBid.Text = "Bid: " & BidMade(Players.East)
            PauseIt()
            PlayBeep()


            UpdateStatus(My.Settings.Sname & " please make your bid.", 1)
            Result = MBox(My.Settings.Sname & " Do you wish to make a Double Blind bid or see your cards then bid?", "See Cards", "Double Nil", "", 1, "Bid Double Nil or see cards.")
            If Message = 0 Then
                ShowPlayersCards()
                PauseIt()
                Bids.ShowDialog()
                Do
                    Application.DoEvents()
                Loop Until PlayerHasBid = True
                PlayerHasBid = False
            Else 'This is the double blind bid.
                DoubleNil(Players.South) = True
                BidMade(Players.South) = 0
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                UpdateStatus(My.Settings.Sname & " has bid Double Nil for 200 points.", 1)
                ShowPlayersCards()
                Beep()
            End If
            If DoubleNil(Players.South) = False Then
                UpdateStatus(My.Settings.Sname & " has bid " & BidMade(Players.South), 1)
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                PlayBeep()
            End If
            'I have placed this out side of the If -- Then statement so that the player will always get credit for his bid. 
            'sometimes the Double Blind for 200 was not showing and only showing for the double Nil for 200 points. 
            'This was causing the player to lose their 200 points. Now the player will always receive them. 
            UpdateStatus(My.Settings.Sname & " has bid " & BidMade(Players.South), 1)
            LblTSBid.Text = "Bid: " & BidMade(Players.South)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.West)
            UpdateStatus(My.Settings.Wname & " has bid " & BidMade(Players.West), 1)
            LblTSWBid.Text = "Bid: " & BidMade(Players.West)
            PauseIt()
            PlayBeep()
        End If
        If PlayingFirst = Players.East Then
            'I am going to put them in order of play. Players.East for east is defined in the module.
            ComputerBid(Players.East)
            UpdateStatus(My.Settings.Ename & " has bid " & BidMade(Players.East), 1)
            LblTSEBid.Text = "Bid: " & BidMade(Players.East)
            PauseIt()
            PlayBeep()

            UpdateStatus(My.Settings.Sname & " please make your bid.", 1)
            Result = MBox(My.Settings.Sname & " Do you wish to make a Double Blind bid or see your cards then bid?", "See Cards", "Double Nil", "", 1, "Bid Double Nil or see cards.")
            If Message = 0 Then
                ShowPlayersCards()
                PauseIt()
                Bids.ShowDialog()
                Do
                    Application.DoEvents()
                Loop Until PlayerHasBid = True
                PlayerHasBid = False
            Else 'Players.South = South location index.  This is the human who holds seat South
                DoubleNil(Players.South) = True
                BidMade(Players.South) = 0
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                UpdateStatus(My.Settings.Sname & " has bid Double Nil for 200 points.", 1)
                ShowPlayersCards()
                Beep()
            End If
            If DoubleNil(Players.South) = False Then
                UpdateStatus(My.Settings.Sname & " has bid " & BidMade(Players.South), 1)
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                PlayBeep()
            End If
            'I have placed this out side of the If -- Then statement so that the player will always get credit for his bid. 
            'sometimes the Double Blind for 200 was not showing and only showing for the double Nil for 200 points. 
            'This was causing the player to lose their 200 points. Now the player will always receive them. 
            LblTSBid.Text = "Bid: " & BidMade(Players.South)
            PlayBeep()
            PauseIt()
            ComputerBid(Players.West)
            UpdateStatus(My.Settings.Wname & " has bid " & BidMade(Players.West), 1)
            LblTSWBid.Text = "Bid: " & BidMade(Players.West)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.North)
            UpdateStatus(My.Settings.Nname & " has bid " & BidMade(Players.North), 1)
            'Players.North = North location index.  This is the computer who holds seat North
            LblTSNBid.Text = "Bid: " & BidMade(Players.North)
            PlayBeep()
            PauseIt()
        End If

        If PlayingFirst = Players.South Then
            UpdateStatus(My.Settings.Sname & " please make your bid.", 1)
            Result = MBox(My.Settings.Sname & " Do you wish to make a Double Blind bid or see your cards then bid?", "See Cards", "Double Nil", "", 1, "Bid Double Nil or see cards.")
            If Message = 0 Then
                ShowPlayersCards()
                Bids.ShowDialog()
                Do
                    Application.DoEvents()
                Loop Until PlayerHasBid = True
                PlayerHasBid = False
            Else
                DoubleNil(Players.South) = True
                BidMade(Players.South) = 0
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                UpdateStatus(My.Settings.Sname & " has bid Double Nil for 200 points.", 1)
                ShowPlayersCards()
                Beep()
            End If
            If DoubleNil(Players.South) = False Then
                UpdateStatus(My.Settings.Sname & " has bid " & BidMade(Players.South), 1)
                LblTSBid.Text = "Bid: " & BidMade(Players.South)
                PlayBeep()
            End If
            ComputerBid(Players.West)
            UpdateStatus(My.Settings.Wname & " has bid " & BidMade(Players.West), 1)
            LblTSWBid.Text = "Bid: " & BidMade(Players.West)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.North)
            UpdateStatus(My.Settings.Nname & " has bid " & BidMade(Players.North), 1)
            LblTSNBid.Text = "Bid: " & BidMade(Players.North)
            PauseIt()
            PlayBeep()
            ComputerBid(Players.East)
            UpdateStatus(My.Settings.Ename & " has bid " & BidMade(Players.East), 1)
            LblTSEBid.Text = "Bid: " & BidMade(Players.East)
            PauseIt()
            PlayBeep()
        End If
        ' Team totals pair South with North and West with East. A double nil bid adds 0 here.
        TeamBids(Teams.Them) = BidMade(Players.West) + BidMade(Players.East)
        TeamBids(Teams.Us) = BidMade(Players.South) + BidMade(Players.North)
        LblPteamBid.Text = "Team Bid " & TeamBids(Teams.Us)
        LblOppTeamBid.Text = "Team Bid " & TeamBids(Teams.Them)
        ' The user's speed returns for play, and the hand is played straight from here once
        ' bidding is marked done.
        DelayMS = My.Settings.Speed
        DoneBidding = True
        SortSouth()
        PlayHand()
    End Sub
    Private Sub ComputerBid(ByVal Who As Players)
        ' Computer bidding runs with a fixed 1500 ms delay. The user's speed setting is put back
        ' at the end of the sub.
        DelayMS = 1500
        Dim ClubsHeld, DiamondsHeld, HeartsHeld, SpadesHeld As Integer
        Dim TheBid, I As Integer
        SpadesHeld = 0
        ClubsHeld = 0
        DiamondsHeld = 0
        HeartsHeld = 0
        TheBid = 0
        Dim BigJ, LittleJ, ClubAce, DiamondAce, HeartAce As Boolean

        If Who = Players.West Then
            ' If the other three bids total 13 or more, for example 5 + 4 + 4, this seat becomes a
            ' double nil candidate. Whether it stays one is decided after this seat's own bid.
            If BidMade(Players.North) + BidMade(Players.East) + BidMade(Players.South) >= 13 Then DoubleNil(Players.West) = True
            'Players.West = West location index.  This is the computer who holds seat West
        End If
        If Who = Players.North Then
            If BidMade(Players.East) + BidMade(Players.South) + BidMade(Players.West) >= 13 Then DoubleNil(Players.North) = True
            'Players.North = North location index.  This is the computer who holds seat North
        End If

        If Who = Players.East Then
            If BidMade(Players.South) + BidMade(Players.West) + BidMade(Players.North) >= 13 Then DoubleNil(Players.East) = True
            'Players.East = East location index.  This is the computer who holds seat East
        End If
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Suit = Suits.Diamonds Then
                    DiamondsHeld = DiamondsHeld + 1
                ElseIf Cards(I).Suit = Suits.Clubs Then
                    ClubsHeld = ClubsHeld + 1
                ElseIf Cards(I).Suit = Suits.Hearts Then
                    HeartsHeld = HeartsHeld + 1
                ElseIf Cards(I).Suit = Suits.Spades Then
                    SpadesHeld = SpadesHeld + 1
                End If
            End If
        Next
        BigJ = False
        LittleJ = False
        DiamondAce = False
        ClubAce = False
        HeartAce = False
        ' Worked bid: both jokers, ace of spades with SpadesHeld at 4, ace and king of hearts, and
        ' one diamond give 8. That is 1 for the big joker, 2 for the little joker, 2 for the ace
        ' of spades, 1 for the heart ace, 1 for the heart king and 1 for the short diamond.
        For I = 1 To 52

            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.BigJoker Then
                    BigJ = True
                    TheBid = TheBid + 1
                End If
            End If
        Next
        For I = 1 To 52

            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.LittleJoker Then
                    If BigJ = True Then
                        LittleJ = True
                        TheBid = TheBid + 1
                    End If
                End If
            End If
        Next
        ' The little joker can score twice: once beside the big joker above, and again here with
        ' three or more spades.
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.LittleJoker Then
                    If SpadesHeld >= 3 Then TheBid = TheBid + 1
                End If
            End If
        Next
        ' The ace of spades counts only when both jokers are held. The next loop adds one more at
        ' four or more spades. With neither condition met it adds nothing.
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.Ace And Cards(I).Suit = Suits.Spades Then
                    If BigJ = True And LittleJ = True Then TheBid = TheBid + 1
                End If
            End If
        Next
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.Ace And Cards(I).Suit = Suits.Spades Then
                    If SpadesHeld >= 4 Then TheBid = TheBid + 1
                End If
            End If
        Next

        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.Ace And Cards(I).Suit = Suits.Diamonds Then
                    DiamondAce = True
                    TheBid = TheBid + 1
                End If
            End If
        Next

        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.Ace And Cards(I).Suit = Suits.Clubs Then
                    ClubAce = True
                    TheBid = TheBid + 1
                End If
            End If
        Next
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Value = CardValues.Ace And Cards(I).Suit = Suits.Hearts Then
                    HeartAce = True
                    TheBid = TheBid + 1
                End If
            End If
        Next
        Dim DiamondKing, ClubKing, HeartKing As Boolean
        DiamondKing = False
        ClubKing = False
        HeartKing = False
        'This section I check for kings of each suit.
        For I = 1 To 52
            If Cards(I).Position = Who Then
                If Cards(I).Suit = Suits.Diamonds Then
                    ' A king counts once. With the ace of its suit it is flagged, so the four-card
                    ' length rule below does not add it again.
                    If Cards(I).Value = CardValues.King And DiamondAce Then
                        DiamondKing = True
                        TheBid = TheBid + 1
                    End If
                    If Cards(I).Value = CardValues.King And DiamondsHeld >= 4 And Not DiamondKing Then TheBid = TheBid + 1
                ElseIf Cards(I).Suit = Suits.Clubs Then
                    If Cards(I).Value = CardValues.King And ClubAce Then
                        ClubKing = True
                        TheBid = TheBid + 1
                    End If
                    If Cards(I).Value = CardValues.King And ClubsHeld >= 4 And Not ClubKing Then TheBid = TheBid + 1
                ElseIf Cards(I).Suit = Suits.Hearts Then
                    If Cards(I).Value = CardValues.King And HeartAce Then
                        HeartKing = True
                        TheBid = TheBid + 1
                    End If
                    If Cards(I).Value = CardValues.King And HeartsHeld >= 4 And Not HeartKing Then TheBid = TheBid + 1
                End If
            End If
        Next
        ' Short suits with long spades earn ruffing tricks. A singleton needs more than three
        ' spades and a doubleton more than four. A void adds nothing here.
        If DiamondsHeld = 1 And SpadesHeld > 3 Then
            TheBid = TheBid + 1
        End If
        If ClubsHeld = 1 And SpadesHeld > 3 Then
            TheBid = TheBid + 1
        End If
        If HeartsHeld = 1 And SpadesHeld > 3 Then
            TheBid = TheBid + 1
        End If
        If DiamondsHeld = 2 And SpadesHeld > 4 Then
            TheBid = TheBid + 1
        End If
        If ClubsHeld = 2 And SpadesHeld > 4 Then
            TheBid = TheBid + 1
        End If
        If HeartsHeld = 2 And SpadesHeld > 4 Then
            TheBid = TheBid + 1
        End If
        ' BidMade is indexed by the Players value.
        BidMade(Who) = TheBid

        ' The candidate is kept only when its own computed bid is 2 or less, and its bid is then
        ' 0.
        If Who = Players.West Then
            If DoubleNil(Players.West) Then 'Players.West = West location index.  This is the computer who holds seat West
                If BidMade(Players.West) <= 2 Then 'This brakes it down so that I am not playing double Nil all the time. 
                    DoubleNil(Players.West) = True
                    BidMade(Players.West) = 0
                Else
                    DoubleNil(Players.West) = False
                End If
            End If
        End If
        If Who = Players.North Then
            If DoubleNil(Players.North) Then 'Players.North = north location index.  This is the computer who holds seat North
                If BidMade(Players.North) <= 2 Then 'This brakes it down so that I am not playing double Nil all the time. 
                    DoubleNil(Players.North) = True
                    BidMade(Players.North) = 0
                Else
                    DoubleNil(Players.North) = False
                End If
            End If
        End If
        If Who = Players.East Then
            If DoubleNil(Players.East) Then 'Players.East = east location index.  This is the computer who holds seat East
                If BidMade(Players.East) <= 2 Then 'This brakes it down so that I am not playing double Nil all the time. 
                    DoubleNil(Players.East) = True
                    BidMade(Players.East) = 0
                Else
                    DoubleNil(Players.East) = False
                End If
            End If
        End If
        Dim PlayNil As Boolean
        PlayNil = True
        ' A zero bid becomes a nil only when every card held has a Value below 5. Otherwise it is
        ' raised to 1, so a computer holding a higher card never bids a plain 0.
        If BidMade(Who) = 0 And Not DoubleNil(Who) Then
            For I = 1 To 52
                If Cards(I).Position = Who Then
                    If Cards(I).Value >= 5 Then
                        PlayNil = False
                    End If
                End If
            Next
            If PlayNil Then
                BidMade(Who) = 0
                PlayingToLose(Who) = True
            Else
                BidMade(Who) = 1
            End If
        End If
        DelayMS = My.Settings.Speed
    End Sub
    Private Sub CardFirstCardFound(ByVal Who As Players, ByVal TheCard As Integer)
        ' A card index below 1 means no card was found. A message is shown and nothing is played.
        If TheCard >= 1 Then
            ' StartCard and StartSuit are set before PlayCard so the lead suit is known for the
            ' trick.
            StartCard = TheCard
            StartSuit = Cards(TheCard).Suit
            PlayCard(Who, StartCard)
        Else
            MsgBox("if you are here then an error in " & Who & "finding first card to play.")
        End If
    End Sub
    'Sub to play the first nil card in a hand so that it is a losing card for the nil player
    Private Sub PlayFirstCardNil(ByVal Who As Players)
        Dim TheCard As Integer
        TheCard = 0
        ' The lowest card is led so the nil player is least likely to win the trick.
        TheCard = GetLowestCardHand(Who)
        CardFirstCardFound(Who, TheCard) 'Sub to play the card it is passed
    End Sub
End Class
