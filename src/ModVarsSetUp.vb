''' <summary>
''' The deck, the game state shared by the parts of Table, and the helpers they call.
''' </summary>
Module ModVarsSetUp

    ' South, the person, is 1. BidMade, Tricks, DoubleNil and PlayingToLose are indexed by these.
    Public Enum Players
        NoPlayer = 0
        South = 1
        West = 2
        North = 3
        East = 4
    End Enum

    ' A hand position has the number of the seat that holds it.
    Public Enum Where
        Deck = 0
        SouthPos = 1
        WestPos = 2
        NorthPos = 3
        EastPos = 4
    End Enum

    Public Enum Teams
        Us = 1
        Them = 2
    End Enum

    Public Enum Suits
        NoSuit = 0
        Diamonds = 1
        Clubs = 2
        Hearts = 3
        Spades = 4
    End Enum

    ' Rank order. Both jokers are spades.
    Public Enum CardValues
        Two = 2
        Three
        Four
        Five
        Six
        Seven
        Eight
        Nine
        Ten
        Jack
        Queen
        King
        Ace
        LittleJoker
        BigJoker
    End Enum

    Public Structure PlayingCard
        Public Position As Where
        Public Suit As Suits
        Public Value As CardValues
        Public CardImage As Image
        Public DisplayName As String
        Public CardPlayed As Boolean
    End Structure

    ' Indexes 1 to 52: 1-12 diamonds three to ace, 13-25 clubs two to ace, 26-37 hearts three
    ' to ace, 38-49 spades two to king, 50 the ace of spades, 51 the little joker, 52 the big
    ' joker. Cds holds the picture of each card, and Card is the one MakingCards is building.
    Public Cards(52) As PlayingCard
    Public Cds(52) As PictureBox
    Public Card As PictureBox

    ' The cards of the trick in the order played, and their suits.
    Public StartCard, SecondCard, ThirdCard, LastCard As Integer
    Public StartSuit, SecondSuit, ThirdSuit, FourthSuit As Suits
    Public PlayingFirst, PlayingSecond, PlayingThird, PlayingFourth, Dealer As Players

    Public BidMade(4), Tricks(4) As Integer
    Public DoubleNil(4), PlayingToLose(4) As Boolean
    Public GameScore(2), HandScore(2), TeamBids(2), TeamTricks(2) As Integer

    Public RoundNumber As Integer
    Public GameStarted, DoneBidding, PlayerHasBid, ContinuePlay, CardPlayed, CardValidated As Boolean
    ' Milliseconds PauseIt waits.
    Public DelayMS As Integer

    ''' <summary>
    ''' Gives every card its suit, value, face and name.
    ''' </summary>
    Public Sub SetItUp()
        Dim Index As Integer = 0
        SetSuit(Index, Suits.Diamonds, "D", CardValues.Three)
        SetSuit(Index, Suits.Clubs, "C", CardValues.Two)
        SetSuit(Index, Suits.Hearts, "H", CardValues.Three)
        SetSuit(Index, Suits.Spades, "S", CardValues.Two)
        SetCard(51, Suits.Spades, CardValues.LittleJoker, My.Resources.LittleJoker, "Little Joker")
        SetCard(52, Suits.Spades, CardValues.BigJoker, My.Resources.BigJoker, "Big Joker")
    End Sub

    Private Sub SetSuit(ByRef Index As Integer, ByVal Suit As Suits, ByVal Letter As String, ByVal Lowest As CardValues)
        For Value As CardValues = Lowest To CardValues.Ace
            ' The faces are named by suit letter and rank: D3, C10, HJ, SA.
            Dim Rank As String = If(Value <= CardValues.Ten, CStr(CInt(Value)), Value.ToString().Substring(0, 1))
            Index += 1
            SetCard(Index, Suit, Value, My.Resources.ResourceManager.GetObject(Letter & Rank), Value.ToString() & " of " & Suit.ToString())
        Next
    End Sub

    Private Sub SetCard(ByVal Index As Integer, ByVal Suit As Suits, ByVal Value As CardValues, ByVal Face As Image, ByVal Name As String)
        Cards(Index).Suit = Suit
        Cards(Index).Value = Value
        Cards(Index).CardImage = Face
        Cards(Index).DisplayName = Name
    End Sub

    ''' <summary>
    ''' A card drawn at random from those still in the deck, 0 when the deck is empty.
    ''' </summary>
    Public Function GetSingleCard() As Integer
        Dim InDeck As New List(Of Integer)
        For I As Integer = 1 To 52
            If Cards(I).Position = Where.Deck Then InDeck.Add(I)
        Next
        If InDeck.Count = 0 Then Return 0
        Return InDeck(Int(Rnd() * InDeck.Count))
    End Function

    ''' <summary>
    ''' Waits DelayMS milliseconds while the form keeps handling its events.
    ''' </summary>
    Public Sub PauseIt()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop While Watch.ElapsedMilliseconds < DelayMS
    End Sub

    ''' <summary>
    ''' Adds Text as a new line of the table's status area and scrolls to it.
    ''' </summary>
    Public Sub UpdateStatus(ByVal Text As String, ByVal n As Integer)
        With Table.StatusArea
            If .TextLength > 0 Then .AppendText(vbLf)
            .AppendText(Text)
            .ScrollToCaret()
        End With
    End Sub

    Public Sub PlayDealSound()
        My.Computer.Audio.Play(My.Resources.CardDeal1, AudioPlayMode.Background)
    End Sub

    Public Sub PlayShuffle()
        My.Computer.Audio.Play(My.Resources.CardsShuffle1, AudioPlayMode.Background)
    End Sub

    Public Sub PlayBeep()
        My.Computer.Audio.Play(My.Resources.BEEP1A, AudioPlayMode.Background)
    End Sub

    Public Sub CardSndSlow()
        My.Computer.Audio.Play(My.Resources.playcard1, AudioPlayMode.Background)
    End Sub

    Public Sub PlayApplause()
        My.Computer.Audio.Play(My.Resources.SoundApplauseSoft, AudioPlayMode.Background)
    End Sub

    Public Function HasStartSuit(ByVal Who As Players) As Boolean
        Return LowestCardSuit(Who, StartSuit) > 0
    End Function

    ''' <summary>
    ''' True when Who holds a card of StartSuit higher than the card led.
    ''' </summary>
    Public Function BeatStartCard(ByVal Who As Players) As Boolean
        Dim TheCard As Integer = GetHighestCardHandSuit(Who, StartSuit)
        Return TheCard > 0 AndAlso Cards(TheCard).Value > Cards(StartCard).Value
    End Function

    ' Within a suit the card numbers run in rank order, so the first card held from either end
    ' is the lowest or the highest.
    Public Function LowestCardSuit(ByVal Who As Players, ByVal Suit As Suits) As Integer
        For I As Integer = 1 To 52
            If Cards(I).Position = Who And Cards(I).Suit = Suit Then Return I
        Next
        Return 0
    End Function

    Public Function GetHighestCardHandSuit(ByVal Who As Players, ByVal Suit As Suits) As Integer
        For I As Integer = 52 To 1 Step -1
            If Cards(I).Position = Who And Cards(I).Suit = Suit Then Return I
        Next
        Return 0
    End Function

    Public Function GetLowestCardHand(ByVal Who As Players) As Integer
        Return EndCardHand(Who, False)
    End Function

    Public Function GetHighestCardHand(ByVal Who As Players) As Integer
        Return EndCardHand(Who, True)
    End Function

    ''' <summary>
    ''' Who's lowest or highest card, leaving the spades while Who holds another suit; 0 for an
    ''' empty hand.
    ''' </summary>
    Private Function EndCardHand(ByVal Who As Players, ByVal Highest As Boolean) As Integer
        Dim Best As Integer = 0
        For I As Integer = 1 To 52
            If Cards(I).Position = Who Then
                If Best = 0 Then
                    Best = I
                ElseIf (Cards(I).Suit = Suits.Spades) <> (Cards(Best).Suit = Suits.Spades) Then
                    If Cards(Best).Suit = Suits.Spades Then Best = I
                ElseIf Cards(I).Value <> Cards(Best).Value And (Cards(I).Value > Cards(Best).Value) = Highest Then
                    Best = I
                End If
            End If
        Next
        Return Best
    End Function

    ''' <summary>
    ''' A card that is the only one of its suit in Who's hand, spades left aside; 0 if none.
    ''' </summary>
    Public Function PlaySoleCardSuit(ByVal Who As Players) As Integer
        For Suit As Suits = Suits.Diamonds To Suits.Hearts
            Dim Lowest As Integer = LowestCardSuit(Who, Suit)
            If Lowest > 0 And Lowest = GetHighestCardHandSuit(Who, Suit) Then Return Lowest
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Any card still in Who's hand; 0 if none.
    ''' </summary>
    Public Function FailSafe(ByVal Who As Players) As Integer
        For I As Integer = 1 To 52
            If Cards(I).Position = Who Then Return I
        Next
        Return 0
    End Function

    ''' <summary>
    ''' South plays with North, West with East.
    ''' </summary>
    Public Function GetPartner(ByVal Who As Players) As Players
        Return CType((Who + 1) Mod 4 + 1, Players)
    End Function

    ''' <summary>
    ''' The seat whose card is winning the trick so far. The fourth seat has not played yet when
    ''' this is asked, and the third seat has played only when it holds a card fewer than the
    ''' fourth, so the slots they have not played over, which still hold the previous trick, are
    ''' left out while Table's GetTrickWinner decides.
    ''' </summary>
    Public Function GetCardWinning() As Players
        Dim KeepThird As Integer = ThirdCard, KeepLast As Integer = LastCard
        If CardsInHand(PlayingThird) >= CardsInHand(PlayingFourth) Then ThirdCard = 0
        LastCard = 0
        GetCardWinning = Table.GetTrickWinner()
        ThirdCard = KeepThird
        LastCard = KeepLast
    End Function

    Private Function CardsInHand(ByVal Who As Players) As Integer
        Dim Count As Integer = 0
        For I As Integer = 1 To 52
            If Cards(I).Position = Who Then Count += 1
        Next
        Return Count
    End Function

End Module
