Option Explicit On

Partial Public Class Table
    Inherits System.Windows.Forms.Form

    'All the conditional bidding functions are in this sub the parameter tells which player starts to bid
    Private Sub GetTheBids(ByVal ThePlayerToStart As Players)

        ' Every case uses the same rotation, West, North, East, South, starting at
        ' ThePlayerToStart and wrapping round, so all four seats bid once.
        Select Case ThePlayerToStart

            Case Players.West
                GetBidWho(Players.West)
                GetBidWho(Players.North)
                GetBidWho(Players.East)
                GetBidWho(Players.South)
            Case Players.North
                GetBidWho(Players.North)
                GetBidWho(Players.East)
                GetBidWho(Players.South)
                GetBidWho(Players.West)
            Case Players.East
                GetBidWho(Players.East)
                GetBidWho(Players.South)
                GetBidWho(Players.West)
                GetBidWho(Players.North)
            Case Players.South
                GetBidWho(Players.South)
                GetBidWho(Players.West)
                GetBidWho(Players.North)
                GetBidWho(Players.East)

        End Select

        ' A bid of 0 counts as a pass. Four passes mean no one leads, so the hand is thrown in.
        If PlayerBids(West) = 0 And PlayerBids(North) = 0 And PlayerBids(East) = 0 And PlayerBids(South) = 0 Then
            Result = MBox(My.Settings.PlayerName & " everybody passed so there will be a new deal", "Right", "", "", 1, "New Deal")
            UpdateStatus(My.Settings.PlayerName & " everybody passed so will deal again", 1)
            ' This is cleared before DealTheCards is called so the redeal is allowed to run.
            GameStarted = False      ' allow a new game to start
            DealTheCards()     'no trump starter was found so the cards are redealt
        Else
            ' The cards are reinitialised before the winner is announced, and only South's hand is
            ' re-sorted here.
            InitializeCards()
            SortHand(Players.South)

            ' A seat wins only with a bid strictly higher than all three others. For example, 3,
            ' 5, 2 and 4 makes the seat with 5 the winner.
            If PlayerBids(West) > PlayerBids(North) And PlayerBids(West) > PlayerBids(South) And PlayerBids(West) > PlayerBids(East) Then
                PlayerLeading = Players.West
                UpdateStatus(My.Settings.WestName & " won the bid and will now lead a card.", 1)
                LblWteamBid.Text = "Bid:" & PlayerBids(West)
                LblPBid.Text = "Bid"
                ' Each branch zeroes the other three bids, so only the winner's bid stays
                ' non-zero. The later checks then cannot also match, and later code sees a single
                ' bid.
                PlayerBids(South) = 0
                LblBidE.Text = " Bid"
                PlayerBids(North) = 0
                LblBidN.Text = " Bid"
                PlayerBids(East) = 0
            End If

            If PlayerBids(North) > PlayerBids(East) And PlayerBids(North) > PlayerBids(South) And PlayerBids(North) > PlayerBids(West) Then
                PlayerLeading = Players.North
                UpdateStatus(My.Settings.PartnerName & " won the bid and will now lead a card.", 1)
                LblPTeamBid.Text = "Bid:" & PlayerBids(North)
                LblPBid.Text = "Bid"
                PlayerBids(South) = 0
                LblBidE.Text = " Bid"
                PlayerBids(East) = 0
                LblWBid.Text = " Bid"
                PlayerBids(West) = 0
            End If

            If PlayerBids(East) > PlayerBids(West) And PlayerBids(East) > PlayerBids(South) And PlayerBids(East) > PlayerBids(North) Then
                PlayerLeading = Players.East
                UpdateStatus(My.Settings.EastName & " won the bid and will now lead a card.", 1)
                LblWteamBid.Text = "Bid:" & PlayerBids(East)
                LblPBid.Text = "Bid"
                PlayerBids(South) = 0
                LblBidN.Text = " Bid"
                PlayerBids(North) = 0
                LblWBid.Text = " Bid"
                PlayerBids(West) = 0
            End If

            If PlayerBids(South) > PlayerBids(West) And PlayerBids(South) > PlayerBids(North) And PlayerBids(South) > PlayerBids(East) Then
                PlayerLeading = Players.South
                UpdateStatus(My.Settings.PlayerName & " won the bid and will now lead a card.", 1)
                LblPTeamBid.Text = "Bid:" & PlayerBids(South)
                LblWBid.Text = "Bid"
                PlayerBids(West) = 0
                LblBidN.Text = " Bid"
                PlayerBids(East) = 0
                LblBidE.Text = " Bid"
                PlayerBids(North) = 0

            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns the index of Who's lowest card in WhichSuit, or 0 if that hand holds none of the
    ''' suit. Ranks are tried Nine, Ten, Queen, King, Ace. The Jack comes after Ten with no trump,
    ''' or last when trump is set. Within a rank the lowest index wins.
    ''' </summary>
    Private Function GetLowestCardHandSuit(ByVal WhichBot As Players, ByVal WhichSuit As Suits) As Integer
        Dim X As Integer

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Nine Then
                    If Cards(X).TheSuit = WhichSuit Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ten Then
                    If Cards(X).TheSuit = WhichSuit Then
                        Return X
                    End If
                End If
            End If
        Next

        ' With no trump the Jack counts as a low card and is tried right after Ten.
        If Trumps = Suits.NoSuit Then        'if no trump then we want to play the off jack off our start suit
            For X = 1 To 48
                If Cards(X).Position = WhichBot Then
                    If Cards(X).Rank = Ranks.Jack Then
                        If WhichSuit <> Trumps Then
                            If Cards(X).TheSuit = WhichSuit Then
                                Return X
                            End If
                        End If
                    End If
                End If
            Next
        End If

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Queen Then
                    If Cards(X).TheSuit = WhichSuit Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.King Then
                    If Cards(X).TheSuit = WhichSuit Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ace Then
                    If Cards(X).TheSuit = WhichSuit Then
                        Return X
                    End If
                End If
            End If
        Next

        ' With a trump suit the Jack is tried last, after Ace, so a bower is played only when
        ' nothing else in the suit is left.
        If Trumps <> Suits.NoSuit Then       'if no trump then we want to avoid playing a bower from our suit
            For X = 1 To 48
                If Cards(X).Position = WhichBot Then
                    If Cards(X).Rank = Ranks.Jack Then
                        If Cards(X).TheSuit = WhichSuit Then
                            Return X
                        End If
                    End If
                End If
            Next
        End If
        ' 0 is the "not found" result, so callers test for a value above 0. Card indexes run 1 to
        ' 48.
        Return 0
    End Function

    ''' <summary>
    ''' Returns the first card in index order from WhichSuit whose Value exceeds the given card's,
    ''' which is not necessarily the highest such card. Returns 0 when none beats it.
    ''' </summary>
    Private Function GetHighestCardBeatPrevious(ByVal Who As Players, ByVal WhichCard As Integer, WhichSuit As Suits) As Integer

        Dim X As Integer
        For X = 1 To 48
            If Cards(X).Position = Who Then
                If Cards(X).TheSuit = WhichSuit Then
                    If Cards(X).Value > Cards(WhichCard).Value Then
                        Return X

                    End If
                End If
            End If
        Next
        Return Nothing


    End Function

    ''' <summary>
    ''' Returns Who's lowest card of any suit, trying ranks Nine, Ten, Queen, King, Ace, then Jack.
    ''' Returning Nothing from an Integer function gives 0, meaning the hand is empty.
    ''' </summary>
    Private Function GetLowestCardHand(ByVal WhichBot As Players) As Integer


        Dim X As Short

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Nine Then
                    Return X

                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ten Then
                    Return X

                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Queen Then
                    Return X

                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.King Then
                    Return X

                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ace Then
                    Return X

                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Jack Then
                    Return X

                End If
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Like GetLowestCardHand but it skips the trump suit and tries the Jack between Ten and Queen.
    ''' Returns 0 when every card held is trump.
    ''' </summary>
    Private Function GetLowestCardHandNoTrumps(ByVal WhichBot As Players) As Integer


        Dim X As Short

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Nine Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ten Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Jack Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Queen Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.King Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If
        Next

        For X = 1 To 48
            If Cards(X).Position = WhichBot Then
                If Cards(X).Rank = Ranks.Ace Then
                    If Cards(X).TheSuit <> Trumps Then
                        Return X
                    End If
                End If
            End If


        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Chooses and plays the second card of a trick for a computer player. Each rule is tried in
    ''' turn, and the first one that finds a card (index above 0) plays it and leaves the sub.
    ''' </summary>
    Private Sub PlaySecondCard(ByVal Who As Players)

        Dim X As Integer


        InitializeCards()


        If Trumps = Suits.NoSuit Then       'if there is no trump then do this
            If PlayerHasStartSuit(Who) Then     'if the bot has a card from the suit which was led in his hand
                ' Against a led Ace, beating it is not tried. The lowest card of the led suit is
                ' played at once.
                If Cards(StartCard).Rank = Ranks.Ace Then       'and the leader played an ace we want to avoid playing a bower from our suit
                    SecondCard = GetLowestCardHandSuit(Who, StartSuit)
                    If SecondCard > 0 Then
                        SecondSuit = StartSuit
                        PlayTheCard(Who, SecondCard, 2)
                        Exit Sub
                    End If
                End If
                SecondCard = GetHighestCardBeatPrevious(Who, StartCard, StartSuit)     'if we can play a higher card from the suit that was led then do it
                If SecondCard > 0 Then
                    SecondSuit = StartSuit
                    PlayTheCard(Who, SecondCard, 2)
                    Exit Sub
                Else
                    SecondCard = GetLowestCardHandSuit(Who, StartSuit)      'if we can't beat the led card with out cards from the suit led get the lowest
                    If SecondCard > 0 Then                               'from our own hand even if that is a bower
                        SecondSuit = StartSuit
                        PlayTheCard(Who, SecondCard, 2)
                        Exit Sub
                    End If
                End If
            Else
                ' Reached only when Who holds none of the led suit, so any suit may be played.
                SecondCard = GetLowestCardHand(Who)             'if the bot doesn't have a card from the suit led in his hand play the lowest
                If SecondCard > 0 Then
                    SecondSuit = Cards(SecondCard).TheSuit
                    PlayTheCard(Who, SecondCard, 2)
                    Exit Sub
                End If
                For X = 1 To 48           'if we are here then there are no cards to play  for the first rule chcek which should never happen
                    If Cards(X).Position = Who Then
                        SecondCard = X
                        SecondSuit = Cards(X).TheSuit
                        PlayTheCard(Who, SecondCard, 2)
                        Exit Sub
                    End If
                Next

            End If
            ' With no trump this line is reached only when no card was found. The trump block
            ' below is then skipped, because Trumps is still NoSuit.
            MsgBox(" if you are here then second player with NO trumps could not find a card to play")


        End If

        If Trumps <> Suits.NoSuit Then       ' if there is trump

            If PlayerHasStartSuit(Who) Then     'if the bot has a card from the suit which was led in his hand
                ' Against a led right bower, beating it is not tried and the lowest card of the
                ' led suit is played.
                If Cards(StartCard).Value = CardValues.RightBower Then      'and the leader played the right bower we want to avoid playing the lef bower
                    SecondCard = GetLowestCardHandSuit(Who, StartSuit)      'from the same suit get the lowest from our own hand even if that is a bower
                    If SecondCard > 0 Then
                        SecondSuit = Cards(SecondCard).TheSuit
                        PlayTheCard(Who, SecondCard, 2)
                        Exit Sub
                    End If
                End If
                SecondCard = GetHighestCardBeatPrevious(Who, StartCard, StartSuit)     'if we can play a higher card from the suit that was led then do it
                If SecondCard > 0 Then
                    SecondSuit = Cards(SecondCard).TheSuit
                    PlayTheCard(Who, SecondCard, 2)
                    Exit Sub
                Else
                    SecondCard = GetLowestCardHandSuit(Who, StartSuit)      'if we can't beat the led card with out cards from the suit led get the lowest
                    If SecondCard > 0 Then                              'from our own hand
                        SecondSuit = Cards(SecondCard).TheSuit
                        PlayTheCard(Who, SecondCard, 2)
                        Exit Sub
                    End If
                End If
            End If

            ' Following suit found no card here, so Who is void in the led suit. When the led suit
            ' is not trump, the lowest trump is played to take the trick.
            If StartSuit <> Trumps Then             'if the leader didn't lead trumps then play the lowest trump in your hand
                SecondCard = GetLowestCardHandSuit(Who, Trumps)
                If SecondCard > 0 Then
                    SecondSuit = Cards(SecondCard).TheSuit
                    PlayTheCard(Who, SecondCard, 2)
                    Exit Sub
                End If
            End If 'if no trumps were played and we did nto have any cards from the suit led we're about to dump on our trasmate do it it should never randomly dump our bower

            ' If no trump was played, discard the lowest card outside trump. Only if every card is
            ' trump does it fall back to the lowest card of any suit.
            SecondCard = GetLowestCardHandNoTrumps(Who) 'play the lowest non training card from our hand
            If SecondCard > 0 Then
                SecondSuit = Cards(SecondCard).TheSuit
                PlayTheCard(Who, SecondCard, 2)
                Exit Sub
            End If
            SecondCard = GetLowestCardHand(Who)
            If SecondCard > 0 Then
                SecondSuit = Cards(SecondCard).TheSuit
                PlayTheCard(Who, SecondCard, 2)
                Exit Sub
            End If
            ' Last resort: the first card Who still holds, in index order.
            For X = 1 To 48           'if we are here then there are only trumps
                If Cards(X).Position = Who Then
                    SecondCard = X
                    SecondSuit = Cards(X).TheSuit
                    PlayTheCard(Who, SecondCard, 2)
                    Exit Sub
                End If
            Next

            MsgBox(" if you are here then second player with trumps could not find a card to play")

        End If

    End Sub

    ''' <summary>
    ''' Moves a played card face up to its seat's spot in the trick area. West and East share y 241,
    ''' while North and South share x 300.
    ''' </summary>
    Private Sub MoveCardPlayed(ByVal WhichBot As Players, ByVal WhichCard As Integer)

        ' The move uses a pause 150 ms longer than the game speed, and DelayMS is set back to
        ' Speed at the end.
        DelayMS = My.Settings.Speed + 150

        Select Case WhichBot        'move the card from the player's hand to the trick position

            Case Players.West

                TheCards(WhichCard).Image = Cards(WhichCard).CardImage     'make the card face up
                TheCards(WhichCard).BringToFront()
                TheCards(WhichCard).Location = New Point(210, 241)         'move the card to the play area
                TheCards(WhichCard).BringToFront()
                PauseIt()
                ' CardPlayed is set before SortHand runs for the same seat.
                Cards(WhichCard).CardPlayed = True      'set the card @ played
                CardSndSlow()
                PauseIt()
                SortHand(Players.West)

            Case Players.North

                TheCards(WhichCard).Image = Cards(WhichCard).CardImage     'make the card face up
                TheCards(WhichCard).BringToFront()
                TheCards(WhichCard).Location = New Point(300, 162)         'move the card to the play area
                TheCards(WhichCard).BringToFront()
                PauseIt()
                Cards(WhichCard).CardPlayed = True      'set the card @ played
                CardSndSlow()
                PauseIt()
                SortHand(Players.North)

            Case Players.East

                TheCards(WhichCard).Image = Cards(WhichCard).CardImage     'make the card face up
                TheCards(WhichCard).BringToFront()
                TheCards(WhichCard).Location = New Point(380, 241)         'move the card to the play area
                TheCards(WhichCard).BringToFront()
                PauseIt()
                Cards(WhichCard).CardPlayed = True      'set the card @ played
                CardSndSlow()
                PauseIt()
                SortHand(Players.East)

            Case Players.South
                TheCards(WhichCard).Image = Cards(WhichCard).CardImage    'make the card face up
                TheCards(WhichCard).BringToFront()
                TheCards(WhichCard).Location = New Point(300, 311)        'move the card to the play area
                TheCards(WhichCard).BringToFront()
                PauseIt()
                Cards(WhichCard).CardPlayed = True     'set the card as played
                CardSndSlow()
                PauseIt()
                SortHand(Players.South)

        End Select

        DelayMS = My.Settings.Speed

    End Sub

    ''' <summary>
    ''' Shows who played which card in the status line and pauses 250 ms so it can be read.
    ''' </summary>
    Private Sub HasPlayedNotice(ByVal WhichPlayer As Players, ByVal WhichCard As Integer)

        DelayMS = 250

        If WhichPlayer = Players.South Then


            UpdateStatus(My.Settings.PlayerName & " has played " & Cards(WhichCard).DisplayName, 1)
            PauseIt()


        ElseIf WhichPlayer = Players.West Then

            UpdateStatus(My.Settings.WestName & " has played " & Cards(WhichCard).DisplayName, 1)
            PauseIt()


        ElseIf WhichPlayer = Players.North Then

            UpdateStatus(My.Settings.PartnerName & " has played " & Cards(WhichCard).DisplayName, 1)
            PauseIt()


        ElseIf WhichPlayer = Players.East Then

            UpdateStatus(My.Settings.EastName & " has played " & Cards(WhichCard).DisplayName, 1)
            PauseIt()

        End If

        ' This leaves DelayMS at 150, not at My.Settings.Speed as MoveCardPlayed does.
        DelayMS = 150

    End Sub


End Class
