' Runs one hand of a four-seat trick-taking card game on the Table form and then scores it.
' DealTheCards cuts for or rotates the dealer, deals twelve cards to each seat, and calls
' GetTheBids with the seat after the dealer. It then plays twelve tricks, waiting in
' Application.DoEvents loops on the PlayerHasPlayed and ActionCompleted flags whenever the human
' South seat must act. GetHandPoints settles the scores and calls DealTheCards again, so the two
' methods call each other and each new hand runs inside the previous call. BtnMakeBid_Click checks
' South's bid from the radio buttons and reports the outcome through PlayerHasBid,
' PlayerBids(South) and BidSuit(South).
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters here. The deck is sorted and shuffled and the table cleared
    ''' before any card moves. Dealer and PlayerLeading are fixed before dealing, because both the
    ''' deal order and GetTheBids depend on them.
    ''' </summary>
    Private Sub DealTheCards()
        SortDeck()
        PlayShuffle()

        ClearTable()

        ' Randomize reseeds the Visual Basic Rnd generator from the system timer before the dealer
        ' cut.
        Randomize()
        Dim DealRound As Byte

        ' On the first hand of a game the dealer comes from RandomNumber; afterwards it rotates.
        ' In both cases the first bidder is the seat after the dealer in the cycle East, South,
        ' West, North, East. For example, dealer West gives North as the first bidder.
        If GameStarted = False Then
            Dealer = RandomNumber(4, 1)
            If Dealer = Players.East Then
                PlayerLeading = Players.South
                UpdateStatus("Dealer has been chosen with cut of cards and is " & My.Settings.EastName & " . Bidding first is " & My.Settings.PlayerName, 1)
            Else
                If Dealer = Players.South Then
                    PlayerLeading = Players.West
                    UpdateStatus("Dealer has been chosen with cut of cards and is " & My.Settings.PlayerName & " . Bidding first is " & My.Settings.WestName, 1)
                Else
                    If Dealer = Players.West Then
                        PlayerLeading = Players.North
                        UpdateStatus("Dealer has been chosen with cut of cards and is " & My.Settings.WestName & " . Bidding first is " & My.Settings.PartnerName, 1)
                    Else
                        If Dealer = Players.North Then
                            PlayerLeading = Players.East
                            UpdateStatus("Dealer has been chosen with cut of cards and is " & My.Settings.PartnerName & " . Bidding first is " & My.Settings.EastName, 1)
                        End If
                    End If
                End If
            End If
        Else
            ' Rotation moves the dealer one seat along the same cycle. If East dealt last hand,
            ' South deals now and West bids first. If Dealer holds none of the four seats, neither
            ' Dealer nor PlayerLeading changes.
            If Dealer = Players.East Then
                Dealer = Players.South
                PlayerLeading = Players.West
                UpdateStatus("Dealer by rotation is " & My.Settings.PlayerName & " . Bidding first is " & My.Settings.WestName, 1)
            Else
                If Dealer = Players.South Then
                    Dealer = Players.West
                    PlayerLeading = Players.North
                    UpdateStatus("Dealer by rotation is " & My.Settings.WestName & " . Bidding first is " & My.Settings.PartnerName, 1)
                Else
                    If Dealer = Players.West Then
                        Dealer = Players.North
                        PlayerLeading = Players.East
                        UpdateStatus("Dealer by rotation is " & My.Settings.PartnerName & " . Bidding first is " & My.Settings.EastName, 1)
                    Else
                        If Dealer = Players.North Then
                            Dealer = Players.East
                            PlayerLeading = Players.South
                            UpdateStatus("Dealer by rotation " & My.Settings.EastName & " . Bidding first is " & My.Settings.PlayerName, 1)
                        End If
                    End If
                End If
            End If
        End If


        ' GameStarted is set after the dealer is chosen, so the next call rotates the dealer
        ' instead of cutting again. GetHandPoints clears it to force a fresh cut for a new game.
        GameStarted = True
        HandNumber = CType(HandNumber + 1, Byte)

        LblRndNumber.Text = " Round No. " & HandNumber

        ' Twelve passes of four cards give each seat 12 cards, 48 in all. Each pass starts with
        ' the seat after the dealer and follows the cycle. The final Else covers South as dealer,
        ' with West receiving first, and also any other Dealer value.
        If Dealer = Players.West Then
            For DealRound = 1 To 12
                MoveCardNorth()
                MoveCardEast()
                MoveCardSouth()
                MoveCardWest()
            Next

        Else
            If Dealer = Players.North Then
                For DealRound = 1 To 12
                    MoveCardEast()
                    MoveCardSouth()
                    MoveCardWest()
                    MoveCardNorth()
                Next
            Else
                If Dealer = Players.East Then
                    For DealRound = 1 To 12
                        MoveCardSouth()
                        MoveCardWest()
                        MoveCardNorth()
                        MoveCardEast()
                    Next
                Else
                    For DealRound = 1 To 12
                        MoveCardWest()
                        MoveCardNorth()
                        MoveCardEast()
                        MoveCardSouth()
                    Next
                End If
            End If
        End If

        ' Bidding starts from PlayerLeading, which at this point is the seat after the dealer.
        GetTheBids(PlayerLeading)

        ' Each pass of this loop plays one trick. PlayerLeading is read at the start of every
        ' trick, so whichever seat it holds then leads; this loop never assigns it. PlayingSecond,
        ' PlayingThird and PlayingFourth record the seat in each position, following the same
        ' cycle. If PlayerLeading holds none of the four seats, the pass does nothing.
        For TrickNumber As Integer = 1 To 12

            ' South is the human seat, so there is no PlayFirstCard call when South leads. The
            ' human's click supplies the lead card.
            If PlayerLeading = Players.South Then
                'Play South across the board partner
                PlayersTurn = True
                UpdateStatus(My.Settings.PlayerName & " your turn to play a card. Please click on card to play.", 1)
                ' Application.DoEvents keeps the form processing messages during this busy-wait,
                ' so a card click can be handled and set PlayerHasPlayed. Without it the loop
                ' would never see the flag change and the window would freeze.
                Do Until PlayerHasPlayed = True
                    Application.DoEvents()
                Loop
                ' The flag is reset straight after the wait so the next trick's wait starts from
                ' False. PlayersTurn stays False while the computer seats play.
                PlayerHasPlayed = False
                PlayersTurn = False
                PauseIt()
                PlayingSecond = Players.West
                PlaySecondCard(Players.West)
                PauseIt()
                PlayingThird = Players.North
                PlayThirdCard(Players.North)
                PauseIt()
                PlayingFourth = Players.East
                PlayFourthCard(Players.East)
                PauseIt()
                ShowTheTricks()
                ' The Next Trick button is brought forward and the code waits on ActionCompleted.
                ' The finished trick stays on view until the user moves on, and the flag is then
                ' cleared for the next trick.
                CmdNextTrick.Visible = True
                CmdNextTrick.BringToFront()
                CmdNextTrick.Update()
                Do
                    Application.DoEvents()
                Loop Until ActionCompleted = True
                ActionCompleted = False
                ' Leaving at trick 12 ends the loop exactly where the For would, going straight on
                ' to scoring.
                If TrickNumber = 12 Then
                    Exit For
                End If
            Else
                If PlayerLeading = Players.West Then
                    'Play West on right partner is North
                    PlayFirstCard(Players.West)
                    PlayingSecond = Players.North
                    PlaySecondCard(Players.North)
                    PlayingThird = Players.East
                    PlayThirdCard(Players.East)
                    PlayingFourth = Players.South
                    PlayersTurn = True
                    UpdateStatus(My.Settings.PlayerName & " your turn to play a card. Please click on card to play.", 1)

                    Do Until PlayerHasPlayed = True
                        Application.DoEvents()
                    Loop
                    PlayerHasPlayed = False
                    PlayersTurn = False
                    PauseIt()
                    ShowTheTricks()
                    CmdNextTrick.Visible = True
                    CmdNextTrick.BringToFront()
                    CmdNextTrick.Update()
                    Do
                        Application.DoEvents()
                    Loop Until ActionCompleted = True
                    ActionCompleted = False
                    If TrickNumber = 12 Then
                        Exit For
                    End If
                Else
                    ' North leads and East follows, then the human plays third. West plays fourth
                    ' only after the wait ends.
                    If PlayerLeading = Players.North Then

                        ' schedule script for Player North first card second card then player East
                        PlayFirstCard(Players.North)
                        PlayingSecond = Players.East
                        PlaySecondCard(Players.East)
                        PlayingThird = Players.South
                        PlayersTurn = True
                        UpdateStatus(My.Settings.PlayerName & " your turn to play a card. Please click on card to play.", 1)
                        Do Until PlayerHasPlayed = True
                            Application.DoEvents()
                        Loop
                        PlayerHasPlayed = False
                        PlayersTurn = False
                        PauseIt()
                        PlayingFourth = Players.West
                        PlayFourthCard(Players.West)
                        ShowTheTricks()
                        CmdNextTrick.Visible = True
                        CmdNextTrick.BringToFront()
                        CmdNextTrick.Update()
                        Do
                            Application.DoEvents()
                        Loop Until ActionCompleted = True
                        ActionCompleted = False
                        If TrickNumber = 12 Then
                            Exit For
                        End If
                    ElseIf PlayerLeading = Players.East Then
                        'schedule scipt for Player East send card out then South card
                        PlayFirstCard(Players.East)
                        ' East leads and the human plays second. West and North complete the trick
                        ' after the wait.
                        PlayingSecond = Players.South
                        PlayersTurn = True
                        UpdateStatus(My.Settings.PlayerName & " your turn to play a card. Please click on card to play.", 1)
                        Do Until PlayerHasPlayed = True
                            Application.DoEvents()
                        Loop
                        PlayerHasPlayed = False
                        PlayersTurn = False
                        PauseIt()
                        PlayingThird = Players.West
                        PlayThirdCard(Players.West)
                        PlayingFourth = Players.North
                        PlayFourthCard(Players.North)
                        ShowTheTricks()
                        CmdNextTrick.Visible = True
                        CmdNextTrick.BringToFront()
                        CmdNextTrick.Update()
                        Do
                            Application.DoEvents()
                        Loop Until ActionCompleted = True
                        ActionCompleted = False
                        If TrickNumber = 12 Then
                            Exit For
                        End If
                    End If
                End If
            End If
        Next TrickNumber

        ' Scoring follows the twelfth trick. GetHandPoints deals the next hand itself, so a new
        ' hand runs inside this call rather than after it returns.
        GetHandPoints()

    End Sub

    ''' <summary>
    ''' Scores the hand for whichever team holds a positive bid: TeamBidW for West/East, TeambidP
    ''' for South/North. A made bid adds each team's own tricks. A failed bid subtracts the bid from
    ''' the bidders while the other side still gains. After updating the score labels and showing
    ''' the result, it checks the target score and deals again.
    ''' </summary>
    Private Sub GetHandPoints()
        Dim TrickPointsA As Integer = 0
        Dim TrickPointsP As Integer = 0

        If TeamBidW > 0 Then
            ' West and East are counted as the opponents and South and North as the player's
            ' team. For example, a bid of 7 with 4 + 4 tricks adds 8, while 6 tricks taken
            ' subtracts the 7 bid.
            TrickPointsA = Tricks(West) + Tricks(East)
            TrickPointsP = Tricks(North) + Tricks(South)

            ' Equal counts as made: a bid of 7 with exactly 7 tricks adds 7. In this case only
            ' WTeamScores is compared with the target, although both scores grew.
            If TrickPointsA >= TeamBidW Then
                WTeamScores += TrickPointsA
                LblWTeamScore.Text = "Score: " & WTeamScores
                PTeamScores += TrickPointsP
                LblYourTeamScore.Text = "Score: " & PTeamScores
                ModMessagMsgBox.Result = MBox("Your opponents made their bid and receive points " & TrickPointsA & " with your team scoring " & TrickPointsP & ".", "Right", , , 1, "Won Their Bid")
                ' Reaching TargetScore ends the game. My.Settings.NGWOpp is incremented and Save
                ' persists it in the user settings before a new game is offered.
                If WTeamScores >= My.Settings.TargetScore Then
                    My.Settings.NGWOpp = My.Settings.NGWOpp + 1
                    My.Settings.Save()
                    ModMessagMsgBox.Result = MBox("Your opponents also won the game having reached the target score. Play another game or exit?", "Play", "Exit", , 1, "Play again?")
                    ' Message 0 resets GameStarted so the next deal cuts for a new dealer. Any
                    ' other value closes the form, which asks first; on No the next hand is dealt.
                    If ModMessagMsgBox.Message = 0 Then
                        GameStarted = False
                        DealTheCards()
                        Exit Sub
                    Else
                        Me.Close()
                    End If
                End If
                DealTheCards()
            Else
                ' The bidders lose exactly their bid: a bid of 8 with 6 tricks takes 8 off
                ' WTeamScores. South/North add PTeamTricks. Only PTeamScores is then compared with
                ' the target.
                WTeamScores -= TeamBidW
                LblWTeamScore.Text = "Score: " & WTeamScores
                PTeamScores += PTeamTricks
                LblYourTeamScore.Text = "Score: " & PTeamScores
                ModMessagMsgBox.Result = MBox("Your opponents did not make their bid and lose points " & TeamBidW & " but your team receive points " & TrickPointsP & ".", "Right", , , 1, "They lost the bid")
                If PTeamScores >= My.Settings.TargetScore Then
                    My.Settings.NGWP = My.Settings.NGWP + 1
                    My.Settings.Save()
                    ModMessagMsgBox.Result = MBox("Your team also won the game having reached the target score. Play another game or exit?", "Play", "Exit", , 1, "Play again?")
                    If ModMessagMsgBox.Message = 0 Then
                        GameStarted = False
                        DealTheCards()
                        Exit Sub
                    Else
                        Me.Close()
                    End If
                End If
                DealTheCards()
            End If

        End If

        ' South/North are scored the same way. A bid of 5 with 6 tricks adds 6 to PTeamScores, and
        ' West/East add the 6 they took. Taking 4 instead subtracts 5, and West/East add their 8.
        If TeambidP > 0 Then
            TrickPointsA = Tricks(West) + Tricks(East)
            TrickPointsP = Tricks(North) + Tricks(South)

            If TrickPointsP >= TeambidP Then
                PTeamScores += TrickPointsP
                LblYourTeamScore.Text = "Score: " & PTeamScores
                WTeamScores += TrickPointsA
                LblWTeamScore.Text = "Score: " & WTeamScores
                ModMessagMsgBox.Result = MBox("You team made the bid and receive points " & TrickPointsP & " with their team scoring " & TrickPointsA & ".", "Right", , , 1, "You win")
                ' A made South/North bid checks only PTeamScores against the target. On a win it
                ' increments NGWP and saves it.
                If PTeamScores >= My.Settings.TargetScore Then
                    My.Settings.NGWP = My.Settings.NGWP + 1
                    My.Settings.Save()
                    ModMessagMsgBox.Result = MBox("Congratulations - you also won the game having reached the target score. Play another game or exit?", "Play Again", "Exit", , 2, "Play again?")
                    If ModMessagMsgBox.Message = 0 Then
                        GameStarted = False
                        DealTheCards()
                        Exit Sub
                    Else
                        Me.Close()
                    End If
                End If
                DealTheCards()
            Else
                ' TrickPointsA was counted at the top of this branch, so the opponents' gain uses
                ' this hand's tricks.
                PTeamScores -= TeambidP
                LblYourTeamScore.Text = "Score: " & PTeamScores
                WTeamScores += TrickPointsA
                LblWTeamScore.Text = "Score: " & WTeamScores
                ModMessagMsgBox.Result = MBox("You team did not make the bid and lose points " & TeambidP & " but their team receive trick points " & TrickPointsA & ".", "Right", , , 1, "They lost the bid")
                ' After a failed South/North bid, only WTeamScores can end the game.
                If WTeamScores >= My.Settings.TargetScore Then
                    My.Settings.NGWOpp = My.Settings.NGWOpp + 1
                    My.Settings.Save()
                    ModMessagMsgBox.Result = MBox("unfortunately their team also won the game having reached the target score. Play another game or exit?", "Play", "Exit", , 1, "Play again?")
                    If ModMessagMsgBox.Message = 0 Then
                        GameStarted = False
                        DealTheCards()
                        Exit Sub
                    Else
                        Me.Close()
                    End If
                End If
                DealTheCards()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads South's bid from the radio buttons. PlayerHasBid is True after a pass or an accepted
    ''' bid and False after a refusal. PlayerBids(South) and BidSuit(South) hold the accepted
    ''' values.
    ''' </summary>
    Private Sub BtnMakeBid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnMakeBid.Click
        ' A pass records a bid of 0, hides BidBox and unchecks every button, so the box reopens
        ' blank. It exits before any checks, even if tricks or a suit were also ticked.
        If RBIpass.Checked = True Then
            PlayerBids(South) = 0
            PlayerHasBid = True
            LblPBid.Text = My.Settings.PlayerName & "PASS"
            UpdateStatus(My.Settings.PlayerName & " has passed", 1)
            BidBox.Visible = False
            Me.Visible = True
            RBTricks1.Checked = False
            RBTricks2.Checked = False
            RBTricks3.Checked = False
            RBTricks4.Checked = False
            RBTricks5.Checked = False
            RBTricks6.Checked = False
            RBTricks7.Checked = False
            RBTricks8.Checked = False
            RBTricks9.Checked = False
            RBTricks10.Checked = False
            RBTricks11.Checked = False
            RBTricks12.Checked = False
            RBDiamonds.Checked = False
            RBNoTrumps.Checked = False
            RBSpades.Checked = False
            RBHearts.Checked = False
            RBClubs.Checked = False
            RBIpass.Checked = False
            Exit Sub
        End If

        ' Only the tricks button checked now sets the bid, so a refused earlier bid is not kept.
        PlayerBids(South) = 0
        ' If more than one tricks button were checked, the highest would stand, because each later
        ' line overwrites the earlier ones.
        If RBTricks1.Checked = True Then PlayerBids(South) = 1
        If RBTricks2.Checked = True Then PlayerBids(South) = 2
        If RBTricks3.Checked = True Then PlayerBids(South) = 3
        If RBTricks4.Checked = True Then PlayerBids(South) = 4
        If RBTricks5.Checked = True Then PlayerBids(South) = 5
        If RBTricks6.Checked = True Then PlayerBids(South) = 6
        If RBTricks7.Checked = True Then PlayerBids(South) = 7
        If RBTricks8.Checked = True Then PlayerBids(South) = 8
        If RBTricks9.Checked = True Then PlayerBids(South) = 9
        If RBTricks10.Checked = True Then PlayerBids(South) = 10
        If RBTricks11.Checked = True Then PlayerBids(South) = 11
        If RBTricks12.Checked = True Then PlayerBids(South) = 12

        ' The bid must be strictly above every other seat's current bid: with West at 6, a bid of
        ' 6 is refused and 7 is accepted. A refusal clears only the tricks buttons and keeps the
        ' suit choice. BidBox stays visible for another try.
        If PlayerBids(South) > 0 Then
            If PlayerBids(West) >= PlayerBids(South) Or PlayerBids(East) >= PlayerBids(South) Or PlayerBids(North) >= PlayerBids(South) Then
                ModMessagMsgBox.Result = MBox(My.Settings.PlayerName & " there is already a higher or equal bid, please try again or Pass", "Right", , , 1, "Try Again")
                PlayerHasBid = False
                RBTricks1.Checked = False
                RBTricks2.Checked = False
                RBTricks3.Checked = False
                RBTricks4.Checked = False
                RBTricks5.Checked = False
                RBTricks6.Checked = False
                RBTricks7.Checked = False
                RBTricks8.Checked = False
                RBTricks9.Checked = False
                RBTricks10.Checked = False
                RBTricks11.Checked = False
                RBTricks12.Checked = False
                Me.Visible = True
                Exit Sub
            End If

        End If
        ' A number of tricks needs a suit or No Trumps. A refusal clears the tricks buttons and
        ' leaves the box open.
        If PlayerBids(South) > 0 Then
            If Not RBDiamonds.Checked And Not RBHearts.Checked And Not RBClubs.Checked And Not RBSpades.Checked And Not RBNoTrumps.Checked Then
                ModMessagMsgBox.Result = MBox(My.Settings.PlayerName & " your must choose a trump suit or No Trumps. Make your tricks bid again and choose a trump.", "Right", , , 1, "Must Choose Trump with tricks.")
                PlayerHasBid = False
                RBTricks1.Checked = False
                RBTricks2.Checked = False
                RBTricks3.Checked = False
                RBTricks4.Checked = False
                RBTricks5.Checked = False
                RBTricks6.Checked = False
                RBTricks7.Checked = False
                RBTricks8.Checked = False
                RBTricks9.Checked = False
                RBTricks10.Checked = False
                RBTricks11.Checked = False
                RBTricks12.Checked = False
                Me.Visible = True
                Exit Sub
            End If
        End If

        ' The reverse case: a suit with no tricks is refused, and only the suit buttons are
        ' cleared.
        If PlayerBids(South) = 0 Then
            If RBDiamonds.Checked Or RBHearts.Checked Or RBClubs.Checked Or RBSpades.Checked Or RBNoTrumps.Checked Then
                PlayerHasBid = False

                ModMessagMsgBox.Result = MBox(My.Settings.PlayerName & " you must bid some tricks as well as a trumps suit", "Right", , , 1, "Try Again or Pass")
                PlayerHasBid = False
                RBDiamonds.Checked = False
                RBNoTrumps.Checked = False
                RBSpades.Checked = False
                RBHearts.Checked = False
                RBClubs.Checked = False
                Me.Visible = True
                Exit Sub
            End If
        End If

        ' RBIpass is always False here, because a checked Pass exits at the top. This branch
        ' therefore fires when neither tricks nor a suit were chosen, and it refuses the bid
        ' without clearing anything.
        If PlayerBids(South) = 0 And RBIpass.Checked = False Then
            'first bid of round not passed
            PlayerHasBid = False
            ModMessagMsgBox.Result = MBox(My.Settings.PlayerName & " you must bid to make some tricks or click on Pass", "Right", , , 1, "Try Again")
            Exit Sub
        End If

        ' No Trumps is stored as Suits.NoSuit. The checks run in order, so if more than one suit
        ' were checked, Diamonds would win, then Clubs, Hearts and Spades.
        If RBDiamonds.Checked Then
            BidSuit(South) = Suits.Diamonds
            RBIpass.Checked = False
        ElseIf RBClubs.Checked Then
            RBIpass.Checked = False
            BidSuit(South) = Suits.Clubs
        ElseIf RBHearts.Checked Then
            RBIpass.Checked = False
            BidSuit(South) = Suits.Hearts
        ElseIf RBSpades.Checked Then
            RBIpass.Checked = False
            BidSuit(South) = Suits.Spades
        ElseIf RBNoTrumps.Checked Then
            RBIpass.Checked = False
            BidSuit(South) = Suits.NoSuit
        End If

        ' An accepted bid shows its count, sets PlayerHasBid and clears every tricks and suit
        ' button. It then hides BidBox so the form's table is in view again.
        LblPTricks.Text = "Tricks " & PlayerBids(South)
        PlayerHasBid = True
        RBTricks1.Checked = False
        RBTricks2.Checked = False
        RBTricks3.Checked = False
        RBTricks4.Checked = False
        RBTricks5.Checked = False
        RBTricks6.Checked = False
        RBTricks7.Checked = False
        RBTricks8.Checked = False
        RBTricks9.Checked = False
        RBTricks10.Checked = False
        RBTricks11.Checked = False
        RBTricks12.Checked = False
        RBDiamonds.Checked = False
        RBNoTrumps.Checked = False
        RBSpades.Checked = False
        RBHearts.Checked = False
        RBClubs.Checked = False
        BidBox.Visible = False
        Me.Visible = True
    End Sub

End Class
