Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks and plays the opening card of a trick for Who, trying leads from strongest to safest
    ''' and stopping at the first one found. It always ends in PlayTheCard with 1 as the third
    ''' argument, or in a message box when Who holds no card.
    ''' </summary>
    Private Sub PlayFirstCard(ByVal Who As ModVariables.Players)
        'first take time to initialize ALL the cards to know they are NOT play for the 1st card here
        InitializeCards()

        Dim SuitCtr As Byte

        ' CurJ is only the index for the final scan from 1 To 48, and a Short holds that range.
        Dim CurJ As Short 'current card counter

        ' No-trump leads go in this order: an ace first, then a king only in a suit whose ace is
        ' gone, then a queen only once that suit's ace and king are gone, then a jack only once
        ' its ace, king and queen are gone. At each rank the suits are screened Diamonds, Clubs,
        ' Hearts, Spades, so a Diamonds king is led before a Clubs king.
        If Trumps = Suits.NoSuit Then 'NoSuit means no trumps

            'Check aces
            StartCard = CanPlayAcesNT(Who, Suits.NoSuit)
            ' Every lead step follows this pattern: a result above 0 is a card index, StartSuit is
            ' taken from that card before PlayTheCard runs, and Exit Sub stops all lower-priority
            ' steps. Zero or less means nothing was found, so the next step is tried.
            If StartCard > 0 Then
                'A card must be triump so pass back the suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If

            'Check kings - 4 ways to screen for them
            If CheckAcesGone(Suits.Diamonds) = True Then
                StartCard = CanPlayKingNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Clubs) = True Then
                StartCard = CanPlayKingNT(Who, Suits.Clubs)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Hearts) = True Then
                StartCard = CanPlayKingNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Spades) = True Then
                StartCard = CanPlayKingNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If

            'Check Queens - 4 ways to screen for them
            If CheckAcesGone(Suits.Diamonds) = True And CheckKingsGone(Suits.Diamonds) = True Then
                StartCard = CanPlayQueenNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If

            End If
            If CheckAcesGone(Suits.Clubs) = True And CheckKingsGone(Suits.Clubs) = True Then
                StartCard = CanPlayQueenNT(Who, Suits.Clubs)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Hearts) = True And CheckKingsGone(Suits.Hearts) = True Then
                StartCard = CanPlayQueenNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Spades) = True And CheckKingsGone(Suits.Spades) = True Then
                StartCard = CanPlayQueenNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If

            'Check Jacks - 4 ways to screen for them
            If CheckAcesGone(Suits.Diamonds) = True And CheckKingsGone(Suits.Diamonds) = True And CheckQueensGone(Suits.Diamonds) = True Then
                StartCard = CanPlayJackNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Clubs) = True And CheckKingsGone(Suits.Clubs) = True And CheckQueensGone(Suits.Clubs) = True Then
                StartCard = CanPlayJackNT(Who, Suits.Clubs)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Hearts) = True And CheckKingsGone(Suits.Hearts) = True And CheckQueensGone(Suits.Hearts) = True Then
                StartCard = CanPlayJackNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
            If CheckAcesGone(Suits.Spades) = True And CheckKingsGone(Suits.Spades) = True And CheckQueensGone(Suits.Spades) = True Then
                StartCard = CanPlayJackNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'A card must be triump so pass back the suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If

            'see if has no face cards inc the ACE and play the lowest one
            StartCard = GetLowestCardHand(Who)
            If StartCard > 0 Then
                'Pass back the suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub

            End If

            'Now must have a single face cards so just play it
            For J As Short = 1 To 48
                If Cards(J).Position = Who Then
                    StartCard = J
                    'Pass back the suit of the card
                    StartSuit = Cards(J).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            Next

            'If you get the bottom message (before initial switch)then first player with NO trumps could not find a card to play
            '       because either cards still in play pile or they bid and are the dealer player - check it out...
            MsgBox(" if you are here then first player with NO trumps could not find a card to play")
            Exit Sub

        End If

        If Trumps <> Suits.NoSuit Then ' NoSuit means no trumps

            'start by making sure trick is not to be led by the LEFT bower
            StartCard = CheckForRightBower(Who)

            If StartCard > 0 Then
                'it is not allowed to lead with actual LEFT bower so only want to return RIGHT bower which must be legal and won't lose a trick.
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If

            'Triage cards here to NOT lead with left bower so check right bower me and they still have it and not already played
            'Determine which suits are possible - leading aces other than the LEFT bower if left bower is trumps is OK.
            'Lead non trumps LEFT bower before RIGHT Bower is OK but won't price any tricks.  J=Jack situation bad.
            'Hope opps don"t have trump exhausted or 2 partners can support a situation.
            'See if I can lead a trump ACE(Wont win) before I accidentally lead with the LEFT bower
            'if I have right and left bower then I should definitely be bidding alone (8 triks likely)
            'Try to run all trump exhausted wins.  Hope opps don't trump me or euchre me
            'lead king with right bower trumps handy with ace gone to try to pull it so my left bower makes 1st trick
            'lead King with right bower trumps hope to pull an ace even if my LB gets trumped
            'if LB is out play trump queens if only simangle suit
            'hope to see what ace shows up to determine suit strengh - just points
            'This below should only apply in TRUMPS MODE

            If Trumps = Suits.Diamonds Then
                'real two suit test: Aces in opposite suit (handled first):

                StartCard = CanPlayAcesNT(Who, Suits.Clubs)
                ' Only the three non-trump suits are tried here, and the trump ace is left to the
                ' trump loops below. Each of the four trump blocks has its own suit order. For
                ' example, with Diamonds as trumps the order is Clubs, Spades, then Hearts, and
                ' with Spades as trumps it is Diamonds, Hearts, then Clubs.
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If


            End If

            If Trumps = Suits.Clubs Then
                'real two suit test: Aces in opposite suit (handled first):

                StartCard = CanPlayAcesNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If

            End If

            If Trumps = Suits.Hearts Then
                'real two suit test: Aces in opposite suit (handled first):

                StartCard = CanPlayAcesNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Spades)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Clubs)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If

            End If

            If Trumps = Suits.Spades Then
                'real two suit test: Aces in opposite suit (handled first):

                StartCard = CanPlayAcesNT(Who, Suits.Diamonds)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Hearts)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
                StartCard = CanPlayAcesNT(Who, Suits.Clubs)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If

            End If

        End If

        'Just play lowest of any trump ace
        For SuitCtr = 1 To 4
            ' SuitCtr runs from 1 To 4 and is passed where a suit is expected, so the suits are
            ' treated as numbered 1 through 4.
            If SuitCtr = Trumps Then
                StartCard = CheckPlayAceTrumps(Who, SuitCtr)
            End If

            If StartCard > 0 Then
                'Pass back the triump suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next

        'Just play lowest of any trump kings
        For SuitCtr = 1 To 4
            If SuitCtr = Trumps Then
                StartCard = CheckPlayKingTrumps(Who, SuitCtr)
            End If

            If StartCard > 0 Then
                'Pass back the triump suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next
        'Just play lowest of any trump queens
        For SuitCtr = 1 To 4
            If SuitCtr = Trumps Then
                StartCard = CheckPlayQueenTrumps(Who, SuitCtr)
            End If

            If StartCard > 0 Then
                'Pass back the triump suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next
        'Just play lowest of any trump tens
        For SuitCtr = 1 To 4
            If SuitCtr = Trumps Then
                StartCard = CheckPlayTenTrumps(Who, SuitCtr)
            End If

            If StartCard > 0 Then
                'Pass back the triump suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next

        'Just play lowest of any non trump ace
        For SuitCtr = 1 To 4
            ' On the trump pass the call is skipped, so StartCard keeps the previous pass's
            ' result. That result was not above 0, or the loop would already have exited.
            If SuitCtr <> Trumps Then
                StartCard = CanPlayAcesNT(Who, SuitCtr)
            End If

            If StartCard > 0 Then
                'Pass back the suit of the card
                StartSuit = Cards(StartCard).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next

        'Lets play Non trump Kings if the ace is gone
        For SuitCtr = 1 To 4
            ' Kings and queens use the same non-trump filter as the aces loop, but here the call
            ' and the test are both inside the If, so the trump pass tests nothing.
            If SuitCtr <> Trumps Then
                StartCard = CanPlayKingNT(Who, SuitCtr)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
        Next

        'Lets play Non trump Queens if the ace is gone and King is gone
        For SuitCtr = 1 To 4
            If SuitCtr <> Trumps Then
                StartCard = CanPlayQueenNT(Who, SuitCtr)
                If StartCard > 0 Then
                    'Pass back the triump suit of the card
                    StartSuit = Cards(StartCard).TheSuit
                    PlayTheCard(Who, StartCard, 1)
                    Exit Sub
                End If
            End If
        Next

        'If I can play a left bower then play it.
        StartCard = CInt(CheckCanPlayLeftBower(Who))

        If StartCard > 0 Then
            'Pass back the suit of the card
            StartSuit = Cards(StartCard).TheSuit
            PlayTheCard(Who, StartCard, 1)
            Exit Sub
        End If

        'See if any clear single face card suit to lead out so may be trumped early
        StartCard = GetLowestCardHandNoTrumps(Who)
        If StartCard > 0 Then
            'Pass back the suit of the card
            StartSuit = Cards(StartCard).TheSuit
            PlayTheCard(Who, StartCard, 1)
            Exit Sub
        End If

        'See if triumps have no face cards (no ace but nothing else either)
        StartCard = GetLowestCardHand(Who)
        If StartCard > 0 Then
            'Pass back the suit of the card
            StartSuit = Cards(StartCard).TheSuit
            PlayTheCard(Who, StartCard, 1)
            Exit Sub
        End If

        'Now must have a single face cards so just play it
        For CurJ = 1 To 48
            If Cards(CurJ).Position = Who Then
                StartCard = CurJ
                StartSuit = Cards(CurJ).TheSuit
                PlayTheCard(Who, StartCard, 1)
                Exit Sub
            End If
        Next
        'If get message then first player with triumps could not find a card to play
        '       because either cards still in play pile or they bid and are the dealer player - check it out...
        MsgBox(" if you are here then first player with trumps could not find a card to play")

    End Sub

    ''' <summary>
    ''' Credits the trick to the seat in PlayerHighestCardPlayed and makes that seat lead next.
    ''' South and North add to PTeamTricks, and West and East add to WTeamTricks. Any other value
    ''' changes nothing, and PlayerLeading keeps its old seat.
    ''' </summary>
    Private Sub ShowTheTricks()

        Select Case PlayerHighestCardPlayed
            Case Players.West
                UpdateStatus(My.Settings.WestName & " won that trick - see scores to right.", 1)

                ' The seat count and the team count both rise by 1, so with both starting at 0 the
                ' team total is the sum of its two seats. For example, West on 2 and East on 3
                ' give WTeamTricks 5.
                Tricks(West) = Tricks(West) + 1
                WTeamTricks = WTeamTricks + 1

                ' Labels are rewritten only after the counters change, so the display always shows
                ' the new totals.
                LblWTeamTricks.Text = " Tricks: " & WTeamTricks

                LblWTricks.Text = "Tricks: " & Tricks(West)
                PlayerLeading = Players.West
            Case Players.East

                UpdateStatus(My.Settings.EastName & " won that trick - see scores to right.", 1)

                Tricks(East) = Tricks(East) + 1
                WTeamTricks = WTeamTricks + 1

                LblWTeamTricks.Text = " Tricks: " & WTeamTricks


                LblETricks.Text = "Tricks: " & Tricks(East)
                PlayerLeading = Players.East
            Case Players.South
                UpdateStatus(My.Settings.PlayerName & " won that trick - see scores to right.", 1)

                Tricks(South) = Tricks(South) + 1
                PTeamTricks = PTeamTricks + 1

                LblYourTeamTricks.Text = " Tricks: " & PTeamTricks

                LblPTricks.Text = "Tricks: " & Tricks(South)
                PlayerLeading = Players.South
            Case Players.North

                UpdateStatus(My.Settings.PartnerName & " won that trick - see scores to right.", 1)

                Tricks(North) = Tricks(North) + 1
                PTeamTricks = PTeamTricks + 1

                LblYourTeamTricks.Text = " Tricks: " & PTeamTricks

                LblNTricks.Text = "Tricks: " & Tricks(North)
                PlayerLeading = Players.North

        End Select

    End Sub

End Class
