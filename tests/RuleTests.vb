''' <summary>
''' The rules the jobs rest on, on hands and tricks the tests lay out.
''' </summary>
Public Class RuleTests

    ' Card numbers: 1-12 diamonds three to ace, 13-25 clubs two to ace, 26-37 hearts three to ace,
    ' 38-49 spades two to king, 50 the ace of spades, 51 the little joker, 52 the big joker.
    Private Shared Sub Give(ByVal Who As Players, ParamArray Hand() As Integer)
        For Each i As Integer In Hand
            Cards(i).Position = Who
        Next
    End Sub

    Private Shared Sub ClearHands()
        SetItUp()
        For i As Integer = 1 To 52
            Cards(i).Position = Where.Deck
            Cards(i).CardPlayed = False
        Next
        For Seat As Integer = 1 To 4
            BidMade(Seat) = 0
            DoubleNil(Seat) = False
            PlayingToLose(Seat) = False
        Next
    End Sub

    <Fact>
    Public Sub TheDeckHasFiftyTwoCardsWithJokersAsTopSpades()
        SetItUp()
        Assert.Equal(52, Enumerable.Range(1, 52).Select(Function(i) Cards(i).DisplayName).Distinct().Count())
        Assert.Equal({"Three of Diamonds", "Ace of Diamonds", "Two of Clubs", "Ace of Clubs", "Three of Hearts", "Ace of Hearts", "Two of Spades", "King of Spades", "Ace of Spades", "Little Joker", "Big Joker"},
                     {1, 12, 13, 25, 26, 37, 38, 49, 50, 51, 52}.Select(Function(i) Cards(i).DisplayName))
        Assert.All({51, 52}, Sub(i) Assert.Equal(Suits.Spades, Cards(i).Suit))
        Assert.True(Cards(52).Value > Cards(51).Value And Cards(51).Value > Cards(50).Value)
        Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.NotNull(Cards(i).CardImage))
    End Sub

    ''' <summary>
    ''' The worked bid of ComputerBid's comment, the nil rule both ways, and the double nil kept
    ''' only with a bid of two or less.
    ''' </summary>
    <Fact>
    Public Sub ComputerBids()
        Using P As New Person()
            ClearHands()
            ' Both jokers, the ace of spades with four spades, ace and king of hearts, one diamond.
            Give(Players.West, 52, 51, 50, 38, 37, 36, 26, 1, 13, 14, 15, 16, 17)
            Person.Run("ComputerBid", Players.West)
            Assert.Equal(8, BidMade(Players.West))
            Assert.False(DoubleNil(Players.West))

            ' Nothing above a four: nil, played to lose.
            ClearHands()
            Give(Players.North, 1, 2, 13, 14, 15, 26, 27, 38, 39, 40)
            Person.Run("ComputerBid", Players.North)
            Assert.Equal(0, BidMade(Players.North))
            Assert.True(PlayingToLose(Players.North))
            ' A five makes it a bid of one instead.
            ClearHands()
            Give(Players.North, 1, 2, 13, 14, 15, 26, 27, 38, 39, 40, 3)
            Person.Run("ComputerBid", Players.North)
            Assert.Equal(1, BidMade(Players.North))
            Assert.False(PlayingToLose(Players.North))

            ' The other three bid 13: East goes double nil, bidding 0, on a small hand worth 1,
            ' not on a big one.
            ClearHands()
            BidMade(Players.South) = 5
            BidMade(Players.West) = 4
            BidMade(Players.North) = 4
            Give(Players.East, 1, 2, 3, 12, 38, 39, 40, 41, 42, 43, 44, 45, 46)
            Person.Run("ComputerBid", Players.East)
            Assert.True(DoubleNil(Players.East))
            Assert.Equal(0, BidMade(Players.East))
            Give(Players.East, 52, 51, 50, 25, 12)
            Person.Run("ComputerBid", Players.East)
            Assert.False(DoubleNil(Players.East))
        End Using
    End Sub

    Private Shared Sub LayTrick(ByVal Led As Players, ByVal First As Integer, ByVal Second As Integer, ByVal Third As Integer, ByVal Fourth As Integer)
        PlayingFirst = Led
        PlayingSecond = CType(Led Mod 4 + 1, Players)
        PlayingThird = CType(PlayingSecond Mod 4 + 1, Players)
        PlayingFourth = CType(PlayingThird Mod 4 + 1, Players)
        StartCard = First
        SecondCard = Second
        ThirdCard = Third
        LastCard = Fourth
        StartSuit = Cards(First).Suit
    End Sub

    <Fact>
    Public Sub ANilSeatLastToPlayOnSpadesLedKeepsItsHighSpade()
        Using P As New Person()
            P.OpenTable()
            ClearHands()
            ' South leads the eight of spades, West plays the ten and North the five. East, on
            ' nil, holds the seven and the king of spades and cannot go under all three.
            Give(Players.East, 43, 49, 1)
            LayTrick(Players.South, 44, 46, 41, 0)
            Person.Run("FourthPlayingNil", Players.East)
            Assert.Equal(43, LastCard)
        End Using
    End Sub

    <Fact>
    Public Sub TrickWinnerJokersThenTheAceOfSpadesThenSpadesThenTheSuitLed()
        SetItUp()
        ' West leads the seven of hearts, North the ace, East trumps with the four of spades, South
        ' discards the ace of diamonds.
        LayTrick(Players.West, 30, 37, 40, 12)
        Assert.Equal(Players.East, Table.GetTrickWinner())
        LayTrick(Players.West, 30, 37, 40, 51)
        Assert.Equal(Players.South, Table.GetTrickWinner())
        LayTrick(Players.West, 30, 37, 12, 31)
        Assert.Equal(Players.North, Table.GetTrickWinner())
        LayTrick(Players.North, 49, 50, 38, 48)
        Assert.Equal(Players.East, Table.GetTrickWinner())
        LayTrick(Players.North, 12, 11, 2, 25)
        Assert.Equal(Players.North, Table.GetTrickWinner())
    End Sub

    ''' <summary>
    ''' The slots still hold the last trick's jokers where this trick has not reached them.
    ''' </summary>
    <Fact>
    Public Sub CardWinningCountsOnlyTheCardsOfThisTrick()
        ClearHands()
        ' Eleven cards left to West and North, who have played; twelve to East and South.
        Give(Players.West, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 13)
        Give(Players.North, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24)
        Give(Players.East, 27, 28, 29, 32, 33, 34, 35, 36, 41, 42, 43, 44)
        Give(Players.South, 45, 46, 47, 48, 49, 39, 38, 1, 12, 25, 26, 31)
        LayTrick(Players.West, 30, 37, 51, 52)
        Assert.Equal(Players.North, GetCardWinning())
        Assert.Equal({30, 37, 51, 52}, {StartCard, SecondCard, ThirdCard, LastCard})
        ' East trumps with the four of spades and now holds eleven.
        Cards(27).Position = Where.Deck
        ThirdCard = 40
        Assert.Equal(Players.East, GetCardWinning())
    End Sub

    <Fact>
    Public Sub HandHelpersKeepSpadesBackAndFindWhatTheCallersAskFor()
        ClearHands()
        Assert.Equal(0, GetLowestCardHand(Players.West))
        Give(Players.West, 38, 28, 1, 50, 36)
        Assert.Equal(1, GetLowestCardHand(Players.West))
        Assert.Equal(36, GetHighestCardHand(Players.West))
        Assert.Equal(1, PlaySoleCardSuit(Players.West))
        Give(Players.West, 5)
        Assert.Equal(0, PlaySoleCardSuit(Players.West))
        Give(Players.West, 13)
        Assert.Equal(13, PlaySoleCardSuit(Players.West))
        Assert.Equal({1, 5}, {LowestCardSuit(Players.West, Suits.Diamonds), GetHighestCardHandSuit(Players.West, Suits.Diamonds)})
        Assert.Equal(0, GetHighestCardHandSuit(Players.East, Suits.Clubs))

        ' A lone spade is not a sole card to lead.
        ClearHands()
        Give(Players.West, 1, 5, 50)
        Assert.Equal(0, PlaySoleCardSuit(Players.West))

        ' With only spades left the spades are played.
        ClearHands()
        Give(Players.North, 51, 40)
        Assert.Equal(40, GetLowestCardHand(Players.North))
        Assert.Equal(51, GetHighestCardHand(Players.North))
        Assert.Equal(40, FailSafe(Players.North))
        Assert.Equal(0, FailSafe(Players.East))

        ' Following and beating the card led.
        StartCard = 30
        StartSuit = Suits.Hearts
        Give(Players.East, 29, 12)
        Assert.True(HasStartSuit(Players.East))
        Assert.False(BeatStartCard(Players.East))
        Give(Players.East, 31)
        Assert.True(BeatStartCard(Players.East))
        Assert.False(HasStartSuit(Players.North))

        Assert.Equal({Players.North, Players.East, Players.South, Players.West},
                     {GetPartner(Players.South), GetPartner(Players.West), GetPartner(Players.North), GetPartner(Players.East)})
    End Sub

    <Fact>
    Public Sub ASingleCardIsDrawnOnlyFromTheDeck()
        ClearHands()
        Give(Players.South, Enumerable.Range(1, 49).ToArray())
        For Draw As Integer = 1 To 30
            Assert.Contains(GetSingleCard(), {50, 51, 52})
        Next
        Give(Players.South, 50, 51, 52)
        Assert.Equal(0, GetSingleCard())
    End Sub

End Class
