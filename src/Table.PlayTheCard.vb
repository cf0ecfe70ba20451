' Plays cards into the current trick and tracks which card and player are winning it. The click
' handler accepts a card from South's hand only while PlayersTurn is set. It checks the
' follow-suit rule through Validate_PlayerCard and PlayerHasStartSuit, then passes the card to
' PlayTheCard with the seat South holds in this trick. PlayTheCard takes the player as a
' parameter, marks and moves the card, and updates the shared slot fields (StartCard through
' FourthCard and their suits), HighestCardPlayedSoFar and PlayerHighestCardPlayed. Seats must be
' played in order 1 to 4, because each later seat compares against cards recorded by earlier
' seats.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PlayingWhatPosition is the card's seat in the trick, 1 for the lead through 4, and values
    ''' outside 1 to 4 change no trick state. When Trumps is greater than NoSuit, neither comparison
    ''' block matches, so only the notice and the move take place.
    ''' </summary>
    Private Sub PlayTheCard(ByVal WhichBot As Players, ByVal WhatCard As Integer, ByVal PlayingWhatPosition As Byte)

        'ADD CARD TO THE TABLE
        Cards(WhatCard).Position = CardWhere.TheDeck
        Cards(WhatCard).CardPlayed = True
        ' Each case passes the same player on, so any of the four Players values reaches
        ' HasPlayedNotice, while any other value skips the notice.
        Select Case WhichBot
            Case Players.South
                HasPlayedNotice(Players.South, WhatCard)
            Case Players.West
                HasPlayedNotice(Players.West, WhatCard)
            Case Players.North
                HasPlayedNotice(Players.North, WhatCard)
            Case Players.East
                HasPlayedNotice(Players.East, WhatCard)
        End Select

        MoveCardPlayed(WhichBot, WhatCard)


        ' No-trump comparison: only a card of the suit currently winning can take the lead, and it
        ' is compared by Rank.
        If Trumps = Suits.NoSuit Then
            ' The lead always starts as the highest card and is credited to PlayerLeading.
            If PlayingWhatPosition = 1 Then
                StartCard = WhatCard
                StartSuit = Cards(WhatCard).TheSuit
                HighestCardPlayedSoFar = StartCard
                PlayerHighestCardPlayed = PlayerLeading
            ElseIf PlayingWhatPosition = 2 Then
                SecondCard = WhatCard
                SecondSuit = Cards(WhatCard).TheSuit
                If SecondSuit = StartSuit Then
                    If Cards(SecondCard).Rank > Cards(StartCard).Rank Then
                        HighestCardPlayedSoFar = SecondCard
                        PlayerHighestCardPlayed = PlayingSecond
                        ' Leaving here skips the Value-based block below, whose condition Trumps
                        ' <= NoSuit also holds when Trumps equals NoSuit. When the card does not
                        ' take the lead, that block still runs.
                        Return
                    End If
                End If
            ElseIf PlayingWhatPosition = 3 Then
                ThirdCard = WhatCard
                ThirdSuit = Cards(WhatCard).TheSuit
                If ThirdSuit = Cards(HighestCardPlayedSoFar).TheSuit Then
                    If Cards(ThirdCard).Rank > Cards(HighestCardPlayedSoFar).Rank Then
                        HighestCardPlayedSoFar = ThirdCard
                        PlayerHighestCardPlayed = PlayingThird
                        Return
                    End If
                End If
            ElseIf PlayingWhatPosition = 4 Then
                FourthCard = WhatCard
                FourthSuit = Cards(WhatCard).TheSuit
                If FourthSuit = Cards(HighestCardPlayedSoFar).TheSuit Then
                    If Cards(FourthCard).Rank > Cards(HighestCardPlayedSoFar).Rank Then
                        HighestCardPlayedSoFar = FourthCard
                        PlayerHighestCardPlayed = PlayingFourth
                        Return
                    End If
                End If
            End If
        End If
        ' Compares same-suit cards by Value and lets a trump beat any non-trump card that is
        ' currently highest.
        If Trumps <= Suits.NoSuit Then
            If PlayingWhatPosition = 1 Then
                StartCard = WhatCard
                StartSuit = Cards(WhatCard).TheSuit
                HighestCardPlayedSoFar = StartCard
                PlayerHighestCardPlayed = PlayerLeading
            ElseIf PlayingWhatPosition = 2 Then
                SecondCard = WhatCard
                SecondSuit = Cards(WhatCard).TheSuit
                If SecondSuit = StartSuit Then
                    If Cards(SecondCard).Value > Cards(StartCard).Value Then
                        HighestCardPlayedSoFar = SecondCard
                        PlayerHighestCardPlayed = PlayingSecond
                    End If
                End If
                ' Runs after the same-suit test. For example, with hearts led and spades as
                ' trumps, a spade played second takes the lead whatever its Value.
                If StartSuit <> Trumps And SecondSuit = Trumps Then
                    HighestCardPlayedSoFar = SecondCard
                    PlayerHighestCardPlayed = PlayingSecond
                End If
            ElseIf PlayingWhatPosition = 3 Then
                ThirdCard = WhatCard
                ThirdSuit = Cards(WhatCard).TheSuit
                If ThirdSuit = Cards(HighestCardPlayedSoFar).TheSuit Then
                    If Cards(ThirdCard).Value > Cards(HighestCardPlayedSoFar).Value Then
                        HighestCardPlayedSoFar = ThirdCard
                        PlayerHighestCardPlayed = PlayingThird
                    End If
                End If
                ' Uses the highest card as possibly just updated above. Example: hearts led, a low
                ' spade trump second, a higher spade third; the suit test makes the third card
                ' highest, so this check sees a trump leader and changes nothing.
                If Cards(HighestCardPlayedSoFar).TheSuit <> Trumps And ThirdSuit = Trumps Then
                    HighestCardPlayedSoFar = ThirdCard
                    PlayerHighestCardPlayed = PlayingThird
                End If
            ElseIf PlayingWhatPosition = 4 Then
                FourthCard = WhatCard
                FourthSuit = Cards(WhatCard).TheSuit
                If FourthSuit = Cards(HighestCardPlayedSoFar).TheSuit Then
                    If Cards(FourthCard).Value > Cards(HighestCardPlayedSoFar).Value Then
                        HighestCardPlayedSoFar = FourthCard
                        PlayerHighestCardPlayed = PlayingFourth
                    End If
                End If
                ' The same two steps apply to the last card, after which PlayerHighestCardPlayed
                ' holds the player of the highest card of all four.
                If Cards(HighestCardPlayedSoFar).TheSuit <> Trumps And FourthSuit = Trumps Then
                    HighestCardPlayedSoFar = FourthCard
                    PlayerHighestCardPlayed = PlayingFourth
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans card indices 1 to 48 and stops at the first card whose Position equals Who and whose
    ''' suit is StartSuit. StartSuit must already be set by the lead for the answer to mean
    ''' anything.
    ''' </summary>
    Private Function PlayerHasStartSuit(ByVal Who As Players) As Boolean
        PlayerHasStartSuit = False
        For i As Int16 = 1 To 48
            If Cards(i).Position = Who Then
                If Cards(i).TheSuit = StartSuit Then
                    PlayerHasStartSuit = True
                    Exit For
                End If
            End If
        Next i
    End Function
    ''' <summary>
    ''' South may play any card when leading, any card of the led suit, or any card when holding
    ''' none of the led suit. An off-suit card is refused only while South still holds the led suit.
    ''' </summary>
    Private Function Validate_PlayerCard(TheIndex As Integer) As Boolean
        If PlayerLeading = Players.South Then
            Validate_PlayerCard = True
        ElseIf Cards(TheIndex).TheSuit = StartSuit Then
            Validate_PlayerCard = True
        ElseIf PlayerHasStartSuit(Players.South) = True Then
            If Cards(TheIndex).TheSuit = StartSuit Then
            Else
                Validate_PlayerCard = False
            End If
        Else
            Validate_PlayerCard = True
        End If
    End Function
    Private Sub card_Click(sender As Object, e As EventArgs)

        ' Clicks outside South's turn are ignored.
        If PlayersTurn = False Then Return
        ' Each card control's Tag holds its index into Cards, read through late binding on sender.
        Dim TheIndex As Integer = sender.Tag

        ' Only cards still in South's hand respond, so a card already moved to TheDeck cannot be
        ' played twice.
        If Cards(TheIndex).Position = CardWhere.HandS Then
            If Validate_PlayerCard(TheIndex) = True Then
                ' The seat South holds this trick decides which slot fields are filled and which
                ' position PlayTheCard receives. If South holds no seat, nothing is played.
                If PlayerLeading = Players.South Then
                    StartCard = TheIndex
                    StartSuit = Cards(TheIndex).TheSuit
                    Cards(TheIndex).CardPlayed = True
                    Cards(TheIndex).Position = CardWhere.TheDeck
                    PlayTheCard(Players.South, TheIndex, 1) 'Play the selected card from Hand to Board
                    ' PlayerHasPlayed is set only after PlayTheCard has updated the trick state.
                    PlayerHasPlayed = True
                ElseIf PlayingSecond = Players.South Then
                    SecondCard = TheIndex
                    SecondSuit = Cards(TheIndex).TheSuit
                    Cards(TheIndex).CardPlayed = True
                    Cards(TheIndex).Position = CardWhere.TheDeck
                    PlayTheCard(Players.South, TheIndex, 2) 'Play the selected card from Hand to Board
                    PlayerHasPlayed = True
                ElseIf PlayingThird = Players.South Then
                    ThirdCard = TheIndex
                    ThirdSuit = Cards(TheIndex).TheSuit
                    Cards(TheIndex).CardPlayed = True
                    Cards(TheIndex).Position = CardWhere.TheDeck
                    PlayTheCard(Players.South, TheIndex, 3) 'Play the selected card from Hand to Board
                    PlayerHasPlayed = True
                ElseIf PlayingFourth = Players.South Then
                    FourthCard = TheIndex
                    FourthSuit = Cards(TheIndex).TheSuit
                    Cards(TheIndex).CardPlayed = True
                    Cards(TheIndex).Position = CardWhere.TheDeck
                    PlayTheCard(Players.South, TheIndex, 4) 'Play the selected card from Hand to Board
                    PlayerHasPlayed = True
                End If
            End If
        End If
    End Sub
End Class
