''' <summary>
''' Holds the shared state of a four-player trick-taking card game and the deck it plays with. The
''' public fields are module-level, so other code reads and writes scores, bids, the trick in
''' progress, the trump suit and the card array directly rather than passing them around.
''' InitializeCards fills Cards(1) to Cards(48) from the current Trumps, so Trumps has to be set
''' before it runs, and it has to run again whenever Trumps changes. PauseIt waits DelayMS
''' milliseconds while the window keeps handling events. The four sound routines play embedded
''' clips, either in the background or blocking until the clip ends.
''' </summary>
Module ModVariables
    ''' <summary>
    ''' All six score, trick and bid fields here are Integer, because a list of names before one As
    ''' clause takes that type; PlayerHasBid and PlayerHasPlayed are likewise both Boolean.
    ''' </summary>
    Public PTeamScores, WTeamScores, PTeamTricks, WTeamTricks, TeamBidW, TeambidP As Integer, _
    PlayerHasBid, PlayerHasPlayed As Boolean, CarryOn As Boolean
    ''' <summary>
    ''' PauseIt reads DelayMS each time it runs, so set it before calling PauseIt. The Players and
    ''' Suits fields on these lines start out as 0, which is not a named member of either enum.
    ''' </summary>
    Public DelayMS As Integer, PlayersTurn As Boolean, PlayingSecond As Players, _
    PlayingThird As Players, PlayingFourth As Players, StartSuit As Suits, SecondSuit As Suits, ThirdSuit As Suits, FourthSuit As Suits
    ''' <summary>
    ''' BidSuit(4) here, and Tricks(4) and PlayerBids(4) on the next line, each have elements 0 to
    ''' 4. A Players value from South (1) to East (4) can index them directly, while NoPlayer (5) is
    ''' past the upper bound and would throw IndexOutOfRangeException. StartCard to Target are all
    ''' Integer under the shared As clause.
    ''' </summary>
    Public PlayerLeading As Players, Dealer As Players, BidSuit(4) As Suits, StartCard, SecondCard, ThirdCard, FourthCard, Target As Integer
    ''' <summary>
    ''' Cards, CardPlayed and TheCards are declared with upper bound 48, which gives 49 slots.
    ''' InitializeCards fills only slots 1 to 48, so slot 0 keeps the structure's default values.
    ''' This module-level CardPlayed array is separate from the CardPlayed field inside each
    ''' CardsInfo, and setting one does not change the other.
    ''' </summary>
    Public Tricks(4) As Integer, PlayerBids(4) As Integer, Cards(48) As CardsInfo, CardPlayed(48) As Boolean
    ''' <summary>
    ''' As a Byte, HandNumber holds 0 to 255. Incrementing it past 255 raises OverflowException
    ''' under VB's default checked integer arithmetic.
    ''' </summary>
    Public HandNumber As Byte
    ''' <summary>
    ''' lngTickStore is a Long so that subtracting it from an unsigned tick count cannot overflow in
    ''' PauseIt.
    ''' </summary>
    Public lngTickStore As Long, GameStarted As Boolean, Trumps As Suits, TheCards(48) As PictureBox, ActionCompleted As Boolean
    Public HighestCardPlayedSoFar As Integer, PlayerHighestCardPlayed As Players, Card As PictureBox

    ''' <summary>
    ''' Values are ordered so that any trump beats any non-trump: the lowest trump, NineTrump at 12,
    ''' is above the highest non-trump, AceNoTrump at 10. Among trumps the left bower (31) beats the
    ''' trump ace (30), and the right bower (35) is highest of all. There is no JackTrump, because
    ''' InitializeCards gives a trump-suit jack RightBower instead. NoValue at -1 is below every
    ''' real card.
    ''' </summary>
    Enum CardValues
        NineNoTrump = 1
        TenNoTrump = 2
        JackNoTrump = 3
        QueenNoTrump = 4
        KingNoTrump = 5
        AceNoTrump = 10
        NineTrump = 12
        TenTrump = 15
        QueenTrump = 20
        KingTrump = 25
        AceTrump = 30
        LeftBower = 31
        RightBower = 35
        NoValue = -1
    End Enum
    ''' <summary>
    ''' Suits start at 1, so a Suits field that has never been set holds 0, which matches no member.
    ''' NoSuit (5) is a real member that InitializeCards tests Trumps against. The same-colour pairs
    ''' are Diamonds/Hearts and Clubs/Spades, and InitializeCards uses these pairs to move a jack
    ''' into the trump suit.
    ''' </summary>
    Enum Suits
        Diamonds = 1
        Clubs = 2
        Hearts = 3
        Spades = 4
        NoSuit = 5
    End Enum
    ''' <summary>
    ''' Ranks keep the plain order Nine &lt; Ten &lt; Jack &lt; Queen &lt; King &lt; Ace and never
    ''' depend on Trumps. CardValues differs: a non-trump jack (3) sits between the ten and the
    ''' queen, and trump jacks jump to the top.
    ''' </summary>
    Enum Ranks
        Nine = 1
        Ten = 2
        Jack = 3
        Queen = 4
        King = 5
        Ace = 6
    End Enum
    ''' <summary>
    ''' NoPlayer (5) falls outside the 1 to 4 range that indexes the per-player arrays declared
    ''' above.
    ''' </summary>
    Enum Players
        South = 1
        West = 2
        North = 3
        East = 4
        NoPlayer = 5
    End Enum
    ''' <summary>
    ''' HandS to HandE share the numbers 1 to 4 with South to East in Players, so converting between
    ''' the two enums by integer value maps a player to the matching hand. TheDeck (5) lines up with
    ''' NoPlayer.
    ''' </summary>
    Enum CardWhere
        HandS = 1
        HandW = 2
        HandN = 3
        HandE = 4
        TheDeck = 5
    End Enum
    ''' <summary>
    ''' Holds one card's data. InitializeCards sets CardImage, TheSuit, Value, DisplayName and Rank
    ''' but never Position or the CardPlayed field, so those two keep whatever values they had
    ''' before a re-initialization. Because this is a structure, each Cards(n) is stored in the
    ''' array itself, which lets With Cards(n) change its fields in place.
    ''' </summary>
    Structure CardsInfo
        Dim Position As CardWhere, TheSuit As Suits, DisplayName As String
        Dim CardImage As Image, Value As CardValues, CardPlayed As Boolean, Rank As Ranks
    End Structure

    ''' <summary>
    ''' Builds the 48-card deck from the current Trumps. Slots 1–12 are diamonds, 13–24 clubs, 25–36
    ''' hearts and 37–48 spades. Each suit holds two copies each of Ace, King, Queen, Jack, Ten and
    ''' Nine in that order. Both copies share a DisplayName, so only the index tells them apart.
    ''' Calling it again overwrites every field it sets, which is how a new trump choice takes
    ''' effect.
    ''' </summary>
    Sub InitializeCards()

        With Cards(1)
            .CardImage = My.Resources.DA1
            .TheSuit = Suits.Diamonds
            ' With Trumps = Diamonds this card gets AceTrump (30). With any other Trumps,
            ' including NoSuit and an unset 0, it gets AceNoTrump (10). Every non-jack card
            ' follows this same pattern for its own suit and rank.
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Diamonds"
            .Rank = Ranks.Ace
        End With
        With Cards(2)
            .CardImage = My.Resources.DA
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Diamonds"
            .Rank = Ranks.Ace
        End With
        With Cards(3)
            .CardImage = My.Resources.DK1
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Diamonds"
            .Rank = Ranks.King
        End With
        With Cards(4)
            .CardImage = My.Resources.DK
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Diamonds"
            .Rank = Ranks.King
        End With
        With Cards(5)
            .CardImage = My.Resources.DQ1
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Diamonds"
            .Rank = Ranks.Queen
        End With
        With Cards(6)
            .CardImage = My.Resources.DQ
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Diamonds"
            .Rank = Ranks.Queen
        End With
        'Jack have two suits
        With Cards(7)
            .CardImage = My.Resources.DJ1
            ' Jacks alone can change suit. With Trumps = Diamonds this card is the right bower
            ' (35). With Trumps = Hearts, the other red suit, it becomes the left bower (31) and
            ' TheSuit is set to Hearts, so any suit check counts it as trump. With any other
            ' Trumps it stays a diamond worth JackNoTrump (3), since the NoSuit branch and the
            ' final Else assign the same values.
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Diamonds
            Else
                If Trumps = Suits.Hearts Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Hearts
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Diamonds
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Diamonds
                    End If
                End If
            End If

            .DisplayName = "Jack of Diamonds"
            .Rank = Ranks.Jack
        End With
        With Cards(8)
            .CardImage = My.Resources.DJ
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Diamonds
            Else
                If Trumps = Suits.Hearts Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Hearts
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Diamonds
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Diamonds
                    End If
                End If
            End If
            .DisplayName = "Jack of Diamonds"
            .Rank = Ranks.Jack
        End With
        With Cards(9)
            .CardImage = My.Resources.D101
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Diamonds"
            .Rank = Ranks.Ten
        End With
        With Cards(10)
            .CardImage = My.Resources.D10
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Diamonds"
            .Rank = Ranks.Ten
        End With
        With Cards(11)
            .CardImage = My.Resources.D91
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Diamonds"
            .Rank = Ranks.Nine
        End With
        With Cards(12)
            .CardImage = My.Resources.D9
            .TheSuit = Suits.Diamonds
            If Trumps = Suits.Diamonds Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Diamonds"
            .Rank = Ranks.Nine
        End With
        With Cards(13)
            .CardImage = My.Resources.CA1
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Clubs"
            .Rank = Ranks.Ace
        End With
        With Cards(14)
            .CardImage = My.Resources.CA
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Clubs"
            .Rank = Ranks.Ace
        End With
        With Cards(15)
            .CardImage = My.Resources.CK1
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Clubs"
            .Rank = Ranks.King
        End With
        With Cards(16)
            .CardImage = My.Resources.CK
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Clubs"
            .Rank = Ranks.King
        End With
        With Cards(17)
            .CardImage = My.Resources.CQ1
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Clubs"
            .Rank = Ranks.Queen
        End With
        With Cards(18)
            .CardImage = My.Resources.CQ
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Clubs"
            .Rank = Ranks.Queen
        End With
        With Cards(19)
            .CardImage = My.Resources.CJ
            ' Clubs jacks pair with Spades. Trumps = Clubs gives RightBower (35) in Clubs, Trumps
            ' = Spades gives LeftBower (31) with TheSuit Spades, and any other Trumps leaves
            ' JackNoTrump (3) in Clubs.
            If Trumps = Suits.Clubs Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Clubs
            Else
                If Trumps = Suits.Spades Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Spades
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Clubs
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Clubs
                    End If
                End If
            End If
            .DisplayName = "Jack of Clubs"
            .Rank = Ranks.Jack
        End With
        With Cards(20)
            .CardImage = My.Resources.CJ1
            If Trumps = Suits.Clubs Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Clubs
            Else
                If Trumps = Suits.Spades Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Spades
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Clubs
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Clubs
                    End If
                End If
            End If
            .DisplayName = "Jack of Clubs"
            .Rank = Ranks.Jack
        End With
        With Cards(21)
            .CardImage = My.Resources.C101
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Clubs"
            .Rank = Ranks.Ten
        End With
        With Cards(22)
            .CardImage = My.Resources.C10
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Clubs"
            .Rank = Ranks.Ten
        End With
        With Cards(23)
            .CardImage = My.Resources.C91
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Clubs"
            .Rank = Ranks.Nine
        End With
        With Cards(24)
            .CardImage = My.Resources.C9
            .TheSuit = Suits.Clubs
            If Trumps = Suits.Clubs Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Clubs"
            .Rank = Ranks.Nine
        End With
        With Cards(25)
            .CardImage = My.Resources.HA1
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Hearts"
            .Rank = Ranks.Ace
        End With
        With Cards(26)
            .CardImage = My.Resources.HA
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Hearts"
            .Rank = Ranks.Ace
        End With
        With Cards(27)
            .CardImage = My.Resources.HK1
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If

            .DisplayName = "King of Hearts"
            .Rank = Ranks.King
        End With
        With Cards(28)
            .CardImage = My.Resources.HK
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Hearts"
            .Rank = Ranks.King
        End With
        With Cards(29)
            .CardImage = My.Resources.HQ1
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Hearts"
            .Rank = Ranks.Queen
        End With
        With Cards(30)
            .CardImage = My.Resources.HQ
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Hearts"
            .Rank = Ranks.Queen
        End With
        With Cards(31)
            .CardImage = My.Resources.HJ
            ' Hearts jacks mirror the diamond jacks: trump Hearts makes them the right bower, and
            ' trump Diamonds moves them into Diamonds as the left bower. For example, Trumps =
            ' Diamonds sets Cards(7) and Cards(8) to 35 and Cards(31) and Cards(32) to 31, and all
            ' four report TheSuit Diamonds.
            If Trumps = Suits.Hearts Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Hearts
            Else
                If Trumps = Suits.Diamonds Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Diamonds
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Hearts
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Hearts
                    End If
                End If
            End If
            .DisplayName = "Jack of Hearts"
            .Rank = Ranks.Jack
        End With
        With Cards(32)
            .CardImage = My.Resources.HJ
            If Trumps = Suits.Hearts Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Hearts
            Else
                If Trumps = Suits.Diamonds Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Diamonds
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Hearts
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Hearts
                    End If
                End If
            End If
            .DisplayName = "Jack of Hearts"
            .Rank = Ranks.Jack
        End With
        With Cards(33)
            .CardImage = My.Resources.H101
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Hearts"
            .Rank = Ranks.Ten
        End With
        With Cards(34)
            .CardImage = My.Resources.H10
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Hearts"
            .Rank = Ranks.Ten
        End With
        With Cards(35)
            .CardImage = My.Resources.H91
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Hearts"
            .Rank = Ranks.Nine
        End With
        With Cards(36)
            .CardImage = My.Resources.H9
            .TheSuit = Suits.Hearts
            If Trumps = Suits.Hearts Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Hearts"
            .Rank = Ranks.Nine
        End With
        With Cards(37)
            .CardImage = My.Resources.SA1
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Spades"
            .Rank = Ranks.Ace
        End With
        With Cards(38)
            .CardImage = My.Resources.SA
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.AceTrump
            Else
                .Value = CardValues.AceNoTrump
            End If
            .DisplayName = "Ace of Spades"
            .Rank = Ranks.Ace
        End With
        With Cards(39)
            .CardImage = My.Resources.SK1
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Spades"
            .Rank = Ranks.King
        End With
        With Cards(40)
            .CardImage = My.Resources.SK
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.KingTrump
            Else
                .Value = CardValues.KingNoTrump
            End If
            .DisplayName = "King of Spades"
            .Rank = Ranks.King
        End With
        With Cards(41)
            .CardImage = My.Resources.SQ1
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Spades"
            .Rank = Ranks.Queen
        End With
        With Cards(42)
            .CardImage = My.Resources.SQ
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.QueenTrump
            Else
                .Value = CardValues.QueenNoTrump
            End If
            .DisplayName = "Queen of Spades"
            .Rank = Ranks.Queen
        End With
        With Cards(43)
            .CardImage = My.Resources.SJ1
            ' Spades jacks pair with Clubs. Trump Spades gives the right bower, trump Clubs moves
            ' them into Clubs as the left bower, and any other Trumps keeps JackNoTrump in Spades.
            If Trumps = Suits.Spades Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Spades
            Else
                If Trumps = Suits.Clubs Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Clubs
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Spades
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Spades
                    End If
                End If
            End If
            .DisplayName = "Jack of Spades"
            .Rank = Ranks.Jack
        End With
        With Cards(44)
            .CardImage = My.Resources.SJ1
            If Trumps = Suits.Spades Then
                .Value = CardValues.RightBower
                .TheSuit = Suits.Spades
            Else
                If Trumps = Suits.Clubs Then
                    .Value = CardValues.LeftBower
                    .TheSuit = Suits.Clubs
                Else
                    If Trumps = Suits.NoSuit Then
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Spades
                    Else
                        .Value = CardValues.JackNoTrump
                        .TheSuit = Suits.Spades
                    End If
                End If
            End If
            .DisplayName = "Jack of Spades"
            .Rank = Ranks.Jack
        End With
        With Cards(45)
            .CardImage = My.Resources.S101
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Spades"
            .Rank = Ranks.Ten
        End With
        With Cards(46)
            .CardImage = My.Resources.S10
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.TenTrump
            Else
                .Value = CardValues.TenNoTrump
            End If
            .DisplayName = "Ten of Spades"
            .Rank = Ranks.Ten
        End With
        With Cards(47)
            .CardImage = My.Resources.S91
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Spades"
            .Rank = Ranks.Nine
        End With
        ' This is the last slot filled. With the 47 before it, the deck holds exactly two cards of
        ' each of the 24 suit and rank pairs.
        With Cards(48)
            .CardImage = My.Resources.S9
            .TheSuit = Suits.Spades
            If Trumps = Suits.Spades Then
                .Value = CardValues.NineTrump
            Else
                .Value = CardValues.NineNoTrump
            End If
            .DisplayName = "Nine of Spades"
            .Rank = Ranks.Nine
        End With
    End Sub
    ''' <summary>
    ''' Blocks the caller for DelayMS milliseconds without freezing the window. It records the start
    ''' tick, then loops, calling DoEvents on each pass so paint and input messages are still
    ''' handled. Because those events run inside the wait, event handlers can execute before PauseIt
    ''' returns.
    ''' </summary>
    Sub PauseIt()

        ' The start time is kept in the module field rather than a local. If an event handler run
        ' by DoEvents calls PauseIt again, it replaces the start time that the outer loop measures
        ' from.
        lngTickStore = GetTickCount
        ' The condition is tested before the first pass, so a DelayMS of zero or less returns at
        ' once without calling DoEvents. For example, a start of 1000 with DelayMS 500 loops until
        ' the tick count reaches 1500. The time passed is taken modulo 2^32, so it stays right
        ' when the tick count wraps to 0 after 49.7 days.
        Do Until ((GetTickCount - lngTickStore) And &HFFFFFFFFL) >= DelayMS
            ' DoEvents processes queued window messages; without it the form would not repaint or
            ' respond to input for the whole delay.
            My.Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Windows API call that returns the milliseconds since system start as a 32-bit unsigned
    ''' value. It is declared Private, so only this module can call it.
    ''' </summary>
    Private Declare Function GetTickCount Lib "kernel32" () As UInteger

    Sub CardSndSlow()
        ' Background mode starts the clip and returns at once, so the caller carries on while the
        ' clip plays.
        My.Computer.Audio.Play(My.Resources.CardDeal1, AudioPlayMode.Background)
    End Sub
    Sub PlayCardSound()
        ' WaitToComplete blocks the calling thread until the clip ends. Unlike PauseIt, it runs no
        ' DoEvents meanwhile, so the window neither repaints nor takes input during the sound.
        My.Computer.Audio.Play(My.Resources.playcard, AudioPlayMode.WaitToComplete)
    End Sub
    Sub PlayShuffle()
        ' This blocks until the clip finishes, the same way PlayCardSound does.
        My.Computer.Audio.Play(My.Resources.shuffle, AudioPlayMode.WaitToComplete)
    End Sub
    Sub PlayBeep()
        ' This also blocks until the clip finishes, so the caller resumes only after the full
        ' sound has played.
        My.Computer.Audio.Play(My.Resources.ringout, AudioPlayMode.WaitToComplete)
    End Sub
End Module
