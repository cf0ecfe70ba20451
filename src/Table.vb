' Runs the card table window of a four-seat card game. It paints a green gradient background and
' moves 48 PictureBox controls that stand for the cards in the shared Cards array. SortPlacePack
' builds those controls once at load, and each control's index in TheCards matches its index in
' Cards; the index is also kept in Tag so a click can be traced back. Dealing, sorting a hand and
' collecting a trick only move, flip and hide these controls according to each card's Position,
' Rank and TheSuit. Menu handlers edit player names, the target score and win totals in
' My.Settings and save them at once, while ClearTable and ClearGameStillOn reset the shared game
' state between hands and games.
Imports System.Drawing.Drawing2D

Partial Public Class Table

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the whole client area with a gradient along the line from the top left corner to
    ''' (Width, 23), so the colour shifts mostly from left to right with a slight downward tilt. A
    ''' new brush is built on every paint and disposed at the end of it.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim g As Graphics
        Dim bgBrush As LinearGradientBrush

        g = e.Graphics
        bgBrush = New LinearGradientBrush( _
          New Point(0, 0), New Point(Me.Width, 23), _
          Color.DarkGreen, Color.MediumSpringGreen)
        g.FillRectangle(bgBrush, Me.ClientRectangle)
        bgBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Creates one PictureBox for each card slot, indexes 1 through 48, and marks every card as
    ''' being in the deck. Each box shows the card back at 54 by 73 pixels and stays hidden until
    ''' dealing or SortDeck shows it. The shared Card field is reused for each new box, so the
    ''' lasting reference is the one stored in TheCards.
    ''' </summary>
    Sub SortPlacePack()
        Dim i As Integer
        For i = 1 To 48                         'sort and place pack of cards
            Card = New System.Windows.Forms.PictureBox()
            Cards(i).Position = CardWhere.TheDeck
            Card.Image = My.Resources.CardBack
            Card.Size = New System.Drawing.Size(54, 73)
            ' Tag keeps the slot number so card_Click can find the matching entry in Cards and
            ' TheCards.
            Card.Tag = i
            Card.Parent = Me
            AddHandler Card.Click, AddressOf card_Click
            TheCards(i) = Card
            TheCards(i).Visible = False
        Next
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub ViewGamesOneAndLostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewGamesOneAndLostToolStripMenuItem.Click
        ' Shows the saved win totals for both teams, read from NGWP and NGWOpp in My.Settings.
        Result = MBox(My.Settings.PlayerName + " your team has won games " + CStr(My.Settings.NGWP) + " against opposing team winning " + CStr(My.Settings.NGWOpp), "Right", "", "", 1, "Game Statistics.")
    End Sub

    Private Sub EraseGameStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseGameStatisticsToolStripMenuItem.Click
        Result = MBox(My.Settings.PlayerName + " are you sure you wish to erase all results of games won and lost?", "Yes", "No", "", 2, "Really Erase?")
        ' Any value of Message other than 0 after the dialog leaves both totals as they were;
        ' otherwise both are set to zero and saved at once, so the change lasts across sessions.
        If Message <> 0 Then Exit Sub
        My.Settings.NGWOpp = 0
        My.Settings.NGWP = 0
        My.Settings.Save()
    End Sub

    Private Sub EnterYourNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterYourNameToolStripMenuItem.Click
        Dim Yname As String
        ' A cancelled InputBox returns an empty string, which keeps the name.
        Yname = InputBox("Please enter your name", "Enter your name")
        If Yname = "" Then Exit Sub
        ' The name is saved straight away and the matching label on the table is updated, so the
        ' new name shows without a restart.
        My.Settings.PlayerName = Yname
        LblSname.Text = My.Settings.PlayerName
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the player name: an empty answer, including Cancel, leaves
    ''' WestName unchanged; otherwise the name is shown on lblWname and saved.
    ''' </summary>
    Private Sub EnterWestNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterWestNameToolStripMenuItem.Click
        Dim WName As String
        WName = InputBox("Please enter your West's name", "Enter name for West Player")
        If WName = "" Then Exit Sub
        My.Settings.WestName = WName
        lblWname.Text = My.Settings.WestName
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' An empty answer keeps the current partner name; any other text replaces PartnerName, updates
    ''' LblName and is saved.
    ''' </summary>
    Private Sub EnterPartnerNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterPartnerNameToolStripMenuItem.Click
        Dim Pname As String
        Pname = InputBox("Please enter your partner's name", "Enter name for your partner.")
        If Pname = "" Then Exit Sub
        My.Settings.PartnerName = Pname
        LblName.Text = My.Settings.PartnerName
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' An empty answer keeps the current East name; any other text replaces EastName, updates
    ''' LblEName and is saved.
    ''' </summary>
    Private Sub EnterEastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterEastNameToolStripMenuItem.Click
        Dim EName As String
        EName = InputBox("Please enter your East's name", "Enter name for East Player")
        If EName = "" Then Exit Sub
        My.Settings.EastName = EName
        LblEName.Text = My.Settings.EastName
        My.Settings.Save()
    End Sub

    Private Sub ChangeTargetScoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeTargetScoreToolStripMenuItem.Click
        Dim TScore As String
        ' An answer that is not a number, such as the empty string of Cancel, keeps the target.
        TScore = InputBox("Please enter the target score", "Change Target Score")
        ' IsNumeric also accepts decimals such as 12.5, which CInt rounds to the even neighbour,
        ' so 12.5 becomes 12 and 13.5 becomes 14.
        If Not IsNumeric(TScore) Then Exit Sub
        My.Settings.TargetScore = CInt(TScore)
        LblTargetScoreII.Text = " Target " + CStr(My.Settings.TargetScore)
        My.Settings.Save()
    End Sub

    Private Sub BidEuchreHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BidEuchreHelpToolStripMenuItem.Click
        Help1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Collects the finished trick. The four played cards are turned face down one after another
    ''' and gathered at (371, 320). The start card is then slid off in two steps toward the side of
    ''' the player recorded in PlayerHighestCardPlayed and hidden. DelayMS is held at 250 for this
    ''' sequence and set back to My.Settings.Speed at the end.
    ''' </summary>
    Private Sub CmdNextTrick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNextTrick.Click
        DelayMS = 250
        ' Clearing the highest card and setting ActionCompleted prepares the shared state for the
        ' next lead before the animation starts.
        HighestCardPlayedSoFar = 0
        ActionCompleted = True
        CmdNextTrick.Visible = False
        TheCards(StartCard).Image = My.Resources.CardBack

        PauseIt()
        TheCards(SecondCard).Image = My.Resources.CardBack

        PauseIt()
        TheCards(ThirdCard).Image = My.Resources.CardBack

        PauseIt()
        TheCards(FourthCard).Image = My.Resources.CardBack

        PauseIt()
        TheCards(StartCard).Location = New Point(371, 320)
        PauseIt()

        ' Only the start card stays visible after the gather, so it alone is animated toward the
        ' winner and stands for the whole trick.
        TheCards(SecondCard).Location = New Point(371, 320)
        TheCards(SecondCard).Visible = False
        TheCards(ThirdCard).Location = New Point(371, 320)
        TheCards(ThirdCard).Visible = False
        TheCards(FourthCard).Location = New Point(371, 320)
        TheCards(FourthCard).Visible = False

        ' When PlayerHighestCardPlayed is NoPlayer, none of these branches runs and the start card
        ' stays face down in the middle of the table.
        If PlayerHighestCardPlayed = Players.West Then

            TheCards(StartCard).Location = New Point(200, 300)
            PauseIt()

            TheCards(StartCard).Location = New Point(40, 280)
            PauseIt()
            TheCards(StartCard).Visible = False
            PlayerHighestCardPlayed = Players.NoPlayer
        ElseIf PlayerHighestCardPlayed = Players.North Then
            TheCards(StartCard).Location = New Point(390, 160)
            PauseIt()

            TheCards(StartCard).Location = New Point(390, 80)
            PauseIt()
            TheCards(StartCard).Visible = False
            PlayerHighestCardPlayed = Players.NoPlayer
        ElseIf PlayerHighestCardPlayed = Players.East Then
            TheCards(StartCard).Location = New Point(580, 295)
            PauseIt()

            TheCards(StartCard).Location = New Point(620, 300)
            PauseIt()
            TheCards(StartCard).Visible = False
            PlayerHighestCardPlayed = Players.NoPlayer
        ElseIf PlayerHighestCardPlayed = Players.South Then
            TheCards(StartCard).Location = New Point(361, 534)
            PauseIt()

            TheCards(StartCard).Location = New Point(330, 590)
            PauseIt()
            TheCards(StartCard).Visible = False
            PlayerHighestCardPlayed = Players.NoPlayer
        End If

        ' All four cards are flagged as played before the indexes are cleared, because the indexes
        ' are the only link to them here.
        Cards(StartCard).CardPlayed = True
        Cards(SecondCard).CardPlayed = True
        Cards(ThirdCard).CardPlayed = True
        Cards(FourthCard).CardPlayed = True

        ' Zero marks that no card has been played yet to the next trick.
        StartCard = 0
        SecondCard = 0
        ThirdCard = 0
        FourthCard = 0
        DelayMS = My.Settings.Speed

    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing, so Table_FormClosing shows its own confirmation as part of
    ''' closing.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim answer As DialogResult = MessageBox.Show(My.Settings.PlayerName + " are you sure you want to leave the game?", "Bid Euchre", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        ElseIf answer = Windows.Forms.DialogResult.No Then
            ' Nothing much to do here
        End If

    End Sub

    Private Sub NewGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem.Click
        DealTheCards()
    End Sub


    ''' <summary>
    ''' Answering Yes ends the program at once with End; answering No cancels the close so the
    ''' window stays open.
    ''' </summary>
    Private Sub Table_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim answer As DialogResult = MessageBox.Show(My.Settings.PlayerName + " are you sure you want to leave the game?", "Bid Euchre", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = Windows.Forms.DialogResult.Yes Then
            End
        ElseIf answer = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Sets up a new session in order: card data first, then labels filled from My.Settings, then
    ''' the card controls, with the round number starting at 0.
    ''' </summary>
    Private Sub Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If My.Settings.Registered Then Me.Text = "Bid Euchre Registered Copy"
        UpdateStatus(My.Settings.PlayerName + " Welcome to a new session of Bid Euchre. Cards are shuffled Press F2 or use menu to deal and change options.", 1)

        InitializeCards()
        LblTargetScoreII.Text = " Target " + CStr(My.Settings.TargetScore)

        HandNumber = 0
        LblRndNumber.Text = "Round No. " + CStr(HandNumber)

        LblSname.Text = My.Settings.PlayerName
        LblName.Text = My.Settings.PartnerName
        lblWname.Text = My.Settings.WestName
        LblEName.Text = My.Settings.EastName
        ' SortPlacePack runs after InitializeCards and sets every card's Position to TheDeck.
        SortPlacePack()
        ' The animation delay starts at the saved speed setting; CmdNextTrick_Click changes it
        ' only while a trick is being collected.
        DelayMS = My.Settings.Speed

    End Sub
    ''' <summary>
    ''' Returns a value from MinNumber up to but not including MaxNumber, because Random.Next
    ''' excludes its upper bound, so RandomNumber(48) gives 1 to 47. Swapped arguments are put in
    ''' order first, so RandomNumber(1, 10) also gives 1 to 9.
    ''' </summary>
    Private Function RandomNumber(ByVal MaxNumber As Integer, Optional ByVal MinNumber As Integer = 1) As Integer
        Dim Generator As System.Random = New System.Random(Date.Now.Millisecond)
        Dim Result As Integer

        If MinNumber > MaxNumber Then
            Result = MinNumber
            MinNumber = MaxNumber
            MaxNumber = Result
        End If
        Return Generator.Next(MinNumber, MaxNumber)
        'end of RandomNumber function

    End Function
    ''' <summary>
    ''' Picks a random card still in the deck and returns its index. CInt rounds Rnd() * 48 to a
    ''' value from 0 to 48, and 0 is skipped because the arrays start at 1. The loop ends only when
    ''' it draws a card whose Position is TheDeck, so a caller needs at least one such card left.
    ''' </summary>
    Private Function GetSingleCard() As Integer
        Dim found As Boolean = False
        Dim retval As Integer
        Dim I As Integer
        Do Until found
            RandomNumber(48)
            I = CInt(Rnd() * 48)
            If I = 0 Then Continue Do
            If Cards(I).Position = CardWhere.TheDeck Then
                retval = I
                found = True
            End If
        Loop
        Return retval
    End Function

    ''' <summary>
    ''' Shows the cards still in the deck as a face-down pile starting at (300, 255). They are all
    ''' hidden in one pass before the second pass places them, so the pile is rebuilt from scratch
    ''' each time.
    ''' </summary>
    Private Sub SortDeck()
        Dim I As Short
        Dim Pt1 As Short
        Dim Pt2 As Short
        Pt1 = 255
        Pt2 = 300
        For I = 1 To 48

            If Cards(I).Position = CardWhere.TheDeck Then TheCards(I).Visible = False
        Next
        For I = 1 To 48
            If Cards(I).Position = CardWhere.TheDeck Then

                TheCards(I).Image = My.Resources.CardBack
                TheCards(I).Update()
                TheCards(I).Location = New Point(Pt2, Pt1)
                TheCards(I).Visible = True
                ' BringToFront on each card in index order leaves the highest index on top of the
                ' pile.
                TheCards(I).BringToFront()
                TheCards(I).Update()
                ' Adding 0.75 and converting with CShort rounds up to the next whole pixel, so 300
                ' becomes 301 and each card sits one pixel right of and below the one before.
                Pt2 = CShort(Pt2 + 0.75)
                Pt1 = CShort(Pt1 + 0.75)
                TheCards(I).Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets everything that belongs to one hand: trumps, bids, tricks, led suits, the four trick
    ''' indexes and all labels. Every card goes back to the deck, hidden and face down. Scores and
    ''' the round number are left alone, so this can run between hands of one game.
    ''' </summary>
    Private Sub ClearGameStillOn()
        Trumps = Suits.NoSuit
        TeamBidW = 0
        TeambidP = 0
        InitializeCards()
        StatusArea.Clear()
        Dim I As Short
        Dim J As Byte
        For I = 1 To 48
            TheCards(I).Visible = False
            Cards(I).Position = CardWhere.TheDeck
            TheCards(I).Image = My.Resources.CardBack

        Next
        ActionCompleted = False
        HighestCardPlayedSoFar = 0
        PlayerHighestCardPlayed = Players.NoPlayer
        PlayerHasBid = False
        PlayerHasPlayed = False
        CarryOn = False
        StartSuit = Suits.NoSuit
        SecondSuit = Suits.NoSuit
        ThirdSuit = Suits.NoSuit
        FourthSuit = Suits.NoSuit
        PlayersTurn = False

        StartCard = 0
        SecondCard = 0
        ThirdCard = 0
        FourthCard = 0

        ' PlayerBids, Tricks and BidSuit are indexed 1 to 4, one entry per seat.
        For J = 1 To 4
            PlayerBids(J) = 0
            Tricks(J) = 0
            BidSuit(J) = 0
        Next
        LblPBid.Text = "Bid"
        LblBidN.Text = "Bid"
        LblBidE.Text = "Bid"
        LblWBid.Text = "Bid"
        LblPTricks.Text = "Tricks"
        LblETricks.Text = "Tricks"
        LblWTricks.Text = "Tricks"
        LblNTricks.Text = "Tricks"
        LblPTeamBid.Text = "Bid"
        LblWteamBid.Text = "Bid"
        PTeamTricks = 0
        WTeamTricks = 0
        LblWTeamTricks.Text = "Tricks"
        LblYourTeamTricks.Text = "Tricks"
        CmdNextTrick.Visible = False
        LblTrumps.Text = "Trumps"
    End Sub

    ''' <summary>
    ''' ClearGameStillOn runs in either case; only when GameStarted is False are the team scores and
    ''' the round number also reset, which starts a fresh game.
    ''' </summary>
    Private Sub ClearTable()

        If GameStarted Then
            ClearGameStillOn()
        End If
        If Not GameStarted Then
            ClearGameStillOn()
            WTeamScores = 0
            LblWTeamScore.Text = "Score:"
            PTeamScores = 0
            LblYourTeamScore.Text = "Score"
            LblRndNumber.Text = "Round No."
            HandNumber = 0
        End If

    End Sub

    ''' <summary>
    ''' Lays out the cards whose Position is the given seat's hand. The three computer seats show
    ''' card backs: East and West as columns stepping 20 pixels down from y 125, and North as a row
    ''' stepping 25 pixels right from x 134. Cards are visited from index 48 down, so the highest
    ''' index in a hand is placed first.
    ''' </summary>
    Private Sub SortHand(ByVal WhichBot As Players)
        Dim W As Integer
        Dim E As Integer
        Dim Y As Integer
        Dim N As Short
        Dim I As Integer

        Select Case WhichBot
            Case Players.East
                W = 125
                For E = 48 To 1 Step -1
                    If Cards(E).Position = CardWhere.HandE Then
                        TheCards(E).Location = New Point(475, W)
                        TheCards(E).Image = My.Resources.CardBackEast
                        TheCards(E).SizeMode = PictureBoxSizeMode.AutoSize
                        TheCards(E).Visible = True
                        TheCards(E).BringToFront()
                        TheCards(E).Visible = True

                        W = W + 20
                    End If

                Next
            Case Players.West
                Y = 125
                For E = 48 To 1 Step -1
                    If Cards(E).Position = CardWhere.HandW Then
                        TheCards(E).Location = New Point(120, Y)
                        TheCards(E).Visible = True
                        TheCards(E).BringToFront()
                        TheCards(E).Image = My.Resources.CardBackWest
                        TheCards(E).SizeMode = PictureBoxSizeMode.AutoSize
                        TheCards(E).Update()
                        Y = Y + 20
                    End If

                Next
            Case Players.North
                N = 134
                For E = 48 To 1 Step -1
                    If Cards(E).Position = CardWhere.HandN Then
                        TheCards(E).Location = New Point(N, 50)
                        TheCards(E).Image = My.Resources.CardBackNorth
                        TheCards(E).Visible = True
                        TheCards(E).BringToFront()
                        TheCards(E).Visible = True

                        N = CShort(N + 25)
                    End If

                Next
            Case Players.South
                ' Once a trump suit is set, South is laid out by the matching suit-specific method
                ' and the plain layout below is skipped.
                If Trumps = Suits.Diamonds Then SortHandSDiamondsTrumps() : Exit Sub
                If Trumps = Suits.Hearts Then SortHandSHeartsTrumps() : Exit Sub
                If Trumps = Suits.Clubs Then SortHandSClubsTrumps() : Exit Sub
                If Trumps = Suits.Spades Then SortHandSSpadesTrumps() : Exit Sub

                ' With no trumps set, South shows card faces from x 100 in steps of 30, so the
                ' third card placed lands at x 160.
                W = 100
                For I = 48 To 1 Step -1                             'South
                    If Cards(I).Position = CardWhere.HandS Then
                        TheCards(I).Location = New Point(W, 429)
                        TheCards(I).Image = Cards(I).CardImage
                        TheCards(I).Visible = True
                        TheCards(I).BringToFront()
                        TheCards(I).Visible = True
                        TheCards(I).Update()
                        W = W + 30
                    End If

                Next
        End Select
    End Sub

    ''' <summary>
    ''' Lays out South's face-up hand for clubs as trumps, grouped left to right as diamonds, clubs
    ''' other than jacks, club jacks, hearts, then spades. Each pass scans from index 48 down and
    ''' carries on the same x counter A, which starts at 110 and adds 30 per card; each card is
    ''' brought to the front, so later cards overlap earlier ones. With two diamonds and three clubs
    ''' including one jack, the diamonds go at 110 and 140, the other clubs at 170 and 200, and the
    ''' jack at 230.
    ''' </summary>
    Private Sub SortHandSClubsTrumps() 'Sort player cards
        Dim A As Integer
        Dim C As Integer
        A = 110                            'left

        For C = 48 To 1 Step -1
            If Cards(C).Position = CardWhere.HandS Then
                If Cards(C).TheSuit = Suits.Diamonds Then
                    TheCards(C).Location = New Point(A, 429)
                    TheCards(C).Image = Cards(C).CardImage
                    TheCards(C).BringToFront()
                    TheCards(C).Visible = True
                    TheCards(C).Update()
                    A = A + 30
                End If
            End If

        Next
        For C = 48 To 1 Step -1
            If Cards(C).Position = CardWhere.HandS Then
                If Cards(C).TheSuit = Suits.Clubs Then
                    If Cards(C).Rank <> Ranks.Jack Then
                        TheCards(C).Location = New Point(A, 429)
                        TheCards(C).Image = Cards(C).CardImage
                        TheCards(C).BringToFront()
                        TheCards(C).Visible = True
                        TheCards(C).Update()
                        A = A + 30
                    End If
                End If
            End If

        Next
        ' A separate pass puts club jacks after the other clubs, at the right end of the trump
        ' group.
        For C = 48 To 1 Step -1
            If Cards(C).Position = CardWhere.HandS Then
                If Cards(C).TheSuit = Suits.Clubs Then

                    If Cards(C).Rank = Ranks.Jack Then
                        TheCards(C).Location = New Point(A, 429)
                        TheCards(C).Image = Cards(C).CardImage
                        TheCards(C).BringToFront()
                        TheCards(C).Visible = True
                        TheCards(C).Update()
                        A = A + 30
                    End If
                End If
            End If

        Next
        ' next section moves hearts into place

        For C = 48 To 1 Step -1
            If Cards(C).Position = CardWhere.HandS Then
                If Cards(C).TheSuit = Suits.Hearts Then
                    TheCards(C).Location = New Point(A, 429)
                    TheCards(C).Image = Cards(C).CardImage
                    TheCards(C).BringToFront()
                    TheCards(C).Visible = True
                    TheCards(C).Update()
                    A = A + 30
                End If
            End If

        Next
        ' Spades are placed last, so they take the rightmost positions.
        For C = 48 To 1 Step -1
            If Cards(C).Position = CardWhere.HandS Then
                If Cards(C).TheSuit = Suits.Spades Then
                    TheCards(C).Location = New Point(A, 429)
                    TheCards(C).Image = Cards(C).CardImage
                    TheCards(C).BringToFront()
                    TheCards(C).Visible = True
                    TheCards(C).Update()
                    A = A + 30
                End If
            End If

        Next
    End Sub


End Class
