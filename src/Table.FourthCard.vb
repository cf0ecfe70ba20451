' Chooses and plays the card for the fourth seat of a trick, based on the three cards already
' played and the trump suit. PlayFourthCard reads state set by earlier plays: StartCard,
' SecondCard, ThirdCard, their suits, StartSuit and Trumps. It looks cards up in the Cards array
' by index 1 to 48. Each candidate comes from a Get helper that returns a card index, where 0 or
' less means nothing fits, so each attempt is guarded and the next rule is tried on failure. The
' chosen index and its suit go into FourthCard and FourthSuit, then PlayTheCard is called with
' position 4 and the routine exits at once.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rules are tried top to bottom and the first helper that yields a card wins, so reordering
    ''' blocks changes play. The earlier three card indexes are read without checks and must already
    ''' be set.
    ''' </summary>
    Private Sub PlayFourthCard(ByVal Who As Players)
        InitializeCards()
        Dim t As Boolean
        Dim c As Short
        Dim i As Short

        ' Without trumps only the led suit can win, so the choice depends on whether Who can
        ' follow and, if so, whether the leader is still winning.
        If Trumps = Suits.NoSuit Then
            'If Me no Trumps
            If PlayerHasStartSuit(Who) Then
                ' The lead is already winning, so no good card is spent on it and the lowest of
                ' the led suit is given instead.
                If FirstBeatsSecond() And FirstBeatsThird() Then

                    'dont play higher card, play lowest card of the start suit
                    FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                    If FourthCard > 0 Then
                        FourthSuit = Cards(FourthCard).TheSuit
                        Call PlayTheCard(Who, FourthCard, 4)
                        Exit Sub
                    End If
                Else
                    ' The lead does not beat both other cards, so the card to beat is the higher
                    ' of second and third. This is tried only when both followed suit. Otherwise,
                    ' or when nothing beats it, the lowest card of the led suit is played.
                    If Cards(SecondCard).TheSuit = StartSuit And Cards(ThirdCard).TheSuit = StartSuit Then

                        ' see if either card beats existing card
                        t = Cards(SecondCard).Rank > Cards(ThirdCard).Rank
                        ' Rank decides which follower is higher; for example second at rank 9 and
                        ' third at rank 5 gives t True, so only a card beating the second is
                        ' sought. With equal ranks neither test passes and the lowest card of the
                        ' suit is played below.
                        If t Then
                            FourthCard = GetCardBeatPrevious(Who, SecondCard, StartSuit)
                            If FourthCard > 0 Then
                                FourthSuit = Cards(FourthCard).TheSuit
                                Call PlayTheCard(Who, FourthCard, 4)
                                Exit Sub
                            End If
                        End If

                        t = Cards(ThirdCard).Rank > Cards(SecondCard).Rank
                        If t Then
                            FourthCard = GetCardBeatPrevious(Who, ThirdCard, StartSuit)
                            If FourthCard > 0 Then
                                FourthSuit = Cards(FourthCard).TheSuit
                                Call PlayTheCard(Who, FourthCard, 4)
                                Exit Sub
                            End If
                        End If

                    End If

                    ' Reached when a follower was off suit or Who holds nothing that beats the
                    ' target card.
                    FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                    If FourthCard > 0 Then
                        FourthSuit = Cards(FourthCard).TheSuit
                        Call PlayTheCard(Who, FourthCard, 4)
                        Exit Sub
                    End If
                End If
            Else
                'No start Suit
                'play lowest card
                FourthCard = GetLowestCardHand(Who)
                ' Who cannot follow, so the cheapest card of any suit is discarded.
                If FourthCard > 0 Then
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
            End If
            'end start suit
            For c = 1 To 48
                If Cards(c).Position = Who Then
                    FourthCard = c
                    FourthSuit = Cards(c).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
            Next c
            MsgBox(" if you are here then fourth player with NO trumps could not find a card to play")

        End If
        ' With trumps the checks run in order: following suit first, then a trump lead, then
        ' trumps played by the second or third seat, then plain discards.
        If Trumps <> Suits.NoSuit Then
            'if Me trumps is called

            If PlayerHasStartSuit(Who) Then
                ' Once any of the three cards is the RightBower it is treated as unbeatable, so
                ' Who just follows with the lowest card of the led suit.
                If Cards(StartCard).Value = CardValues.RightBower Or Cards(SecondCard).Value = CardValues.RightBower Or Cards(ThirdCard).Value = CardValues.RightBower Then
                    'can't play a trump except low
                    FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                    If FourthCard > 0 Then
                        FourthSuit = Cards(FourthCard).TheSuit
                        Call PlayTheCard(Who, FourthCard, 4)
                        Exit Sub
                    End If
                End If

                ' All three followed suit, so the card with the highest Value is the one to beat;
                ' for example values 4, 7, 2 make the second card the target. If two cards share
                ' the top value no test holds and the lowest of the suit is played.
                If StartSuit = SecondSuit And ThirdSuit = StartSuit Then
                    ' if other players play higher cards of the StartSuit
                    t = Cards(StartCard).Value > Cards(SecondCard).Value And Cards(StartCard).Value > Cards(ThirdCard).Value
                    If t Then
                        FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                        If FourthCard > 0 Then
                            FourthSuit = Cards(FourthCard).TheSuit
                            Call PlayTheCard(Who, FourthCard, 4)
                            Exit Sub
                        End If
                    End If
                    t = Cards(SecondCard).Value > Cards(StartCard).Value And Cards(SecondCard).Value > Cards(ThirdCard).Value
                    If t Then
                        FourthCard = GetCardBeatPrevious(Who, SecondCard, StartSuit)
                        If FourthCard > 0 Then
                            FourthSuit = Cards(FourthCard).TheSuit
                            Call PlayTheCard(Who, FourthCard, 4)
                            Exit Sub
                        End If
                    End If
                    t = Cards(ThirdCard).Value > Cards(StartCard).Value And Cards(ThirdCard).Value > Cards(SecondCard).Value
                    If t Then
                        FourthCard = GetCardBeatPrevious(Who, ThirdCard, StartSuit)
                        If FourthCard > 0 Then
                            FourthSuit = Cards(FourthCard).TheSuit
                            Call PlayTheCard(Who, FourthCard, 4)
                            Exit Sub
                        End If
                    End If
                    ' Reached when the target card cannot be beaten or no single card was highest.
                    FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
                ' The third seat discarded without trumping, so the contest is between the lead
                ' and the second card, and Who tries to beat whichever has the higher Value.
                If StartSuit = SecondSuit And ThirdSuit <> StartSuit Then
                    If Cards(ThirdCard).TheSuit <> Trumps Then
                        t = Cards(StartCard).Value > Cards(SecondCard).Value
                        If t Then
                            FourthCard = GetCardBeatPrevious(Who, StartCard, StartSuit)
                            If FourthCard > 0 Then
                                FourthSuit = Cards(FourthCard).TheSuit
                                Call PlayTheCard(Who, FourthCard, 4)
                                Exit Sub
                            End If
                        End If

                        t = Cards(SecondCard).Value > Cards(StartCard).Value
                        If t Then
                            FourthCard = GetCardBeatPrevious(Who, SecondCard, StartSuit)
                            If FourthCard > 0 Then
                                FourthSuit = Cards(FourthCard).TheSuit
                                Call PlayTheCard(Who, FourthCard, 4)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' The second seat discarded without trumping and the led suit is not trumps. Only
                ' when the lead outranks the third card is a card beating the lead sought;
                ' otherwise this block plays nothing and later rules decide.
                If StartSuit = ThirdSuit And SecondSuit <> StartSuit Then
                    If Cards(SecondCard).TheSuit <> Trumps And StartSuit <> Trumps Then
                        t = Cards(StartCard).Value > Cards(ThirdCard).Value
                        If t Then
                            FourthCard = GetCardBeatPrevious(Who, StartCard, StartSuit)
                            If FourthCard > 0 Then
                                FourthSuit = Cards(FourthCard).TheSuit
                                Call PlayTheCard(Who, FourthCard, 4)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' Repeats the lead-versus-second attempt with the added test that the led suit is
                ' not trumps, and it runs even when the third card is a trump, which the block
                ' above excludes.
                If StartSuit = SecondSuit And ThirdSuit <> StartSuit Then
                    t = Cards(StartCard).Value > Cards(SecondCard).Value And StartSuit <> Trumps
                    If t Then
                        FourthCard = GetCardBeatPrevious(Who, StartCard, StartSuit)
                        If FourthCard > 0 Then
                            FourthSuit = Cards(FourthCard).TheSuit
                            Call PlayTheCard(Who, FourthCard, 4)
                            Exit Sub
                        End If
                    End If
                End If
                ' Any path that kept Who in the led suit without playing ends by following with
                ' the lowest card of that suit.
                FourthCard = GetLowestCardHandSuit(Who, StartSuit)
                If FourthCard > 0 Then
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If

            End If

            ' Reached when Who cannot follow, or following found no card; with trumps led, the
            ' lowest card in hand is played.
            If StartSuit = Trumps Then
                'just play lowest card

                FourthCard = GetLowestCardHand(Who)
                If FourthCard > 0 Then
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If

            End If
            'start  card not trump

            If StartSuit <> Trumps And SecondSuit <> Trumps And ThirdSuit <> Trumps Then
                ' No trump is on the table and the lead beats both followers, so Who throws the
                ' lowest card in hand rather than trying to win.
                If FirstBeatsSecond() And FirstBeatsThird() Then
                    'then first card is winner so play low card

                    FourthCard = GetLowestCardHand(Who)
                    If FourthCard > 0 Then
                        FourthSuit = Cards(FourthCard).TheSuit
                        Call PlayTheCard(Who, FourthCard, 4)
                        Exit Sub
                    End If
                End If
            End If
            ' Only the second seat trumped, so Who tries to overtrump it. If both second and third
            ' trumped, neither this block nor the next applies.
            If StartSuit <> Trumps And SecondSuit = Trumps And ThirdSuit <> Trumps Then
                'if second card trump then try to beat it with a trump

                FourthCard = GetCardBeatPrevious(Who, SecondCard, Trumps)
                If FourthCard > 0 Then
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
            End If
            ' Only the third seat trumped, so Who tries to overtrump that card.
            If StartSuit <> Trumps And SecondSuit <> Trumps And ThirdSuit = Trumps Then

                FourthCard = GetCardBeatPrevious(Who, ThirdCard, Trumps)
                If FourthCard > 0 Then
                    FourthSuit = Cards(FourthCard).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
            End If

            'then just play lowest no trumps in hand
            FourthCard = GetLowestCardHandNoTrumps(Who)
            ' Taking the lowest card outside trumps keeps trumps in hand when no trick-winning
            ' play was found.
            If FourthCard > 0 Then
                FourthSuit = Cards(FourthCard).TheSuit
                Call PlayTheCard(Who, FourthCard, 4)
                Exit Sub
            End If

            'then play lowest card in hand
            FourthCard = GetLowestCardHand(Who)
            ' Used when Who holds only trumps, or the non-trump search returned nothing.
            If FourthCard > 0 Then
                FourthSuit = Cards(FourthCard).TheSuit
                Call PlayTheCard(Who, FourthCard, 4)
                Exit Sub
            End If
            'otherwise play any card
            For i = 1 To 48
                ' Same deck-order scan as the no-trump branch, taking the first card Who holds.
                If Cards(i).Position = Who Then
                    FourthCard = i
                    FourthSuit = Cards(i).TheSuit
                    Call PlayTheCard(Who, FourthCard, 4)
                    Exit Sub
                End If
            Next i
        End If

        ' Reached when no rule and no scan produced a card for Who.
        MsgBox(" if you are here then fourth player with trumps could not find a card to play")
    End Sub

End Class
