' Lays out South's hand in suit order with the trump Jack last in its suit, moves single dealt
' cards from the table centre into each hand, and picks the third card of a trick for a bot. Each
' sort routine makes several passes over Cards from index 48 down to 1. Each pass places the
' matching South cards left to right at y 429, starting at x 110 and stepping 30 pixels. The
' MoveCard routines take an index from GetSingleCard, set its Position, and show it at the centre
' and then at the hand before calling SortHand. PlayThirdCard reads trick state set by the earlier
' plays (StartSuit, SecondSuit, SecondCard, Trumps). It uses FirstBeatsSecond and
' GetCardBeatPrevious to choose a card, then stores ThirdCard and ThirdSuit before handing them to
' PlayTheCard.
Partial Public Class Table
    Inherits Form

    ''' <summary>
    ''' Five passes share one running LocX, so each group starts where the last ended. With two
    ''' Diamonds, the Diamond Jack and one Club, the Jack lands at x 170 and the Club at x 200.
    ''' </summary>
    Private Sub SortHandSDiamondsTrumps()
        ' trumps are Diamonds
        ' ok, here the sort order is: Diamonds (without the Jack),
        ' Diamonds, Jack, Clubs, Hearts, Spades
        Dim X As Int32
        ' Left edge of the first card; every placed card pushes the next one 30 pixels right so
        ' the cards overlap.
        Dim LocX As Integer = 110

        ' Walking from 48 down means that within a suit the higher-indexed cards are drawn further
        ' left.
        For X = 48 To 1 Step -1
            If Cards(X).Position = CardWhere.HandS Then
                If Cards(X).TheSuit = Suits.Diamonds Then
                    ' Non-Jack Diamonds are skipped in the next pass, so the Diamond Jack always
                    ' ends up after the other Diamonds.
                    If Cards(X).Rank <> Ranks.Jack Then
                        TheCards(X).Location = New Point(LocX, 429)
                        TheCards(X).Image = Cards(X).CardImage
                        ' BringToFront on each card in placement order keeps every card on top of
                        ' the one to its left.
                        TheCards(X).BringToFront()
                        TheCards(X).Visible = True
                        ' Update repaints the control at once, so the hand is redrawn card by
                        ' card.
                        TheCards(X).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next X

        Dim Y As Integer

        ' A second pass over Diamonds that picks only the Jack, placing it right after the other
        ' Diamonds.
        For Y = 48 To 1 Step -1
            If Cards(Y).Position = CardWhere.HandS Then
                If Cards(Y).TheSuit = Suits.Diamonds Then
                    If Cards(Y).Rank = Ranks.Jack Then
                        TheCards(Y).Location = New Point(LocX, 429)
                        TheCards(Y).Image = Cards(Y).CardImage
                        TheCards(Y).BringToFront()
                        TheCards(Y).Visible = True
                        TheCards(Y).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next Y

        Dim Z As Int32

        ' Clubs, Hearts and Spades are placed whole here because none of them is trumps.
        For Z = 48 To 1 Step -1
            If Cards(Z).Position = CardWhere.HandS Then
                If Cards(Z).TheSuit = Suits.Clubs Then
                    TheCards(Z).Location = New Point(LocX, 429)
                    TheCards(Z).Image = Cards(Z).CardImage
                    TheCards(Z).BringToFront()
                    TheCards(Z).Visible = True
                    TheCards(Z).Update()
                    LocX += 30
                End If
            End If
        Next Z

        Dim A As Int32
        For A = 48 To 1 Step -1
            If Cards(A).Position = CardWhere.HandS Then
                If Cards(A).TheSuit = Suits.Hearts Then
                    TheCards(A).Location = New Point(LocX, 429)
                    TheCards(A).Image = Cards(A).CardImage
                    TheCards(A).BringToFront()
                    TheCards(A).Visible = True
                    TheCards(A).Update()
                    LocX += 30
                End If
            End If
        Next A

        Dim B As Int32
        For B = 48 To 1 Step -1
            If Cards(B).Position = CardWhere.HandS Then
                If Cards(B).TheSuit = Suits.Spades Then
                    TheCards(B).Location = New Point(LocX, 429)
                    TheCards(B).Image = Cards(B).CardImage
                    TheCards(B).BringToFront()
                    TheCards(B).Visible = True
                    TheCards(B).Update()
                    LocX += 30
                End If
            End If
        Next B

    End Sub

    ''' <summary>
    ''' Same layout as the Diamonds version, but Spades come last with the Spade Jack at the far
    ''' right of the hand.
    ''' </summary>
    Private Sub SortHandSSpadesTrumps()
        ' trumps are spades
        ' ok, here the sort order is: Diamonds, Clubs, Hearts, Spades (without the Jack), Spades Jack
        Dim X As Int32
        Dim LocX As Integer = 110

        For X = 48 To 1 Step -1
            If Cards(X).Position = CardWhere.HandS Then
                If Cards(X).TheSuit = Suits.Diamonds Then
                    TheCards(X).Location = New Point(LocX, 429)
                    TheCards(X).Image = Cards(X).CardImage
                    TheCards(X).BringToFront()
                    TheCards(X).Visible = True
                    TheCards(X).Update()
                    LocX += 30
                End If
            End If
        Next X

        Dim Y As Integer

        For Y = 48 To 1 Step -1
            If Cards(Y).Position = CardWhere.HandS Then
                If Cards(Y).TheSuit = Suits.Clubs Then
                    TheCards(Y).Location = New Point(LocX, 429)
                    TheCards(Y).Image = Cards(Y).CardImage
                    TheCards(Y).BringToFront()
                    TheCards(Y).Visible = True
                    TheCards(Y).Update()
                    LocX += 30
                End If
            End If
        Next Y

        Dim Z As Int32

        For Z = 48 To 1 Step -1
            If Cards(Z).Position = CardWhere.HandS Then
                If Cards(Z).TheSuit = Suits.Hearts Then
                    TheCards(Z).Location = New Point(LocX, 429)
                    TheCards(Z).Image = Cards(Z).CardImage
                    TheCards(Z).BringToFront()
                    TheCards(Z).Visible = True
                    TheCards(Z).Update()
                    LocX += 30
                End If
            End If
        Next Z

        Dim A As Int32
        ' Spades without the Jack, so the following pass can append the Jack as the last card laid
        ' out.
        For A = 48 To 1 Step -1
            If Cards(A).Position = CardWhere.HandS Then
                If Cards(A).TheSuit = Suits.Spades Then
                    If Cards(A).Rank <> Ranks.Jack Then
                        TheCards(A).Location = New Point(LocX, 429)
                        TheCards(A).Image = Cards(A).CardImage
                        TheCards(A).BringToFront()
                        TheCards(A).Visible = True
                        TheCards(A).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next A

        Dim B As Int32
        For B = 48 To 1 Step -1
            If Cards(B).Position = CardWhere.HandS Then
                If Cards(B).TheSuit = Suits.Spades Then
                    If Cards(B).Rank = Ranks.Jack Then
                        TheCards(B).Location = New Point(LocX, 429)
                        TheCards(B).Image = Cards(B).CardImage
                        TheCards(B).BringToFront()
                        TheCards(B).Visible = True
                        TheCards(B).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next B

    End Sub

    ''' <summary>
    ''' Here Hearts are split, with non-Jack Hearts first and then the Heart Jack, and Spades placed
    ''' after both.
    ''' </summary>
    Private Sub SortHandSHeartsTrumps()
        ' trumps are hearts
        ' ok, here the sort order is: Diamonds, Clubs, Hearts (without the Jack), Hearts Jack, Spades
        Dim X As Int32
        Dim LocX As Integer = 110

        For X = 48 To 1 Step -1
            If Cards(X).Position = CardWhere.HandS Then
                If Cards(X).TheSuit = Suits.Diamonds Then
                    TheCards(X).Location = New Point(LocX, 429)
                    TheCards(X).Image = Cards(X).CardImage
                    TheCards(X).BringToFront()
                    TheCards(X).Visible = True
                    TheCards(X).Update()
                    LocX += 30
                End If
            End If
        Next X

        Dim Y As Integer

        For Y = 48 To 1 Step -1
            If Cards(Y).Position = CardWhere.HandS Then
                If Cards(Y).TheSuit = Suits.Clubs Then
                    TheCards(Y).Location = New Point(LocX, 429)
                    TheCards(Y).Image = Cards(Y).CardImage
                    TheCards(Y).BringToFront()
                    TheCards(Y).Visible = True
                    TheCards(Y).Update()
                    LocX += 30
                End If
            End If
        Next Y

        Dim Z As Int32

        ' Hearts except the Jack; the next pass appends the Heart Jack before the Spades.
        For Z = 48 To 1 Step -1
            If Cards(Z).Position = CardWhere.HandS Then
                If Cards(Z).TheSuit = Suits.Hearts Then
                    If Cards(Z).Rank <> Ranks.Jack Then
                        TheCards(Z).Location = New Point(LocX, 429)
                        TheCards(Z).Image = Cards(Z).CardImage
                        TheCards(Z).BringToFront()
                        TheCards(Z).Visible = True
                        TheCards(Z).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next Z

        Dim A As Int32
        For A = 48 To 1 Step -1
            If Cards(A).Position = CardWhere.HandS Then
                If Cards(A).TheSuit = Suits.Hearts Then
                    If Cards(A).Rank = Ranks.Jack Then
                        TheCards(A).Location = New Point(LocX, 429)
                        TheCards(A).Image = Cards(A).CardImage
                        TheCards(A).BringToFront()
                        TheCards(A).Visible = True
                        TheCards(A).Update()
                        LocX += 30
                    End If
                End If
            End If
        Next A

        Dim B As Int32
        For B = 48 To 1 Step -1
            If Cards(B).Position = CardWhere.HandS Then
                If Cards(B).TheSuit = Suits.Spades Then
                    TheCards(B).Location = New Point(LocX, 429)
                    TheCards(B).Image = Cards(B).CardImage
                    TheCards(B).BringToFront()
                    TheCards(B).Visible = True
                    TheCards(B).Update()
                    LocX += 30
                End If
            End If
        Next B

    End Sub

    ''' <summary>
    ''' Deals one card to South. DelayMS is lowered to 5 so the two PauseIt steps run quickly, then
    ''' it is reset from My.Settings.Speed.
    ''' </summary>
    Private Sub MoveCardSouth()
        DelayMS = 5
        Dim WhichCard As Integer
        WhichCard = GetSingleCard()
        ' Position is set before SortHand runs, so the new card is part of the sorted layout.
        Cards(WhichCard).Position = CardWhere.HandS
        TheCards(WhichCard).Visible = True
        ' Shows the card at the table centre first, then at South's side, to give a short two-step
        ' move.
        TheCards(WhichCard).Location = New Point(355, 315)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Location = New Point(355, 400)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        ' SortHand then re-places the card, so the 355,400 spot is only a brief stop.
        SortHand(Players.South)
        CardSndSlow()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Same sequence as MoveCardSouth, but the target spot is the west side, and the sound plays
    ''' before the hand is sorted.
    ''' </summary>
    Private Sub MoveCardWest()
        DelayMS = 5
        Dim WhichCard As Integer
        WhichCard = GetSingleCard()
        Cards(WhichCard).Position = CardWhere.HandW
        TheCards(WhichCard).Visible = True
        TheCards(WhichCard).Location = New Point(355, 315)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Visible = True
        TheCards(WhichCard).Location = New Point(176, 259)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        CardSndSlow()
        SortHand(Players.West)
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Deals one card to North, moving it up from the centre to 355,200 before sorting North's
    ''' hand.
    ''' </summary>
    Private Sub MoveCardNorth()
        DelayMS = 5
        Dim WhichCard As Integer
        WhichCard = GetSingleCard()
        Cards(WhichCard).Position = CardWhere.HandN
        TheCards(WhichCard).Visible = True
        TheCards(WhichCard).Location = New Point(355, 315)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Location = New Point(355, 200)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        SortHand(Players.North)
        CardSndSlow()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Deals one card to East, moving it right from the centre to 450,315 before sorting East's
    ''' hand.
    ''' </summary>
    Private Sub MoveCardEast()
        DelayMS = 5
        Dim WhichCard As Integer
        WhichCard = GetSingleCard()
        Cards(WhichCard).Position = CardWhere.HandE
        TheCards(WhichCard).Visible = True
        TheCards(WhichCard).Location = New Point(355, 315)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Location = New Point(450, 315)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        SortHand(Players.East)
        CardSndSlow()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Decides whether the led card still beats the third card, using StartSuit, ThirdSuit, Trumps
    ''' and the cards' Value fields.
    ''' </summary>
    Private Function FirstBeatsThird() As Boolean

        ' Same suit is decided by Value alone; an equal Value counts as a loss for the first card.
        If StartSuit = ThirdSuit Then
            'if first and third card are in the same suit
            If Cards(StartCard).Value > Cards(ThirdCard).Value Then
                'and if first card is higher than the third card -- first wins!!!
                Return True
            Else
                Return False
            End If
        End If

        If Trumps = Suits.NoSuit Then
            If SecondSuit <> StartSuit Then
                Return True
            End If
        End If

        ' Example with Hearts as trumps: a Club lead and a Heart third card returns False here.
        If StartSuit <> Trumps Then
            If ThirdSuit = Trumps Then
                Return False
            End If
        End If

        If StartSuit = Trumps Then
            If ThirdSuit <> Trumps Then
                Return True
            End If
        End If

        ' A third card that is neither trump nor the led suit cannot win, so the first card stays
        ' ahead.
        If StartSuit <> Trumps Then
            If ThirdSuit <> Trumps Then
                If ThirdSuit <> StartSuit Then
                    Return True
                End If
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Tells whether the led card is still beating the second card; PlayThirdCard uses it to decide
    ''' whether to try to win the trick.
    ''' </summary>
    Private Function FirstBeatsSecond() As Boolean

        ' When both cards share a suit, only Value counts; equal values return False.
        If StartSuit = SecondSuit Then
            'if first and second player are in the same suit
            If Cards(StartCard).Value > Cards(SecondCard).Value Then
                'and if first card is higher than the second card -- first wins!!!
                Return True
            Else
                Return False
            End If
        End If

        ' Without trumps, a card off the led suit never wins, so any off-suit second card leaves
        ' the first card ahead.
        If Trumps = Suits.NoSuit Then
            If SecondSuit <> StartSuit Then
                Return True
            End If
        End If

        If Trumps <> Suits.NoSuit Then

            ' Example with Spades as trumps: a Diamond lead against a Spade second card returns
            ' False.
            If StartSuit <> Trumps Then
                If SecondSuit = Trumps Then
                    Return False
                End If
            End If

            ' A trump lead beats any non-trump reply.
            If StartSuit = Trumps Then
                If SecondSuit <> Trumps Then
                    Return True
                End If
            End If

            ' Both cards non-trump and in different suits: the follower discarded, so the leader
            ' wins.
            If StartSuit <> Trumps Then
                If SecondSuit <> Trumps Then
                    If SecondSuit <> StartSuit Then
                        Return True
                    End If
                End If
            End If


        End If

        Return False

    End Function

    ''' <summary>
    ''' Searches WhichBot's hand for a card in WhichSuit whose Value is above that of WhichCard. It
    ''' returns the first match found from index 48 downward, not the smallest card that would win.
    ''' </summary>
    Private Function GetCardBeatPrevious(WhichBot As Players, WhichCard As Integer, WhichSuit As Suits) As Integer

        Dim X As Int16

        For X = 48 To 1 Step -1
            ' The card's Position is compared directly with the Players value, so a card matches
            ' only where those two numeric values are equal.
            If Cards(X).Position = WhichBot Then
                If Cards(X).TheSuit = WhichSuit Then
                    If Cards(X).Value > Cards(WhichCard).Value Then
                        Return X
                    End If
                End If
            End If
        Next X

        ' Card indexes start at 1, so callers read 0 as no beating card.
        Return 0

    End Function

    ''' <summary>
    ''' Chooses and plays the third card for Who. It tries to win only when the second card is
    ''' ahead, and otherwise plays low. Each successful path sets ThirdCard and ThirdSuit before
    ''' PlayTheCard and then leaves the routine.
    ''' </summary>
    Private Sub PlayThirdCard(Who As Players)

        Dim X As Int16
        Dim Y As Integer

        'ok, here we are playing the third card of the trick!!!!!

        Call InitializeCards()

        ' No-trump game: follow the led suit if possible, otherwise play the lowest card in hand.
        If Trumps = Suits.NoSuit Then

            If PlayerHasStartSuit(Who) = True Then

                'AI check here

                If FirstBeatsSecond() = False Then

                    ' Only a second card in the led suit can be ahead here, so beating it means
                    ' topping it in that suit.
                    If SecondSuit = StartSuit Then

                        ThirdCard = GetCardBeatPrevious(Who, SecondCard, StartSuit)

                        If ThirdCard > 0 Then

                            ThirdSuit = Cards(ThirdCard).TheSuit
                            Call PlayTheCard(Who, ThirdCard, 3)
                            Exit Sub

                        End If

                    End If

                End If


                'ok, we cannot beat the second card, so play the lowest card
                ThirdCard = GetLowestCardHandSuit(Who, StartSuit)

                ' Reached when the second card is already losing or cannot be topped, so the
                ' lowest card of the led suit is played.
                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

            Else
                'if you are here then the bot does not have the start suit

                'play any card (the lowest card)
                ThirdCard = GetLowestCardHand(Who)

                ' Without the led suit, the lowest card in hand is played.
                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

                ' Fallback when the lowest-card search returns 0: play the first card, by index,
                ' still in Who's hand.
                For X = 1 To 48

                    If Cards(X).Position = Who Then       'if card X is still in Who's hand then you
                        ThirdCard = X                                       'play it
                        ThirdSuit = Cards(X).TheSuit
                        Call PlayTheCard(Who, ThirdCard, 3)
                        Exit Sub
                    End If
                Next X

            End If
            ' Reached only if every search above found nothing for Who.
            MsgBox(" if you are here then third player with NO trumps could not find a card to play")

        End If

        ' Trump game. The player follows suit when able, and trumps only to beat a second card
        ' that is itself a trump.
        If Trumps <> Suits.NoSuit Then

            If PlayerHasStartSuit(Who) = True Then      'if the player has the startsuit

                'AI check here

                If FirstBeatsSecond() = False Then

                    If SecondSuit = StartSuit Then

                        ' Same attempt to top a second card that followed suit and is ahead of the
                        ' lead.
                        ThirdCard = GetCardBeatPrevious(Who, SecondCard, StartSuit)

                        If ThirdCard > 0 Then

                            ThirdSuit = Cards(ThirdCard).TheSuit
                            Call PlayTheCard(Who, ThirdCard, 3)
                            Exit Sub

                        End If

                    End If

                End If

                'ok, we cannot beat the second card, so play the lowest card (we may be able to beat
                'the second card with the trump but don't want to use it)
                ThirdCard = GetLowestCardHandSuit(Who, StartSuit)

                ' If the lowest-card search for the led suit returns 0, control falls through to
                ' the off-suit logic below.
                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

            End If

            'ok if you are here this player could not follow the start suit -
            'so can the first player win with the lowest
            'non trump card?


            If FirstBeatsSecond() = True Then

                ' The lead is already winning, so a low non-trump is thrown and trumps are kept.
                ThirdCard = GetLowestCardHandNoTrumps(Who)

                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

                ' If every card in hand is a trump, the lowest card overall is played instead.
                ThirdCard = GetLowestCardHand(Who)

                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

            Else

                'ok, so now we have to decide if we want to beat the
                'second player with a trump (if we have one)
                If SecondSuit = Trumps Then
                    ' Only a trump second card is overtrumped. If the second card won in the led
                    ' suit, no trump is tried and the lowest card is played.
                    ThirdCard = GetCardBeatPrevious(Who, SecondCard, Trumps)

                    If ThirdCard > 0 Then

                        ThirdSuit = Cards(ThirdCard).TheSuit
                        Call PlayTheCard(Who, ThirdCard, 3)
                        Exit Sub

                    End If
                End If

                'so here we play the lowest card
                ThirdCard = GetLowestCardHand(Who)

                If ThirdCard > 0 Then

                    ThirdSuit = Cards(ThirdCard).TheSuit
                    Call PlayTheCard(Who, ThirdCard, 3)
                    Exit Sub

                End If

                ' Last fallback: play the lowest-indexed card still held by Who.
                For Y = 1 To 48

                    If Cards(Y).Position = Who Then
                        ThirdCard = Y
                        ThirdSuit = Cards(ThirdCard).TheSuit

                        Call PlayTheCard(Who, ThirdCard, 3)
                        Exit Sub
                    End If

                Next Y

            End If

            ' Reached only when no card for Who was found by any search above.
            MsgBox(" if you are here then third player with trumps could not find a card to play")

        End If

    End Sub

End Class
