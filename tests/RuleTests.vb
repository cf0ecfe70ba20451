''' <summary>
''' The rules that the jobs rest on: card values and bowers, the trick's winner, the computer's
''' bid and the checks that choose a computer seat's lead.
''' </summary>
Public Class RuleTests

    Private Shared Sub Played(ParamArray Indexes() As Integer)
        For Each i In Indexes
            Cards(i).Position = ModVariables.CardWhere.TheDeck
            Cards(i).CardPlayed = True
        Next
    End Sub

    <Fact>
    Public Sub InitializeCardsRanksTrumpsAndBowers()
        Trumps = Suits.Hearts
        InitializeCards()
        Assert.Equal({CardValues.RightBower, CardValues.RightBower, CardValues.LeftBower, CardValues.LeftBower}, {Cards(31).Value, Cards(32).Value, Cards(7).Value, Cards(8).Value})
        Assert.Equal(Suits.Hearts, Cards(7).TheSuit)
        Assert.Equal({CardValues.AceTrump, CardValues.NineTrump, CardValues.AceNoTrump}, {Cards(25).Value, Cards(36).Value, Cards(1).Value})
        Assert.Equal(CardValues.JackNoTrump, Cards(19).Value)
        Trumps = Suits.Clubs
        InitializeCards()
        Assert.Equal({CardValues.RightBower, CardValues.LeftBower, CardValues.JackNoTrump}, {Cards(20).Value, Cards(44).Value, Cards(31).Value})
        Assert.Equal({Suits.Clubs, Suits.Hearts}, {Cards(44).TheSuit, Cards(31).TheSuit})
        Trumps = Suits.NoSuit
        InitializeCards()
        Assert.True(Enumerable.Range(1, 48).All(Function(i) Cards(i).Value < CardValues.NineTrump))
        Assert.Equal({Suits.Diamonds, Suits.Hearts}, {Cards(7).TheSuit, Cards(31).TheSuit})
    End Sub

    <Fact>
    Public Sub TheTrickGoesToTheHighestTrumpElseTheHighestCardOfTheSuitLed()
        Gui.Run(Sub()
                    Settings.Speed = 0
                    ' The seat winning the trick after each card, West leading.
                    Dim Trick = Function(Order As Integer()) As Players()
                                    InitializeCards()
                                    Arrange(Function(i) Players.NoPlayer)
                                    PlayerLeading = Players.West : PlayingSecond = Players.North : PlayingThird = Players.East : PlayingFourth = Players.South
                                    Dim Winners As New List(Of Players)
                                    For k = 0 To Order.Length - 1
                                        RunPrivate("PlayTheCard", {Players.West, Players.North, Players.East, Players.South}(k), Order(k), CByte(k + 1))
                                        Winners.Add(PlayerHighestCardPlayed)
                                    Next
                                    Return Winners.ToArray()
                                End Function
                    ' hearts led with spades trumps: nine, ten, the ace of diamonds off the suit, nine of spades
                    Trumps = Suits.Spades
                    Assert.Equal({Players.West, Players.North, Players.North, Players.South}, Trick({35, 33, 1, 47}))
                    ' with hearts trumps the jack of diamonds, the left bower, takes the ace of hearts
                    Trumps = Suits.Hearts
                    Assert.Equal({Players.West, Players.North}, Trick({25, 7}))
                    ' no trumps: queen of clubs, ace of diamonds, king of clubs, nine of clubs
                    Trumps = Suits.NoSuit
                    Assert.Equal({Players.West, Players.West, Players.East, Players.East}, Trick({17, 1, 15, 23}))
                    ' queen of clubs beaten by the king, the ace of diamonds discarded: South, played
                    ' as a computer seat with the other ace of diamonds and the nine of clubs, follows
                    Assert.Equal({Players.West, Players.North, Players.North}, Trick({17, 15, 1}))
                    Cards(2).Position = ModVariables.CardWhere.HandS : Cards(23).Position = ModVariables.CardWhere.HandS
                    RunPrivate("PlayFourthCard", Players.South)
                    Assert.Equal(23, FourthCard)
                End Sub)
    End Sub

    <Fact>
    Public Sub TheComputerBidsFromThePointsOfItsBestSuit()
        Gui.Run(Sub()
                    Trumps = Suits.NoSuit
                    InitializeCards()
                    PlayerBids(1) = 0 : PlayerBids(2) = 0 : PlayerBids(3) = 0 : PlayerBids(4) = 0
                    ' jack, ace and king of diamonds with the jack of hearts: 121 points
                    Arrange(Function(i) If({7, 1, 3, 31}.Contains(i), Players.West, Players.NoPlayer))
                    Assert.Equal(4, RunPrivate("ComputerBid", Players.West))
                    Assert.Equal(Suits.Diamonds, BidSuit(2))
                    ' both jacks with the ace and queen of diamonds: 120 points, with the king too 145
                    Arrange(Function(i) If({7, 8, 1, 5}.Contains(i), Players.West, Players.NoPlayer))
                    Assert.Equal(4, RunPrivate("ComputerBid", Players.West))
                    Arrange(Function(i) If({7, 8, 1, 3, 5}.Contains(i), Players.West, Players.NoPlayer))
                    Assert.Equal(5, RunPrivate("ComputerBid", Players.West))
                    ' jack, ace and nine of each suit: 108 points in every suit, six in no trumps
                    Dim Even = {7, 1, 11, 31, 25, 35, 19, 13, 23, 43, 37, 47}
                    Arrange(Function(i) If(Even.Contains(i), Players.West, Players.NoPlayer))
                    Assert.Equal(6, RunPrivate("ComputerBid", Players.West))
                    Assert.Equal(Suits.NoSuit, BidSuit(2))
                    ' the same hand passes while its partner East holds a bid
                    PlayerBids(4) = 5
                    Assert.Equal(0, RunPrivate("ComputerBid", Players.West))
                    PlayerBids(4) = 0
                End Sub)
    End Sub

    <Fact>
    Public Sub TrumpLeadsWaitUntilEveryHigherTrumpIsPlayed()
        Trumps = Suits.Hearts
        InitializeCards()
        ' West holds the left bower and the ace, king, queen and ten of hearts
        Arrange(Function(i) If({7, 25, 27, 29, 33}.Contains(i), Players.West, Players.NoPlayer))
        Assert.Equal(0, CheckForRightBower(Players.West))
        Assert.False(CheckCanPlayLeftBower(Players.West))
        Assert.Equal(0, CheckPlayAceTrumps(Players.West, Suits.Hearts))
        Played(31, 32)
        Assert.True(CheckCanPlayLeftBower(Players.West))
        Assert.Equal(0, CheckPlayAceTrumps(Players.West, Suits.Hearts))
        Played(7, 8)
        Assert.Equal(25, CheckPlayAceTrumps(Players.West, Suits.Hearts))
        Assert.Equal(0, CheckPlayKingTrumps(Players.West, Suits.Hearts))
        Played(25, 26)
        Assert.Equal(27, CheckPlayKingTrumps(Players.West, Suits.Hearts))
        Assert.Equal(0, CheckPlayQueenTrumps(Players.West, Suits.Hearts))
        Played(27, 28)
        Assert.Equal(29, CheckPlayQueenTrumps(Players.West, Suits.Hearts))
        Assert.Equal(0, CheckPlayTenTrumps(Players.West, Suits.Hearts))
        Played(29, 30)
        Assert.Equal(33, CheckPlayTenTrumps(Players.West, Suits.Hearts))
        Cards(2).Position = ModVariables.CardWhere.HandW
        Assert.Equal(0, CheckPlayAceTrumps(Players.West, Suits.Diamonds))
        Cards(32).Position = ModVariables.CardWhere.HandN
        Assert.Equal(32, CheckForRightBower(Players.North))
    End Sub

    <Fact>
    Public Sub NoTrumpLeadsGoAceKingQueenJackAsEachHigherPairIsPlayed()
        Trumps = Suits.NoSuit
        InitializeCards()
        Arrange(Function(i) If({13, 15, 17, 19}.Contains(i), Players.West, Players.NoPlayer))
        Assert.Equal(13, CanPlayAcesNT(Players.West, Suits.Clubs))
        Assert.Equal(0, CanPlayKingNT(Players.West, Suits.Clubs))
        Played(13, 14)
        Assert.Equal(15, CanPlayKingNT(Players.West, Suits.Clubs))
        Assert.Equal(0, CanPlayQueenNT(Players.West, Suits.Clubs))
        Played(15, 16)
        Assert.Equal(17, CanPlayQueenNT(Players.West, Suits.Clubs))
        Assert.Equal(0, CanPlayJackNT(Players.West, Suits.Clubs))
        Played(17, 18)
        Assert.Equal(19, CanPlayJackNT(Players.West, Suits.Clubs))
    End Sub
End Class
