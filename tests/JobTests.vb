''' <summary>
''' One test for each job of the program, driven through the main form's own menus, buttons and
''' cards, with a timer answering the waits and dialogs as a player would.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts with Speed at
    ''' 0 in the shared settings object that all the tests read and change.
    ''' </summary>
    Public Sub New()
        Settings.Speed = 0
    End Sub

    Private Shared Function Held(Where As ModVariables.CardWhere) As Integer
        ' Counts the cards from 1 to 48 that sit in Where; after a full deal each hand gives 12
        ' and TheDeck gives 0.
        Return Enumerable.Range(1, 48).Count(Function(i) Cards(i).Position = Where)
    End Function

    Private Shared Function SeatName(Seat As Players) As String
        ' The array is ordered South, West, North, East and indexed by Seat - 1, so this holds
        ' only while Players numbers those seats 1 to 4 in that order, the same order in which
        ' Tricks(1) to Tricks(4) are filled further down.
        Return {Settings.PlayerName, Settings.WestName, Settings.PartnerName, Settings.EastName}(Seat - 1)
    End Function

    ''' <summary>How many pixels inside its border a label draws in other than its back colour.</summary>
    Private Shared Function Ink(Shown As Label) As Integer
        ' The label paints itself into a bitmap of its own size, so the count reflects what is
        ' drawn and not just what its Text holds.
        Dim Shot As New Drawing.Bitmap(Shown.Width, Shown.Height)
        Shown.DrawToBitmap(Shot, New Drawing.Rectangle(Drawing.Point.Empty, Shot.Size))
        ' A 3-pixel border on each side is skipped; a 100 by 20 label has 94 by 14 = 1316 pixels
        ' checked. A label narrower or shorter than 6 pixels gives Enumerable.Range a negative
        ' count, which throws.
        Return Enumerable.Range(3, Shot.Width - 6).Sum(Function(x) Enumerable.Range(3, Shot.Height - 6).Count(Function(y) Shot.GetPixel(x, y).ToArgb() <> Shown.BackColor.ToArgb()))
    End Function

    ''' <summary>
    ''' StartStatus and StartRound are taken at the program's first idle, whichever test called
    ''' Gui.Run first, so this test holds in any order even though later games overwrite those
    ''' labels.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheSavedNamesTargetRoundAndWelcome()
        Gui.Run(Sub()
                    Assert.True(Main.Visible)
                    Assert.Equal("Bid Euchre", Main.Text)
                    Assert.Equal(Settings.PlayerName, Main.LblSname.Text)
                    Assert.Equal(Settings.PartnerName, Main.LblName.Text)
                    Assert.Equal(Settings.WestName, Main.lblWname.Text)
                    Assert.Equal(Settings.EastName, Main.LblEName.Text)
                    Assert.Equal(" Target " & Settings.TargetScore, Main.LblTargetScoreII.Text)
                    Assert.Equal("Round No. 0", StartRound)
                    Assert.StartsWith(Settings.PlayerName & " Welcome to a new session of Bid Euchre.", StartStatus)
                    ' Each label must show ink as well as hold the right text, which catches a
                    ' label that is hidden, empty or drawn in its back colour.
                    For Each Shown In {Main.LblSname, Main.LblName, Main.lblWname, Main.LblEName, Main.LblTargetScoreII, Main.LblRndNumber}
                        Assert.True(Ink(Shown) > 0, Shown.Name & " draws no text.")
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub NewGameDealsTwelveCardsEachAndTheComputerSeatsBid()
        Gui.Run(Sub()
                    Dim Bidded As Boolean
                    ' Each computer seat's name must appear in the status area as having bid or
                    ' passed. Bidded then records that at least one full round of bids was
                    ' checked.
                    Dim CheckBids = Sub()
                                        For Each Seat In {Players.West, Players.North, Players.East}
                                            Dim Said = Main.StatusArea.Text
                                            Assert.True(Said.Contains(SeatName(Seat) & " has bid ") Or Said.Contains(SeatName(Seat) & " has Passed"), Said)
                                        Next
                                        Bidded = True
                                    End Sub
                    ' A dialog (after a bidding round) and South's first turn each show the bids
                    ' so far, so both call CheckBids. Once Bidded is set, the next bid box ends
                    ' the game instead of being answered again.
                    Play(Sub() Main.NewGameToolStripMenuItem.PerformClick(),
                         Dialog:=Sub(Box)
                                     CheckBids()
                                     Click(Box, "Right")
                                 End Sub,
                         Bid:=Sub()
                                  If Bidded Then Halt()
                                  For Each Seat In {1, 2, 3, 4}
                                      ' Seat values 1 to 4 are converted to the hand positions
                                      ' HandS to HandE, so each hand must hold 12 cards and the
                                      ' deck must be empty when South is asked to bid.
                                      Assert.Equal(12, Held(CType(Seat, ModVariables.CardWhere)))
                                  Next
                                  Assert.Equal(0, Held(ModVariables.CardWhere.TheDeck))
                                  Pass()
                              End Sub,
                         Turn:=Sub()
                                   CheckBids()
                                   Halt()
                               End Sub)
                    ' This fails if no dialog or turn ever came, which would mean the bids were
                    ' never checked.
                    Assert.True(Bidded)
                End Sub)
    End Sub

    <Fact>
    Public Sub TheBidBoxRefusesWhatIsNotABidAndTakesAHigherBidWithATrump()
        Gui.Run(Sub()
                    Dim Refusal As String = "", Tried As Boolean
                    ' The Make Bid click opens a modal dialog, and Play's second timer answers it
                    ' and saves its text in Refusal before PerformClick returns. Clearing Refusal
                    ' afterwards stops the next check from passing on old text.
                    Dim Refused = Sub(Words As String)
                                      Main.BtnMakeBid.PerformClick()
                                      Assert.Contains(Words, Refusal)
                                      Assert.True(Main.BidBox.Visible)
                                      Assert.False(PlayerHasBid)
                                      Refusal = ""
                                  End Sub
                    ' A deal on which every computer seat passes gives nothing to bid over, so new
                    ' games are started, up to 30, until one gives a standing bid; Tried stays
                    ' False if none does.
                    For Attempt = 1 To 30
                        If Tried Then Exit For
                        Play(Sub() Main.NewGameToolStripMenuItem.PerformClick(),
                             Dialog:=Sub(Box)
                                         Refusal = Words(Box)
                                         Click(Box, "Right")
                                     End Sub,
                             Bid:=Sub()
                                      ' Standing is the highest bid among the three computer
                                      ' seats, 2 to 4; 0 means they all passed, so this game is
                                      ' abandoned.
                                      Dim Standing = {PlayerBids(2), PlayerBids(3), PlayerBids(4)}.Max()
                                      If Standing = 0 Then Halt()
                                      Refused("you must bid to make some tricks or click on Pass")
                                      Main.RBHearts.Checked = True
                                      Refused("you must bid some tricks as well as a trumps suit")
                                      Main.RBTricks11.Checked = True
                                      Refused("must choose a trump suit or No Trumps")
                                      ' This picks the radio button named after the standing bid,
                                      ' for example RBTricks8 for a standing bid of 8. Matching it
                                      ' in Hearts is an equal bid and must be refused.
                                      CType(Main.GBoxTricks.Controls("RBTricks" & Standing), RadioButton).Checked = True
                                      Main.RBHearts.Checked = True
                                      Refused("there is already a higher or equal bid")
                                      Main.RBTricks12.Checked = True
                                      Main.RBHearts.Checked = True
                                      ' Twelve tricks in Hearts is then accepted, and the bid box
                                      ' closes.
                                      Main.BtnMakeBid.PerformClick()
                                      Assert.False(Main.BidBox.Visible)
                                      Tried = True
                                  End Sub,
                             Turn:=Sub()
                                       ' By South's first turn the game must have recorded that
                                       ' 12-trick bid, Hearts as trumps and the trumps label.
                                       Assert.Equal(12, PlayerBids(1))
                                       Assert.Equal(Suits.Hearts, Trumps)
                                       Assert.Equal("Hearts", Main.LblTrumps.Text)
                                       Halt()
                                   End Sub)
                    Next
                    Assert.True(Tried)
                End Sub)
    End Sub

    <Fact>
    Public Sub TheHighestBidderLeadsAndAllPassesDealAgain()
        Gui.Run(Sub()
                    ' The strong seat holds every heart; the others share the rest so evenly that
                    ' no suit of theirs is worth a bid, and South passes.
                    Dim Deal = Sub(Strong As Players)
                                   ' Hearts, the cards 25 to 36, go to the strong seat. The rest
                                   ' go to the other three seats by (i - 1) Mod 12 Mod 3: card 1
                                   ' to Others(0), card 2 to Others(1), card 3 to Others(2), card
                                   ' 13 to Others(0) again. Each block of 12 gives every other
                                   ' seat 4 cards, 12 in all.
                                   RunPrivate("ClearGameStillOn")
                                   Dim Others = {Players.South, Players.West, Players.North, Players.East}.Where(Function(p) p <> Strong).ToArray()
                                   Arrange(Function(i) If(i >= 25 And i <= 36, Strong, Others((i - 1) Mod 12 Mod 3)))
                               End Sub
                    For Each Strong In {Players.East, Players.North}
                        Deal(Strong)
                        ' Bidding starts from West, and Play's default answers make South pass.
                        Play(Sub() RunPrivate("GetTheBids", Players.West))
                        Assert.Equal(Strong, PlayerLeading)
                        Assert.Contains(SeatName(Strong) & " won the bid", Main.StatusArea.Text)
                        ' With every heart, East and then North must win the bid, at 10 tricks,
                        ' and lead.
                        Assert.Equal(10, PlayerBids(Strong))
                    Next
                    ' When South holds the hearts and passes, nobody bids, so the game must
                    ' announce a new deal. The bid box after that deal ends the test.
                    Deal(Players.South)
                    Dim NewDeal As String = Nothing
                    Play(Sub() RunPrivate("GetTheBids", Players.West),
                         Dialog:=Sub(Box)
                                     NewDeal = Words(Box)
                                     Click(Box, "Right")
                                 End Sub,
                         Bid:=Sub()
                                  If NewDeal IsNot Nothing Then Halt()
                                  Pass()
                              End Sub)
                    Assert.Contains("everybody passed so there will be a new deal", NewDeal)
                    Assert.Equal(12, Held(ModVariables.CardWhere.HandE))
                    ' After the new deal East again holds 12 cards and the round label reads Round
                    ' No. 1, with a leading space that the Round No. 0 shown at the start does not
                    ' have.
                    Assert.Equal(" Round No. 1", Main.LblRndNumber.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub AHandIsPlayedToTwelveTricksAndSouthMustFollowSuit()
        Gui.Run(Sub()
                    ' A target of 1000 keeps one hand's points from ending the game, so the points
                    ' dialog is followed by another bid box, where the test stops.
                    Settings.TargetScore = 1000
                    Dim Refused As Boolean, Counted As Boolean
                    Play(Sub() Main.NewGameToolStripMenuItem.PerformClick(),
                         Dialog:=Sub(Box)
                                     ' Only the points dialog is checked: by then all twelve
                                     ' tricks must be counted, both per seat and per team.
                                     If Words(Box).Contains("points") Then
                                         Assert.Equal(12, Tricks(1) + Tricks(2) + Tricks(3) + Tricks(4))
                                         Assert.Equal(12, PTeamTricks + WTeamTricks)
                                         Counted = True
                                     End If
                                     Click(Box, "Right")
                                 End Sub,
                         Bid:=Sub()
                                  If Counted Then Halt()
                                  Main.RBTricks12.Checked = True
                                  Main.RBSpades.Checked = True
                                  Main.BtnMakeBid.PerformClick()
                              End Sub,
                         Turn:=Sub()
                                   Dim Hand = Enumerable.Range(1, 48).Where(Function(i) Cards(i).Position = ModVariables.CardWhere.HandS)
                                   ' FirstOrDefault gives 0 when South has no off-suit card, and
                                   ' card indices start at 1, so Off > 0 means an off-suit card
                                   ' exists.
                                   Dim Off = Hand.FirstOrDefault(Function(i) Cards(i).TheSuit <> StartSuit)
                                   ' The game may refuse an off-suit card only when South is
                                   ' following and still holds the led suit, so the refusal is
                                   ' tried just in that case. The card must stay in South's hand
                                   ' and South must not count as having played.
                                   If PlayerLeading <> Players.South And Off > 0 And Hand.Any(Function(i) Cards(i).TheSuit = StartSuit) Then
                                       ClickCard(Off)
                                       Assert.False(PlayerHasPlayed)
                                       Assert.Equal(ModVariables.CardWhere.HandS, Cards(Off).Position)
                                       Refused = True
                                   End If
                                   PlayAnyCard()
                               End Sub)
                    Assert.True(Refused)
                    Assert.True(Counted)
                End Sub)
    End Sub

    ''' <summary>Whether each label of a box has room for its whole text and lies inside the box.</summary>
    Private Shared Function ShowsAll(Box As Form) As Boolean
        ' A 1 by 1 bitmap supplies the Graphics object used only to measure text.
        Using Measure = Drawing.Graphics.FromImage(New Drawing.Bitmap(1, 1))
            ' Only the labels placed directly on the box are checked. Each must lie inside the
            ' client area, and its measured text must fit inside its client size from the top left
            ' corner.
            Return Box.Controls.OfType(Of Label).All(Function(L) Box.ClientRectangle.Contains(L.Bounds) AndAlso New Drawing.RectangleF(Drawing.PointF.Empty, L.ClientSize).Contains(New Drawing.RectangleF(Drawing.PointF.Empty, Measure.MeasureString(L.Text, L.Font))))
        End Using
    End Function

    <Fact>
    Public Sub AMadeBidScoresItsTricksAFailedBidLosesItAndTheTargetWinsTheGame()
        Gui.Run(Sub()
                    Dim Seen As New List(Of String), Won = Settings.NGWP
                    ' The tricks and bids are set by hand and both scores zeroed, so GetHandPoints
                    ' scores one hand from known numbers. Each dialog is recorded with a note if
                    ' its text is cut short, along with both scores and the score label. The next
                    ' bid box halts.
                    Dim Score = Sub(BidP As Integer, BidW As Integer, S As Integer, W As Integer, N As Integer, E As Integer)
                                    RunPrivate("ClearGameStillOn")
                                    TeambidP = BidP : TeamBidW = BidW
                                    Tricks(1) = S : Tricks(2) = W : Tricks(3) = N : Tricks(4) = E
                                    PTeamTricks = S + N : WTeamTricks = W + E
                                    PTeamScores = 0 : WTeamScores = 0
                                    Play(Sub() RunPrivate("GetHandPoints"),
                                         Dialog:=Sub(Box)
                                                     Seen.Add(If(ShowsAll(Box), "", "Cut short: ") & Words(Box) & " / " & PTeamScores & ":" & WTeamScores & " / " & Main.LblYourTeamScore.Text)
                                                     Click(Box, Buttons(Box)(0).Text)
                                                 End Sub,
                                         Bid:=AddressOf Halt)
                                End Sub
                    Settings.TargetScore = 8
                    ' The South team bid 7 and took 4 + 4 = 8, so it scores 8 and the other team
                    ' scores its 2 + 2 = 4. With the target at 8, that gives the win dialog, then
                    ' the play-again question, and one more game won in NGWP.
                    Score(7, 0, 4, 2, 4, 2)
                    Assert.Equal(2, Seen.Count)
                    Assert.Contains("You win", Seen(0))
                    Assert.EndsWith(" / 8:4 / Score: 8", Seen(0))
                    Assert.StartsWith("Play again?", Seen(1))
                    Assert.Contains("Play Again Exit", Seen(1))
                    Assert.Equal(Won + 1, Settings.NGWP)
                    Seen.Clear()
                    Settings.TargetScore = 1000
                    ' The West team bid 7 but took 3 + 3 = 6, so it loses 7 while the South team
                    ' scores its 6, giving 6:-7. The target of 1000 means no game is won.
                    Score(0, 7, 3, 3, 3, 3)
                    Assert.Equal(1, Seen.Count)
                    Assert.Contains("did not make their bid and lose points 7", Seen(0))
                    Assert.EndsWith(" / 6:-7 / Score: 6", Seen(0))
                End Sub)
    End Sub

    <Fact>
    Public Sub OptionsSaveAndShowEachNameAndTheTargetScore()
        Gui.Run(Sub()
                    Dim Items = {Main.EnterYourNameToolStripMenuItem, Main.EnterPartnerNameToolStripMenuItem, Main.EnterWestNameToolStripMenuItem, Main.EnterEastNameToolStripMenuItem}
                    Dim Labels = {Main.LblSname, Main.LblName, Main.lblWname, Main.LblEName}
                    Dim Names = Function() {Settings.PlayerName, Settings.PartnerName, Settings.WestName, Settings.EastName}
                    ' Names() builds a new array on each call, so filling Expected never changes
                    ' Before, which keeps the original names for restoring at the end.
                    Dim Before = Names(), Expected = Names()
                    Dim Enter = Sub(Item As ToolStripMenuItem, Answer As String)
                                    Gui.Answer(Sub() Item.PerformClick(),
                                               Sub(Box)
                                                   ' Passing Nothing answers the dialog with Cancel.
                                                   ' Any other answer is typed into its first text box
                                                   ' and confirmed with OK.
                                                   If Answer Is Nothing Then Click(Box, "Cancel") : Exit Sub
                                                   Box.Controls.OfType(Of TextBox).First().Text = Answer
                                                   Click(Box, "OK")
                                               End Sub)
                                End Sub
                    For k = 0 To 3
                        Expected(k) = "Name" & k
                        Enter(Items(k), Expected(k))
                        Assert.Equal(Expected(k), Labels(k).Text)
                        ' Reload reads the stored settings back, so the comparison shows each name
                        ' was saved and not only shown. All four are compared, so setting one name
                        ' must leave the others alone.
                        Settings.Reload()
                        Assert.Equal(Expected, Names())
                    Next
                    Enter(Main.ChangeTargetScoreToolStripMenuItem, "20")
                    Assert.Equal(" Target 20", Main.LblTargetScoreII.Text)
                    ' Cancelling the target dialog must leave the saved target and its label at
                    ' 20.
                    Enter(Main.ChangeTargetScoreToolStripMenuItem, Nothing)
                    Settings.Reload()
                    Assert.Equal(20, Settings.TargetScore)
                    Assert.Equal(" Target 20", Main.LblTargetScoreII.Text)
                    For k = 0 To 3
                        Enter(Items(k), Before(k))
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub GameStatisticsShowTheCountsAndEraseThemOnlyOnYes()
        Gui.Run(Sub()
                    ' Saving first means the No answer is checked against stored counts. The Yes
                    ' answer is checked after Reload, so the erased counts must have been saved.
                    Settings.NGWP = 3 : Settings.NGWOpp = 2 : Settings.Save()
                    Dim Shown As String = Nothing
                    Answer(Sub() Main.ViewGamesOneAndLostToolStripMenuItem.PerformClick(),
                           Sub(Box)
                               Shown = Words(Box)
                               Click(Box, "Right")
                           End Sub)
                    Assert.Contains("your team has won games 3 against opposing team winning 2", Shown)
                    Answer(Sub() Main.EraseGameStatisticsToolStripMenuItem.PerformClick(), Sub(Box) Click(Box, "No"))
                    Assert.Equal({3, 2}, {Settings.NGWP, Settings.NGWOpp})
                    Answer(Sub() Main.EraseGameStatisticsToolStripMenuItem.PerformClick(), Sub(Box) Click(Box, "Yes"))
                    Settings.Reload()
                    Assert.Equal({0, 0}, {Settings.NGWP, Settings.NGWOpp})
                End Sub)
    End Sub

    <Fact>
    Public Sub HelpAndAboutOpenAndClose()
        Gui.Run(Sub()
                    ' The About box is still visible after the click returns, so it is shown
                    ' without blocking. The help window is modal, so it is answered through
                    ' Answer.
                    Main.AboutToolStripMenuItem.PerformClick()
                    Dim About = Bid_Euchre.My.MyProject.Forms.AboutBox1
                    Assert.True(About.Visible)
                    Assert.Contains("Version", Words(About))
                    About.OKButton.PerformClick()
                    Assert.False(About.Visible)
                    Dim Shown As String = Nothing
                    Answer(Sub() Main.BidEuchreHelpToolStripMenuItem.PerformClick(),
                           Sub(Box)
                               Shown = Words(Box)
                               Click(Box, "Close")
                           End Sub)
                    Assert.Contains("right bower", Shown)
                    Assert.False(Bid_Euchre.My.MyProject.Forms.Help1.Visible)
                End Sub)
    End Sub

    ''' <summary>Runs xdotool with the arguments given and returns what it prints.</summary>
    Private Shared Function Xdo(ParamArray Args() As String) As String
        ' The arguments are joined with spaces into one command line. All of the output is read
        ' before waiting, so the call returns only once xdotool has ended.
        Dim Tool = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", String.Join(" ", Args)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Said = Tool.StandardOutput.ReadToEnd()
        Tool.WaitForExit()
        Return Said
    End Function

    <Fact>
    Public Sub ExitAnsweredYesAndYesEndsTheProgram()
        ' End ends the whole process, so a second copy of the program is started and clicked.
        Dim Program = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & GetType(Table).Assembly.Location & """") With {.UseShellExecute = False})
        Try
            ' With --sync the search waits until a visible window of that process has that exact
            ' title, and the first word of its output is the window's id.
            Dim Window = Xdo("search", "--sync", "--onlyvisible", "--pid", CStr(Program.Id), "--name", "'^Bid Euchre$'").Split()(0)
            Threading.Thread.Sleep(2000)
            ' With --shell, getwindowgeometry prints KEY=value lines; these become a dictionary,
            ' from which X and Y give the window's screen position.
            Dim Place = Xdo("getwindowgeometry", "--shell", Window).Split().Select(Function(l) l.Split("="c)).Where(Function(p) p.Length = 2).ToDictionary(Function(p) p(0), Function(p) CInt(p(1)))
            ' Both clicks are at fixed offsets from the window's position, with a pause between
            ' them.
            Xdo("mousemove", CStr(Place("X") + 47), CStr(Place("Y") + 14), "click", "1")
            Threading.Thread.Sleep(700)
            Xdo("mousemove", CStr(Place("X") + 62), CStr(Place("Y") + 61), "click", "1")
            ' Yes is each question's first button: Return answers it, until the program ends.
            For Question = 1 To 5
                ' Each question gets 1.5 seconds to end the program before Return answers it, at
                ' most five times.
                If Program.WaitForExit(1500) Then Exit For
                Xdo("key", "Return")
            Next
            Assert.True(Program.WaitForExit(3000), "The program asks again and does not end.")
        Finally
            ' Killing the process ensures a failed test never leaves a copy of the program
            ' running.
            If Not Program.HasExited Then Program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ExitAndClosingAskFirstAndNoKeepsTheWindow()
        Gui.Run(Sub()
                    Dim Asked As New List(Of String)
                    ' Reply records the trimmed text of each dialog it answers and then clicks the
                    ' given button.
                    Dim Reply = Function(Button As String) New Action(Of Form)(Sub(Box)
                                                                                   Asked.Add(Words(Box).Trim())
                                                                                   Click(Box, Button)
                                                                               End Sub)
                    ' Yes to the menu's question, No to the closing question; any more is answered No.
                    Answer(Sub() Main.ExitToolStripMenuItem.PerformClick(), Reply("Yes"), Reply("No"))
                    ' The menu's Exit asks once, and after Yes, closing asks again. Both questions
                    ' show only the title and the two buttons, and No keeps the table open.
                    Assert.Equal({"Bid Euchre Yes No", "Bid Euchre Yes No"}, Asked.ToArray())
                    Assert.True(Main.Visible)
                    Asked.Clear()
                    ' Closing the form directly asks once.
                    Answer(Sub() Main.Close(), Reply("No"))
                    Assert.Equal({"Bid Euchre Yes No"}, Asked.ToArray())
                    Assert.True(Main.Visible)
                    ' Mono's MessageBox leaves its form owned by the table, undisposed; its finalizer
                    ' would lay out the table at the process's end, after the card images are gone.
                    For Each Box In Main.OwnedForms
                        ' Disposing the forms owned by the table here stops them from being
                        ' cleaned up later, after the card images are gone.
                        Box.Dispose()
                    Next
                End Sub)
    End Sub
End Class
