' Runs the bidding for the card table: each seat is asked for a bid in turn, computer seats score
' their hands to pick a suit and a trick count, and a winning bid sets the trump suit. GetBidWho
' handles one seat; for South it waits on the bid box, for the others it calls ComputerBid, which
' scores all four suits through GetPointsTrumps. A computer bid stands only when it beats every
' other entry in PlayerBids, and PlaceTrumpsImg then records it in TeamBidW or TeambidP, sets
' Trumps and redraws the trump picture and label. PlayerBids, BidSuit, Trumps, DelayMS and
' PlayerHasBid are form fields shared across these calls, so a seat's BidSuit entry has to be
' written before its bid is placed.
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records a winning bid and makes WhichSuit the trump suit. East and West write their bid to
    ''' TeamBidW and zero TeambidP, while North and South do the reverse, so only the team of the
    ''' latest winning bid keeps a nonzero value. Example: North wins with 4 (TeambidP 4, TeamBidW
    ''' 0), then East overbids with 5 (TeamBidW 5, TeambidP 0). A WhichSuit other than the five
    ''' listed suits leaves Trumps as it was, though the team bid is still written.
    ''' </summary>
    Private Sub PlaceTrumpsImg(ByVal Who As Players, ByVal WhichSuit As Suits)
        If Who = Players.East Then
            TeamBidW = PlayerBids(East)
            TeambidP = 0
            If WhichSuit = Suits.Diamonds Then
                Trumps = Suits.Diamonds
                UpdateStatus("Trumps are currently Diamonds.", 1)
            ElseIf WhichSuit = Suits.Clubs Then
                Trumps = Suits.Clubs
                UpdateStatus("Trumps are currently Clubs.", 1)
            ElseIf WhichSuit = Suits.Hearts Then
                Trumps = Suits.Hearts
                UpdateStatus("Trumps are currently Hearts.", 1)
            ElseIf WhichSuit = Suits.Spades Then
                Trumps = Suits.Spades
                UpdateStatus("Trumps are currently Spades.", 1)
            ElseIf WhichSuit = Suits.NoSuit Then
                Trumps = Suits.NoSuit
                UpdateStatus("No Trumps are currently bid.", 1)
            End If
        ElseIf Who = Players.South Then
            TeambidP = PlayerBids(South)
            TeamBidW = 0
            If WhichSuit = Suits.Diamonds Then
                Trumps = Suits.Diamonds
                UpdateStatus("Trumps are currently Diamonds.", 1)
            ElseIf WhichSuit = Suits.Clubs Then
                Trumps = Suits.Clubs
                UpdateStatus("Trumps are currently Clubs.", 1)
            ElseIf WhichSuit = Suits.Hearts Then
                Trumps = Suits.Hearts
                UpdateStatus("Trumps are currently Hearts.", 1)
            ElseIf WhichSuit = Suits.Spades Then
                Trumps = Suits.Spades
                UpdateStatus("Trumps are currently Spades.", 1)
            ElseIf WhichSuit = Suits.NoSuit Then
                Trumps = Suits.NoSuit
                UpdateStatus("No Trumps are currently bid.", 1)
            End If

        ElseIf Who = Players.North Then
            TeambidP = PlayerBids(North)
            TeamBidW = 0
            If WhichSuit = Suits.Diamonds Then
                Trumps = Suits.Diamonds
                UpdateStatus("Trumps are currently Diamonds.", 1)
            ElseIf WhichSuit = Suits.Clubs Then
                Trumps = Suits.Clubs
                UpdateStatus("Trumps are currently Clubs.", 1)
            ElseIf WhichSuit = Suits.Hearts Then
                Trumps = Suits.Hearts
                UpdateStatus("Trumps are currently Hearts.", 1)
            ElseIf WhichSuit = Suits.Spades Then
                Trumps = Suits.Spades
                UpdateStatus("Trumps are currently Spades.", 1)
            ElseIf WhichSuit = Suits.NoSuit Then
                Trumps = Suits.NoSuit
                UpdateStatus("No Trumps are currently bid.", 1)
            End If
        ElseIf Who = Players.West Then
            TeamBidW = PlayerBids(West)
            TeambidP = 0
            If WhichSuit = Suits.Diamonds Then
                Trumps = Suits.Diamonds
                UpdateStatus("Trumps are currently Diamonds.", 1)
            ElseIf WhichSuit = Suits.Clubs Then
                Trumps = Suits.Clubs
                UpdateStatus("Trumps are currently Clubs.", 1)
            ElseIf WhichSuit = Suits.Hearts Then
                Trumps = Suits.Hearts
                UpdateStatus("Trumps are currently Hearts.", 1)
            ElseIf WhichSuit = Suits.Spades Then
                Trumps = Suits.Spades
                UpdateStatus("Trumps are currently Spades.", 1)
            ElseIf WhichSuit = Suits.NoSuit Then
                Trumps = Suits.NoSuit
                UpdateStatus("No Trumps is currently bid.", 1)
            End If
        End If

        'show the picture and name of the current trump suit

        Select Case Trumps
            ' The picture and label follow the stored Trumps rather than WhichSuit, so when
            ' WhichSuit matched no branch above they keep showing the previous trump suit.
            Case Suits.Diamonds
                Me.PictureBox1.Image = My.Resources.DIAMONDSIMAGE
                LblTrumps.Text = "Diamonds"
            Case Suits.Clubs
                Me.PictureBox1.Image = My.Resources.CLUBSIMAGE
                LblTrumps.Text = "Clubs"
            Case Suits.Hearts
                Me.PictureBox1.Image = My.Resources.HEARTSIMAGE
                LblTrumps.Text = "Hearts"
            Case Suits.Spades
                Me.PictureBox1.Image = My.Resources.SPADESIMAGE
                LblTrumps.Text = "Spades"
            Case Suits.NoSuit
                Me.PictureBox1.Image = My.Resources.NOSUITIMAGE
                LblTrumps.Text = "No Trumps"
        End Select
        ' Called only after Trumps and the display have changed, so it runs with the new trump
        ' suit in place.
        InitializeCards()
    End Sub

    ''' <summary>
    ''' Scores how strong Who's hand would be with WhichSuit as trumps by scanning card slots 1 to
    ''' 48 and adding points for each card whose Position is Who. Each matching slot adds its
    ''' points, so two cards of the same rank and suit both count. Example in Clubs: Jack 35, Ace 30
    ''' and Ten 15 of Clubs plus the Jack of Spades at 31 give 111. NoSuit or any value outside the
    ''' four suits matches no branch and returns 0.
    ''' </summary>
    Private Function GetPointsTrumps(ByVal Who As Players, ByVal WhichSuit As Suits) As Integer

        Dim ReturnValue As Integer
        Dim PointsDiamonds As Integer = 0
        Dim PointsClubs As Integer = 0
        Dim PointsHearts As Integer = 0
        Dim PointsSpades As Integer = 0

        If WhichSuit = Suits.Diamonds Then
            ' First pass counts the trump suit itself; the Jack ranks highest at 35, above the Ace
            ' at 30, and ranks not listed add nothing.
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Diamonds Then
                        If Cards(I).Rank = Ranks.Nine Then
                            PointsDiamonds = PointsDiamonds + 12
                        ElseIf Cards(I).Rank = Ranks.Ten Then
                            PointsDiamonds = PointsDiamonds + 15
                        ElseIf Cards(I).Rank = Ranks.Queen Then
                            PointsDiamonds = PointsDiamonds + 20
                        ElseIf Cards(I).Rank = Ranks.King Then
                            PointsDiamonds = PointsDiamonds + 25
                        ElseIf Cards(I).Rank = Ranks.Ace Then
                            PointsDiamonds = PointsDiamonds + 30
                        ElseIf Cards(I).Rank = Ranks.Jack Then
                            PointsDiamonds = PointsDiamonds + 35
                        End If
                    End If
                End If
            Next I
            ' Second pass adds 31 for the Jack of Hearts, the other red suit, so it counts just
            ' below the Diamonds Jack. Each suit takes the Jack of its same-colour partner this
            ' way.
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Hearts Then
                        If Cards(I).Rank = Ranks.Jack Then
                            PointsDiamonds = PointsDiamonds + 31
                        End If
                    End If
                End If
            Next I
            ReturnValue = PointsDiamonds
        ElseIf WhichSuit = Suits.Hearts Then
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Hearts Then
                        If Cards(I).Rank = Ranks.Nine Then
                            PointsHearts = PointsHearts + 12
                        ElseIf Cards(I).Rank = Ranks.Ten Then
                            PointsHearts = PointsHearts + 15
                        ElseIf Cards(I).Rank = Ranks.Queen Then
                            PointsHearts = PointsHearts + 20
                        ElseIf Cards(I).Rank = Ranks.King Then
                            PointsHearts = PointsHearts + 25
                        ElseIf Cards(I).Rank = Ranks.Ace Then
                            PointsHearts = PointsHearts + 30
                        ElseIf Cards(I).Rank = Ranks.Jack Then
                            PointsHearts = PointsHearts + 35
                        End If
                    End If
                End If
            Next I
            ' The Diamonds Jack adds 31 to Hearts, mirroring the Diamonds case.
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Diamonds Then
                        If Cards(I).Rank = Ranks.Jack Then
                            PointsHearts = PointsHearts + 31
                        End If
                    End If
                End If
            Next I
            ReturnValue = PointsHearts
        ElseIf WhichSuit = Suits.Clubs Then
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Clubs Then
                        If Cards(I).Rank = Ranks.Nine Then
                            PointsClubs = PointsClubs + 12
                        ElseIf Cards(I).Rank = Ranks.Ten Then
                            PointsClubs = PointsClubs + 15
                        ElseIf Cards(I).Rank = Ranks.Queen Then
                            PointsClubs = PointsClubs + 20
                        ElseIf Cards(I).Rank = Ranks.King Then
                            PointsClubs = PointsClubs + 25
                        ElseIf Cards(I).Rank = Ranks.Ace Then
                            PointsClubs = PointsClubs + 30
                        ElseIf Cards(I).Rank = Ranks.Jack Then
                            PointsClubs = PointsClubs + 35
                        End If
                    End If
                End If
            Next I
            ' The Spades Jack adds 31 to Clubs.
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Spades Then
                        If Cards(I).Rank = Ranks.Jack Then
                            PointsClubs = PointsClubs + 31
                        End If
                    End If
                End If
            Next I
            ReturnValue = PointsClubs
        ElseIf WhichSuit = Suits.Spades Then
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Spades Then
                        If Cards(I).Rank = Ranks.Nine Then
                            PointsSpades = PointsSpades + 12
                        ElseIf Cards(I).Rank = Ranks.Ten Then
                            PointsSpades = PointsSpades + 15
                        ElseIf Cards(I).Rank = Ranks.Queen Then
                            PointsSpades = PointsSpades + 20
                        ElseIf Cards(I).Rank = Ranks.King Then
                            PointsSpades = PointsSpades + 25
                        ElseIf Cards(I).Rank = Ranks.Ace Then
                            PointsSpades = PointsSpades + 30
                        ElseIf Cards(I).Rank = Ranks.Jack Then
                            PointsSpades = PointsSpades + 35
                        End If
                    End If
                End If
            Next I
            ' The Clubs Jack adds 31 to Spades.
            For I = 1 To 48
                If Cards(I).Position = Who Then
                    If Cards(I).TheSuit = Suits.Clubs Then
                        If Cards(I).Rank = Ranks.Jack Then
                            PointsSpades = PointsSpades + 31
                        End If
                    End If
                End If
            Next I
            ReturnValue = PointsSpades
        End If

        ' ReturnValue is still 0 here when WhichSuit matched none of the four suit branches.
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns the number of tricks a computer seat bids, or 0 for a pass. When it bids, it also
    ''' records the chosen suit in BidSuit(Who), where GetBidWho reads it for the same seat.
    ''' </summary>
    Private Function ComputerBid(ByVal Who As Players) As Integer

        Dim DiamondPts As Integer = 0
        Dim ClubsPts As Integer = 0
        Dim HeartsPts As Integer = 0
        Dim SpadesPts As Integer = 0

        Select Case Who
            Case Players.West
                UpdateStatus(My.Settings.WestName & " is making a bid.", 1)
                ' West passes without scoring when its partner East already holds a bid. North
                ' checks South and East checks West the same way. BidSuit is left untouched on
                ' this path.
                If PlayerBids(East) > 0 Then
                    ComputerBid = 0
                    Exit Function
                End If
            Case Players.North
                UpdateStatus(My.Settings.PartnerName & " is making a bid.", 1)
                If PlayerBids(South) > 0 Then
                    ComputerBid = 0
                    Exit Function
                End If
            Case Players.East
                UpdateStatus(My.Settings.EastName & " is making a bid.", 1)
                If PlayerBids(West) > 0 Then
                    ComputerBid = 0
                    Exit Function
                End If
        End Select
        ' Reached only when the partner has not bid. South has no case above, so a South seat
        ' skips the partner check and goes straight to scoring.
        DelayMS = 750
        ' No-trump has no score of its own; it is judged from these four suit scores at the end.
        DiamondPts = GetPointsTrumps(Who, Suits.Diamonds)
        ClubsPts = GetPointsTrumps(Who, Suits.Clubs)
        HeartsPts = GetPointsTrumps(Who, Suits.Hearts)
        SpadesPts = GetPointsTrumps(Who, Suits.Spades)

        ' A suit is chosen only when its score is strictly higher than all three others, so a tie
        ' for the top score skips every suit branch. A top score of 100 or less also bids nothing
        ' in that suit.
        If DiamondPts > ClubsPts And DiamondPts > HeartsPts And DiamondPts > SpadesPts Then
            If DiamondPts > 100 Then
                ' Score bands map to tricks. Above 100 and below 120 gives 3, from 120 each band
                ' of ten adds one, except that 130 to 149 gives 5, up to 10 from 190. Example: the
                ' 121-point Diamond hand scores 66 in Hearts and 0 in Clubs and Spades, so it
                ' bids 4 in Diamonds.
                If DiamondPts > 100 And DiamondPts < 120 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 3
                ElseIf DiamondPts >= 120 And DiamondPts < 130 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 4
                ElseIf DiamondPts >= 130 And DiamondPts < 150 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 5
                ElseIf DiamondPts >= 150 And DiamondPts < 160 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 6
                ElseIf DiamondPts >= 160 And DiamondPts < 170 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 7
                ElseIf DiamondPts >= 170 And DiamondPts < 180 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 8
                ElseIf DiamondPts >= 180 And DiamondPts < 190 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 9
                ElseIf DiamondPts >= 190 Then
                    BidSuit(Who) = Suits.Diamonds
                    Return 10
                End If
            End If
        End If
        ' Same bands as Diamonds; for example 165 points in a unique top Clubs suit bids 7.
        If ClubsPts > DiamondPts And ClubsPts > HeartsPts And ClubsPts > SpadesPts Then
            If ClubsPts > 100 Then
                If ClubsPts > 100 And ClubsPts < 120 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 3
                ElseIf ClubsPts >= 120 And ClubsPts < 130 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 4
                ElseIf ClubsPts >= 130 And ClubsPts < 150 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 5
                ElseIf ClubsPts >= 150 And ClubsPts < 160 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 6
                ElseIf ClubsPts >= 160 And ClubsPts < 170 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 7
                ElseIf ClubsPts >= 170 And ClubsPts < 180 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 8
                ElseIf ClubsPts >= 180 And ClubsPts < 190 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 9
                ElseIf ClubsPts >= 190 Then
                    BidSuit(Who) = Suits.Clubs
                    Return 10
                End If
            End If
        End If
        ' Same bands again for Hearts; 185 points here bids 9.
        If HeartsPts > DiamondPts And HeartsPts > ClubsPts And HeartsPts > SpadesPts Then
            If HeartsPts > 100 Then
                If HeartsPts > 100 And HeartsPts < 120 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 3
                ElseIf HeartsPts >= 120 And HeartsPts < 130 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 4
                ElseIf HeartsPts >= 130 And HeartsPts < 150 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 5
                ElseIf HeartsPts >= 150 And HeartsPts < 160 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 6
                ElseIf HeartsPts >= 160 And HeartsPts < 170 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 7
                ElseIf HeartsPts >= 170 And HeartsPts < 180 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 8
                ElseIf HeartsPts >= 180 And HeartsPts < 190 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 9
                ElseIf HeartsPts >= 190 Then
                    BidSuit(Who) = Suits.Hearts
                    Return 10
                End If
            End If
        End If
        ' Same bands for Spades; 200 points or more bids the maximum of 10.
        If SpadesPts > DiamondPts And SpadesPts > ClubsPts And SpadesPts > HeartsPts Then
            If SpadesPts > 100 Then
                If SpadesPts > 100 And SpadesPts < 120 Then
                    BidSuit(Who) = Suits.Spades
                    Return 3
                ElseIf SpadesPts >= 120 And SpadesPts < 130 Then
                    BidSuit(Who) = Suits.Spades
                    Return 4
                ElseIf SpadesPts >= 130 And SpadesPts < 150 Then
                    BidSuit(Who) = Suits.Spades
                    Return 5
                ElseIf SpadesPts >= 150 And SpadesPts < 160 Then
                    BidSuit(Who) = Suits.Spades
                    Return 6
                ElseIf SpadesPts >= 160 And SpadesPts < 170 Then
                    BidSuit(Who) = Suits.Spades
                    Return 7
                ElseIf SpadesPts >= 170 And SpadesPts < 180 Then
                    BidSuit(Who) = Suits.Spades
                    Return 8
                ElseIf SpadesPts >= 180 And SpadesPts < 190 Then
                    BidSuit(Who) = Suits.Spades
                    Return 9
                ElseIf SpadesPts >= 190 Then
                    BidSuit(Who) = Suits.Spades
                    Return 10
                End If
            End If
        End If
        ' Reached when no suit was both the unique top score and above 100. No-trump 6 needs every
        ' suit in 101 to 119; since a unique top score in that range would already have returned
        ' 3, this branch bids only when the top score is shared. Example: scores of 111, 111, 105
        ' and 102 pass every suit test and bid 6 No Trumps.
        If SpadesPts > 100 And SpadesPts < 120 And _
          HeartsPts > 100 And HeartsPts < 120 And _
          ClubsPts > 100 And ClubsPts < 120 And _
          DiamondPts > 100 And DiamondPts < 120 Then
            BidSuit(Who) = Suits.NoSuit
            ComputerBid = 6
        Else
            ' Pass; BidSuit(Who) is not written on this path.
            ComputerBid = 0
        End If
    End Function

    ''' <summary>
    ''' Takes and announces one seat's bid. DelayMS is 1000 while the bid is taken and is set back
    ''' to the Speed setting at the end for every seat. A computer bid stands only when strictly
    ''' greater than all three other PlayerBids entries; otherwise that entry is forced to 0 and the
    ''' seat passes. Example: South holds 5 and West's ComputerBid returns 5, so the test fails and
    ''' West is shown as passing.
    ''' </summary>
    Private Sub GetBidWho(ByVal Who As Players)
        DelayMS = 1000
        Select Case Who
            Case Players.South
                UpdateStatus(My.Settings.PlayerName & " please make your bid as above.", 1)
                BidBox.Visible = True
                BidBox.BringToFront()
                ' DoEvents keeps the form handling input while waiting; the loop only ends once
                ' PlayerHasBid turns True.
                Do
                    System.Windows.Forms.Application.DoEvents()
                Loop Until PlayerHasBid = True
                ' Cleared at once so the next call for South waits again instead of passing
                ' straight through.
                PlayerHasBid = False
                ' Zero in PlayerBids(South) is the pass value. Unlike the computer seats, South's
                ' bid is not compared with the other seats here.
                If PlayerBids(South) = 0 Then
                    UpdateStatus(My.Settings.PlayerName & " has passed", 1)
                    LblPBid.Text = "I PASS"
                    PauseIt()
                    PlayBeep()
                Else
                    UpdateStatus(My.Settings.PlayerName & " has bid " & PlayerBids(South), 1)
                    LblPBid.Text = My.Settings.PlayerName & " Bid " & PlayerBids(South)
                    ' Uses BidSuit(South) as it stands, since this method does not set it; it has
                    ' to hold South's suit by the time PlayerHasBid turns True.
                    PlaceTrumpsImg(Who, BidSuit(South))
                    PauseIt()
                    PlayBeep()
                End If
            Case Players.West
                ' ComputerBid returns 0 at once when East already holds a bid, so West then passes
                ' without scoring.
                PlayerBids(West) = ComputerBid(Players.West)
                If PlayerBids(West) > PlayerBids(North) And PlayerBids(West) > PlayerBids(East) And PlayerBids(West) > PlayerBids(South) Then
                    UpdateStatus(My.Settings.WestName & " has bid " & PlayerBids(West), 1)
                    LblWBid.Text = " Bid " & PlayerBids(West)
                    PlaceTrumpsImg(Who, BidSuit(West))
                    PauseIt()
                    PlayBeep()
                Else
                    ' Overwrites the computed bid so a losing or equal bid reads as a pass in
                    ' later comparisons; BidSuit(West) keeps whatever ComputerBid wrote.
                    PlayerBids(West) = 0
                    UpdateStatus(My.Settings.WestName & " has Passed", 1)
                    LblWBid.Text = " PASS"
                    PauseIt()
                    PlayBeep()
                End If
            Case Players.East
                ' ComputerBid returns 0 at once when West already holds a bid, so East then
                ' passes.
                PlayerBids(East) = ComputerBid(Players.East)
                If PlayerBids(East) > PlayerBids(North) And PlayerBids(East) > PlayerBids(West) And PlayerBids(East) > PlayerBids(South) Then
                    UpdateStatus(My.Settings.EastName & " has bid " & PlayerBids(East), 1)
                    LblBidE.Text = " Bid " & PlayerBids(East)
                    PlaceTrumpsImg(Who, BidSuit(East))
                    PauseIt()
                    PlayBeep()
                Else
                    ' Zeroed like West's losing bid, so later seats compare against 0 for East.
                    PlayerBids(East) = 0
                    UpdateStatus(My.Settings.EastName & " has Passed", 1)
                    LblBidE.Text = " PASS"
                    PauseIt()
                    PlayBeep()
                End If
            Case Players.North
                ' ComputerBid returns 0 at once when South already holds a bid, so North then
                ' passes.
                PlayerBids(North) = ComputerBid(Players.North)
                If PlayerBids(North) > PlayerBids(East) And PlayerBids(North) > PlayerBids(West) And PlayerBids(North) > PlayerBids(South) Then
                    UpdateStatus(My.Settings.PartnerName & " has bid " & PlayerBids(North), 1)
                    LblBidN.Text = My.Settings.PartnerName & " Bid " & PlayerBids(North)
                    PlaceTrumpsImg(Who, BidSuit(North))
                    PauseIt()
                    PlayBeep()
                Else
                    ' Zeroed so a losing or equal bid from North counts as a pass afterwards.
                    PlayerBids(North) = 0
                    UpdateStatus(My.Settings.PartnerName & " has Passed", 1)
                    LblBidN.Text = " PASS"
                    PauseIt()
                    PlayBeep()
                End If
        End Select
        ' Restores the normal delay from the Speed setting once this seat's bid is settled.
        DelayMS = My.Settings.Speed
    End Sub

End Class
