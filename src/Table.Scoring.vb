' Decides who takes each trick and scores each finished hand, working only from the shared card,
' bid and trick state kept in ModVarsSetUp. GetTrickWinner ranks the four played cards by their
' numeric codes. Codes 52, 51 and 50 beat everything, then the 38 to 49 spade band acts as trump,
' and only after that does the band matching StartSuit count. CheckBidScores turns bids and trick
' counts into changes to GameScore and HandScore for two teams, seats 1 and 3 against seats 2 and
' 4, refreshes the score labels, then tests the end-of-game conditions in a fixed order. Each end
' condition bumps a persisted win counter and then either resets and deals again or exits; if none
' holds, the next hand is dealt with scores carried over.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the seat whose card takes the trick, or the NoPlayer default when no rule matches,
    ''' for example when no card is in 38 to 49 and StartSuit is none of Diamonds, Clubs or Hearts.
    ''' Each test returns at once, so the first match decides: higher codes are searched before
    ''' lower ones, and for an equal code the seats are tried in play order, first to fourth.
    ''' </summary>
    Friend Shared Function GetTrickWinner() As ModVarsSetUp.Players
        GetTrickWinner = ModVarsSetUp.Players.NoPlayer    'Default to no player winning

        'CHECK IF ANY JOKERS WERE PLAYED
        If ModVarsSetUp.StartCard = 52 Then
            Return ModVarsSetUp.PlayingFirst
        ElseIf ModVarsSetUp.SecondCard = 52 Then
            Return ModVarsSetUp.PlayingSecond
        ElseIf ModVarsSetUp.ThirdCard = 52 Then
            Return ModVarsSetUp.PlayingThird
        ElseIf ModVarsSetUp.LastCard = 52 Then
            Return ModVarsSetUp.PlayingFourth
        ElseIf ModVarsSetUp.StartCard = 51 Then
            Return ModVarsSetUp.PlayingFirst
        ElseIf ModVarsSetUp.SecondCard = 51 Then
            Return ModVarsSetUp.PlayingSecond
        ElseIf ModVarsSetUp.ThirdCard = 51 Then
            Return ModVarsSetUp.PlayingThird
        ElseIf ModVarsSetUp.LastCard = 51 Then
            Return ModVarsSetUp.PlayingFourth
        ElseIf ModVarsSetUp.StartCard = 50 Then
            Return ModVarsSetUp.PlayingFirst
        ElseIf ModVarsSetUp.SecondCard = 50 Then
            Return ModVarsSetUp.PlayingSecond
        ElseIf ModVarsSetUp.ThirdCard = 50 Then
            Return ModVarsSetUp.PlayingThird
        ElseIf ModVarsSetUp.LastCard = 50 Then
            Return ModVarsSetUp.PlayingFourth
        End If

        'CHECK IF SPADE WON
        Dim i As Integer
        ' The guard only skips the loop when no card falls in 38 to 49. The loop walks down from
        ' 49, so the highest such card wins whatever suit was led. With SecondCard 40 and
        ' ThirdCard 45, i reaches 45 first and PlayingThird is returned.
        If (((ModVarsSetUp.StartCard >= 38) And _
            (ModVarsSetUp.StartCard <= 49)) Or _
            ((ModVarsSetUp.SecondCard >= 38) And _
            (ModVarsSetUp.SecondCard <= 49)) Or _
            ((ModVarsSetUp.ThirdCard >= 38) And _
            (ModVarsSetUp.ThirdCard <= 49)) Or _
            ((ModVarsSetUp.LastCard >= 38) And _
            (ModVarsSetUp.LastCard <= 49))) Then
            For i = 49 To 38 Step -1
                If ModVarsSetUp.StartCard = i Then Return ModVarsSetUp.PlayingFirst
                If ModVarsSetUp.SecondCard = i Then Return ModVarsSetUp.PlayingSecond
                If ModVarsSetUp.ThirdCard = i Then Return ModVarsSetUp.PlayingThird
                If ModVarsSetUp.LastCard = i Then Return ModVarsSetUp.PlayingFourth
            Next i
        End If

        'CHECK IF DIAMOND WON
        If ModVarsSetUp.StartSuit = ModVarsSetUp.Suits.Diamonds Then
            ' Reached only when no top card and no 38 to 49 card was played and Diamonds was led.
            ' Code 12 is tested before the descending loop over 11 to 1, so it beats every other
            ' card in this band, and cards from other bands can never take the trick here.
            If ModVarsSetUp.StartCard = 12 Then Return ModVarsSetUp.PlayingFirst
            If ModVarsSetUp.SecondCard = 12 Then Return ModVarsSetUp.PlayingSecond
            If ModVarsSetUp.ThirdCard = 12 Then Return ModVarsSetUp.PlayingThird
            If ModVarsSetUp.LastCard = 12 Then Return ModVarsSetUp.PlayingFourth
            ' With StartCard 3 and ThirdCard 9 the loop meets 9 first and returns PlayingThird; a
            ' 20 played from another seat is ignored because it lies outside 1 to 11.
            If (((ModVarsSetUp.StartCard >= 1) And (ModVarsSetUp.StartCard <= 11)) Or _
                ((ModVarsSetUp.SecondCard >= 1) And (ModVarsSetUp.SecondCard <= 11)) Or _
                ((ModVarsSetUp.ThirdCard >= 1) And (ModVarsSetUp.ThirdCard <= 11)) Or _
                ((ModVarsSetUp.LastCard >= 1) And (ModVarsSetUp.LastCard <= 11))) Then
                For i = 11 To 1 Step -1
                    If ModVarsSetUp.StartCard = i Then Return ModVarsSetUp.PlayingFirst
                    If ModVarsSetUp.SecondCard = i Then Return ModVarsSetUp.PlayingSecond
                    If ModVarsSetUp.ThirdCard = i Then Return ModVarsSetUp.PlayingThird
                    If ModVarsSetUp.LastCard = i Then Return ModVarsSetUp.PlayingFourth
                Next i
            End If
        End If

        'CHECK IF CLUBS WON
        If ModVarsSetUp.StartSuit = ModVarsSetUp.Suits.Clubs Then
            ' Same pattern for Clubs: 25 is tested first, then the loop runs from 24 down to 13.
            If ModVarsSetUp.StartCard = 25 Then Return ModVarsSetUp.PlayingFirst
            If ModVarsSetUp.SecondCard = 25 Then Return ModVarsSetUp.PlayingSecond
            If ModVarsSetUp.ThirdCard = 25 Then Return ModVarsSetUp.PlayingThird
            If ModVarsSetUp.LastCard = 25 Then Return ModVarsSetUp.PlayingFourth
            If (((ModVarsSetUp.StartCard >= 13) And (ModVarsSetUp.StartCard <= 24)) Or _
                ((ModVarsSetUp.SecondCard >= 13) And (ModVarsSetUp.SecondCard <= 24)) Or _
                ((ModVarsSetUp.ThirdCard >= 13) And (ModVarsSetUp.ThirdCard <= 24)) Or _
                ((ModVarsSetUp.LastCard >= 13) And (ModVarsSetUp.LastCard <= 24))) Then
                For i = 24 To 13 Step -1
                    If ModVarsSetUp.StartCard = i Then Return ModVarsSetUp.PlayingFirst
                    If ModVarsSetUp.SecondCard = i Then Return ModVarsSetUp.PlayingSecond
                    If ModVarsSetUp.ThirdCard = i Then Return ModVarsSetUp.PlayingThird
                    If ModVarsSetUp.LastCard = i Then Return ModVarsSetUp.PlayingFourth
                Next i
            End If
        End If

        'CHECK IF HEARTS WON
        If ModVarsSetUp.StartSuit = ModVarsSetUp.Suits.Hearts Then
            ' Same pattern for Hearts, with 37 first and then 36 down to 26. If no block matches,
            ' control falls out of the function and the NoPlayer value set at the top is returned.
            If ModVarsSetUp.StartCard = 37 Then Return ModVarsSetUp.PlayingFirst
            If ModVarsSetUp.SecondCard = 37 Then Return ModVarsSetUp.PlayingSecond
            If ModVarsSetUp.ThirdCard = 37 Then Return ModVarsSetUp.PlayingThird
            If ModVarsSetUp.LastCard = 37 Then Return ModVarsSetUp.PlayingFourth
            If (((ModVarsSetUp.StartCard >= 26) And (ModVarsSetUp.StartCard <= 36)) Or _
                ((ModVarsSetUp.SecondCard >= 26) And (ModVarsSetUp.SecondCard <= 36)) Or _
                ((ModVarsSetUp.ThirdCard >= 26) And (ModVarsSetUp.ThirdCard <= 36)) Or _
                ((ModVarsSetUp.LastCard >= 26) And (ModVarsSetUp.LastCard <= 36))) Then
                For i = 36 To 26 Step -1
                    If ModVarsSetUp.StartCard = i Then Return ModVarsSetUp.PlayingFirst
                    If ModVarsSetUp.SecondCard = i Then Return ModVarsSetUp.PlayingSecond
                    If ModVarsSetUp.ThirdCard = i Then Return ModVarsSetUp.PlayingThird
                    If ModVarsSetUp.LastCard = i Then Return ModVarsSetUp.PlayingFourth
                Next i
            End If
        End If
    End Function

    ''' <summary>
    ''' Scores one finished hand into GameScore and HandScore for team 1 (seats 1 and 3) and team 2
    ''' (seats 2 and 4), updates the four score labels, and then either ends the game or calls
    ''' DealNewRound. DoubleNil, BidMade, Tricks, TeamBids and TeamTricks must already hold this
    ''' hand's values. Each path shows exactly one message box, because every box is followed by a
    ''' Return, a program exit, or the end of the method.
    ''' </summary>
    Private Sub CheckBidScores()

        ' Double nil is worth 200 if the player took no tricks and costs 200 if they took any.
        ' Each nil result and the team result add onto HandScore, which the deal set to 0.
        If ModVarsSetUp.DoubleNil(1) = True Then
            If ModVarsSetUp.Tricks(1) = 0 Then
                ModVarsSetUp.GameScore(1) += 200
                ModVarsSetUp.HandScore(1) += 200
            Else
                ModVarsSetUp.GameScore(1) -= 200
                ModVarsSetUp.HandScore(1) -= 200
            End If
        End If
        ' Seat 3's double nil is charged to team 1, the same as seat 1's.
        If ModVarsSetUp.DoubleNil(3) = True Then
            If ModVarsSetUp.Tricks(3) = 0 Then
                ModVarsSetUp.GameScore(1) += 200
                ModVarsSetUp.HandScore(1) += 200
            Else
                ModVarsSetUp.GameScore(1) -= 200
                ModVarsSetUp.HandScore(1) -= 200
            End If
        End If
        ' Seats 2 and 4 feed team 2.
        If ModVarsSetUp.DoubleNil(2) = True Then
            If ModVarsSetUp.Tricks(2) = 0 Then
                ModVarsSetUp.GameScore(2) += 200
                ModVarsSetUp.HandScore(2) += 200
            Else
                ModVarsSetUp.GameScore(2) -= 200
                ModVarsSetUp.HandScore(2) -= 200
            End If
        End If
        If ModVarsSetUp.DoubleNil(4) = True Then
            If ModVarsSetUp.Tricks(4) = 0 Then
                ModVarsSetUp.GameScore(2) += 200
                ModVarsSetUp.HandScore(2) += 200
            Else
                ModVarsSetUp.GameScore(2) -= 200
                ModVarsSetUp.HandScore(2) -= 200
            End If
        End If

        ' A plain nil is a zero bid without the double nil flag and is worth 100 either way. The
        ' DoubleNil test stops a seat already scored above from being scored again here, even if
        ' its BidMade is 0.
        If ModVarsSetUp.DoubleNil(1) = False And ModVarsSetUp.BidMade(1) = 0 Then
            If ModVarsSetUp.Tricks(1) = 0 Then
                ModVarsSetUp.GameScore(1) += 100
                ModVarsSetUp.HandScore(1) += 100
            Else
                ModVarsSetUp.GameScore(1) -= 100
                ModVarsSetUp.HandScore(1) -= 100
            End If
        End If
        If ModVarsSetUp.DoubleNil(3) = False And ModVarsSetUp.BidMade(3) = 0 Then
            If ModVarsSetUp.Tricks(3) = 0 Then
                ModVarsSetUp.GameScore(1) += 100
                ModVarsSetUp.HandScore(1) += 100
            Else
                ModVarsSetUp.GameScore(1) -= 100
                ModVarsSetUp.HandScore(1) -= 100
            End If
        End If
        If ModVarsSetUp.DoubleNil(2) = False And ModVarsSetUp.BidMade(2) = 0 Then
            If ModVarsSetUp.Tricks(2) = 0 Then
                ModVarsSetUp.GameScore(2) += 100
                ModVarsSetUp.HandScore(2) += 100
            Else
                ModVarsSetUp.GameScore(2) -= 100
                ModVarsSetUp.HandScore(2) -= 100
            End If
        End If
        If ModVarsSetUp.DoubleNil(4) = False And ModVarsSetUp.BidMade(4) = 0 Then
            If ModVarsSetUp.Tricks(4) = 0 Then
                ModVarsSetUp.GameScore(2) += 100
                ModVarsSetUp.HandScore(2) += 100
            Else
                ModVarsSetUp.GameScore(2) -= 100
                ModVarsSetUp.HandScore(2) -= 100
            End If
        End If

        ' Meeting the bid exactly earns TeamBids times 10. Taking more earns that plus 1 per extra
        ' trick, and falling short loses TeamBids times 10. With TeamBids 5 and TeamTricks 7 the
        ' team gains 50 + 2 = 52; with 5 and 4 it loses 50. The three branches cover every case,
        ' so the labels always end up showing totals that include the nil results above.
        If ModVarsSetUp.TeamBids(1) = ModVarsSetUp.TeamTricks(1) Then
            ModVarsSetUp.GameScore(1) += ModVarsSetUp.TeamBids(1) * 10
            ModVarsSetUp.HandScore(1) += ModVarsSetUp.TeamBids(1) * 10
            LblYourScore.Text = "Game Score: " & ModVarsSetUp.GameScore(1)
            LblYourHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(1)
        ElseIf ModVarsSetUp.TeamTricks(1) > ModVarsSetUp.TeamBids(1) Then
            ModVarsSetUp.GameScore(1) += (ModVarsSetUp.TeamBids(1) * 10) + (ModVarsSetUp.TeamTricks(1) - ModVarsSetUp.TeamBids(1))
            LblYourScore.Text = "Game Score: " & ModVarsSetUp.GameScore(1)
            ModVarsSetUp.HandScore(1) += (ModVarsSetUp.TeamBids(1) * 10) + (ModVarsSetUp.TeamTricks(1) - ModVarsSetUp.TeamBids(1))
            LblYourHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(1)
        ElseIf ModVarsSetUp.TeamTricks(1) < ModVarsSetUp.TeamBids(1) Then
            ModVarsSetUp.GameScore(1) -= ModVarsSetUp.TeamBids(1) * 10
            LblYourScore.Text = "Game Score: " & ModVarsSetUp.GameScore(1)
            ModVarsSetUp.HandScore(1) -= ModVarsSetUp.TeamBids(1) * 10
            LblYourHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(1)
        End If

        ' Team 2 follows the same rules, and its labels are refreshed the same way.
        If ModVarsSetUp.TeamBids(2) = ModVarsSetUp.TeamTricks(2) Then
            ModVarsSetUp.GameScore(2) += ModVarsSetUp.TeamBids(2) * 10
            LblTheirScore.Text = "Game Score " & ModVarsSetUp.GameScore(2)
            ModVarsSetUp.HandScore(2) += ModVarsSetUp.TeamBids(2) * 10
            LblTheirHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(2)
        ElseIf ModVarsSetUp.TeamTricks(2) > ModVarsSetUp.TeamBids(2) Then
            ModVarsSetUp.GameScore(2) += (ModVarsSetUp.TeamBids(2) * 10) + (ModVarsSetUp.TeamTricks(2) - ModVarsSetUp.TeamBids(2))
            LblTheirScore.Text = "Game Score " & ModVarsSetUp.GameScore(2)
            ModVarsSetUp.HandScore(2) += (ModVarsSetUp.TeamBids(2) * 10) + (ModVarsSetUp.TeamTricks(2) - ModVarsSetUp.TeamBids(2))
            LblTheirHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(2)
        ElseIf ModVarsSetUp.TeamTricks(2) < ModVarsSetUp.TeamBids(2) Then
            ModVarsSetUp.GameScore(2) -= ModVarsSetUp.TeamBids(2) * 10
            LblTheirScore.Text = "Game Score " & ModVarsSetUp.GameScore(2)
            ModVarsSetUp.HandScore(2) -= ModVarsSetUp.TeamBids(2) * 10
            LblTheirHandScore.Text = "Hand Score: " & ModVarsSetUp.HandScore(2)
        End If

        'Make sure for game over and a hand has been played.
        If ModVarsSetUp.DoubleNil(2) = False And ModVarsSetUp.DoubleNil(4) = False And _
                ModVarsSetUp.BidMade(2) > 0 And ModVarsSetUp.BidMade(4) > 0 Then
            ' Reached only when neither seat 2 nor seat 4 bid double nil and both bid above zero.
            ' A team 2 GameScore of exactly 0 after this hand's scoring then counts as a player
            ' win: NGWPlayer is incremented and saved through My.Settings before the message box
            ' appears.
            If ModVarsSetUp.GameScore(2) = 0 Then
                My.Settings.NGWPlayer += 1
                My.Settings.Save()
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " congratulations, their team lost that game with a team score of zero.Your win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Better Luck Next Time!")
                ' The branch reads ModMessagMsgBox.Message. 0 clears GameStarted, zeroes both
                ' teams' scores and deals a fresh game, and the Return keeps the later end checks
                ' from running. Any other value closes the form, and End stops the program
                ' immediately.
                If ModMessagMsgBox.Message = 0 Then
                    ModVarsSetUp.GameStarted = False
                    ModVarsSetUp.GameScore(1) = 0
                    ModVarsSetUp.GameScore(2) = 0
                    ModVarsSetUp.HandScore(1) = 0
                    ModVarsSetUp.HandScore(2) = 0
                    DealNewRound()
                    Return
                Else
                    Me.Close()
                    Application.Exit()
                    End
                End If
            End If
        End If
        'This could be done more elegantly, perhaps with state variables, but it works.
        If ModVarsSetUp.DoubleNil(1) = False And ModVarsSetUp.DoubleNil(3) = False And _
                ModVarsSetUp.BidMade(1) > 0 And ModVarsSetUp.BidMade(3) > 0 Then
            ' Mirror of the check above for team 1: with neither seat 1 nor seat 3 on double nil
            ' and both bidding above zero, a team 1 total of 0 records an opponents' win in
            ' NGWOpps.
            If ModVarsSetUp.GameScore(1) = 0 Then
                My.Settings.NGWOpps += 1
                My.Settings.Save()
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " unfortunately, your team lost that game with a score of zero.Their win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Better Luck Next Time!")
                If ModMessagMsgBox.Message = 0 Then
                    ModVarsSetUp.GameStarted = False
                    ModVarsSetUp.GameScore(1) = 0
                    ModVarsSetUp.GameScore(2) = 0
                    ModVarsSetUp.HandScore(1) = 0
                    ModVarsSetUp.HandScore(2) = 0
                    DealNewRound()
                    Return
                Else
                    Me.Close()
                    Application.Exit()
                    End
                End If
            End If
        End If
        ' Team 2 at or below -250 ends the game as a win for the player's side, and team 1 there
        ' as a win for the opponents.
        If ModVarsSetUp.GameScore(2) <= -250 Then
            ' Team 2 is tested before team 1, so if both totals are at or below -250 the game is
            ' recorded as a player win and the team 1 check never runs.
            My.Settings.NGWPlayer += 1
            My.Settings.Save()
            Result = ModMessagMsgBox.MBox(My.Settings.Sname & " their team lost that game with a score lower or equal to - 250.Their loss has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, _
        "Better Luck Next Time!")
            If ModMessagMsgBox.Message = 0 Then
                ModVarsSetUp.GameStarted = False
                ModVarsSetUp.GameScore(1) = 0
                ModVarsSetUp.GameScore(2) = 0
                ModVarsSetUp.HandScore(1) = 0
                ModVarsSetUp.HandScore(2) = 0
                DealNewRound()
                Return
            Else
                Me.Close()
                Application.Exit()
                End
            End If
        End If
        ' These -250 checks come before the 500 checks. With team 1 at -260 and team 2 at 510, one
        ' opponents' win is recorded here and the 500 checks are never reached.
        If ModVarsSetUp.GameScore(1) <= -250 Then
            My.Settings.NGWOpps += 1
            My.Settings.Save()
            Result = ModMessagMsgBox.MBox(My.Settings.Sname & " your team lost that game with a score lower or equal to - 250.Their win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, _
        "Better Luck Next Time!")
            If ModMessagMsgBox.Message = 0 Then
                ModVarsSetUp.GameStarted = False
                ModVarsSetUp.GameScore(1) = 0
                ModVarsSetUp.GameScore(2) = 0
                ModVarsSetUp.HandScore(1) = 0
                ModVarsSetUp.HandScore(2) = 0
                DealNewRound()
                Return
            Else
                Me.Close()
                Application.Exit()
                End
            End If
        End If


        ' Both teams at or above 500 with team 2 strictly ahead gives an opponents' win. For
        ' example, 510 for team 1 against 520 for team 2 ends here. The reverse, 520 against 510,
        ' falls through to the later ElseIf, and equal totals fall through to the tie check.
        If ModVarsSetUp.GameScore(2) >= 500 And ModVarsSetUp.GameScore(1) >= 500 Then
            If ModVarsSetUp.GameScore(2) > ModVarsSetUp.GameScore(1) Then
                My.Settings.NGWOpps += 1
                My.Settings.Save()
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " unfortunately, your team lost that game.Their win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Better Luck Next Time!")
                If ModMessagMsgBox.Message = 0 Then
                    ModVarsSetUp.GameStarted = False
                    ModVarsSetUp.GameScore(1) = 0
                    ModVarsSetUp.GameScore(2) = 0
                    ModVarsSetUp.HandScore(1) = 0
                    ModVarsSetUp.HandScore(2) = 0
                    DealNewRound()
                    Return
                Else
                    Me.Close()
                    Application.Exit()
                    End
                End If
            End If
        End If
        ' Only team 1 at or above 500 gives a player win, with applause played before the message.
        If ModVarsSetUp.GameScore(1) >= 500 And ModVarsSetUp.GameScore(2) < 500 Then
            My.Settings.NGWPlayer += 1
            My.Settings.Save()
            ModVarsSetUp.PlayApplause()
            Result = ModMessagMsgBox.MBox(My.Settings.Sname & " well done, your team won that game.Your win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Congratulations!")
            If ModMessagMsgBox.Message = 0 Then
                ModVarsSetUp.GameStarted = False
                ModVarsSetUp.GameScore(1) = 0
                ModVarsSetUp.GameScore(2) = 0
                ModVarsSetUp.HandScore(1) = 0
                ModVarsSetUp.HandScore(2) = 0
                DealNewRound()
                Return
            Else
                Me.Close()
                Application.Exit()
                End
            End If
        End If
        ' Only team 2 at or above 500 gives an opponents' win.
        If ModVarsSetUp.GameScore(2) >= 500 And ModVarsSetUp.GameScore(1) < 500 Then
            My.Settings.NGWOpps += 1
            My.Settings.Save()
            Result = ModMessagMsgBox.MBox(My.Settings.Sname & " unfortunately, your team lost that game.Their win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Better Luck Next Time!")
            If ModMessagMsgBox.Message = 0 Then
                ModVarsSetUp.GameStarted = False
                ModVarsSetUp.GameScore(1) = 0
                ModVarsSetUp.GameScore(2) = 0
                ModVarsSetUp.HandScore(1) = 0
                ModVarsSetUp.HandScore(2) = 0
                DealNewRound()
                Return
            Else
                Me.Close()
                Application.Exit()
                End
            End If
        End If

        ' Team 2 ahead when both teams are at or above 500 returns or exits at the earlier check,
        ' so only the ElseIf branch can act here. It records a player win when team 1 is ahead;
        ' equal scores go on to the check below.
        If ModVarsSetUp.GameScore(2) >= 500 And ModVarsSetUp.GameScore(1) >= 500 Then
            If ModVarsSetUp.GameScore(2) > ModVarsSetUp.GameScore(1) Then
                My.Settings.NGWOpps += 1
                My.Settings.Save()
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " unfortunately, your team lost that game.Their win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Better Luck Next Time!")
                If ModMessagMsgBox.Message = 0 Then
                    ModVarsSetUp.GameStarted = False
                    ModVarsSetUp.GameScore(1) = 0
                    ModVarsSetUp.GameScore(2) = 0
                    ModVarsSetUp.HandScore(1) = 0
                    ModVarsSetUp.HandScore(2) = 0
                    DealNewRound()
                    Return
                Else
                    Me.Close()
                    Application.Exit()
                    End
                End If
            ElseIf ModVarsSetUp.GameScore(1) > ModVarsSetUp.GameScore(2) Then
                ' For example, team 1 at 530 against team 2 at 510 records the player win here.
                My.Settings.NGWPlayer += 1
                My.Settings.Save()
                ModVarsSetUp.PlayApplause()
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " well done, your team won that game.Your win has been recorded. Do you wish to play another or exit?", "Play", "Exit", "", 1, "Congratulations!")
                If ModMessagMsgBox.Message = 0 Then
                    ModVarsSetUp.GameStarted = False
                    ModVarsSetUp.GameScore(1) = 0
                    ModVarsSetUp.GameScore(2) = 0
                    ModVarsSetUp.HandScore(1) = 0
                    ModVarsSetUp.HandScore(2) = 0
                    DealNewRound()
                    Return
                Else
                    Me.Close()
                    Application.Exit()
                    End
                End If
            End If
        End If

        ' Equal totals at or above 500, such as 510 each, end no game. Nothing is recorded, both
        ' GameScore values are kept, and another hand is dealt.
        If ModVarsSetUp.GameScore(2) >= 500 And ModVarsSetUp.GameScore(1) >= 500 Then
            If ModVarsSetUp.GameScore(2) = ModVarsSetUp.GameScore(1) Then
                ' The answer from this message box is not read; DealNewRound runs whatever the
                ' user picks.
                Result = ModMessagMsgBox.MBox(My.Settings.Sname & " Game not over as both over target but equal, see scores, and another hand will be played", "Right", " ", "", 2, "One More Hand!")
                DealNewRound()
                Return
            End If
        End If

        'NEW ROUND
        Result = ModMessagMsgBox.MBox(My.Settings.Sname & " Game not over, see scores, and next hand will be played", "Right", " ", "", 2, "Game not over.")
        DealNewRound()
    End Sub

End Class
