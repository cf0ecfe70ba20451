Imports System.Threading
Imports System.Reflection

''' <summary>
''' Thrown from the player's timer to leave a game that would otherwise go on dealing for ever.
''' </summary>
Friend Class StopGame
    Inherits Exception
End Class

''' <summary>
''' Starts the program as it starts itself (its Main, Table's default instance as the
''' main form) on a thread of its own, and runs each test's steps on that thread, where the
''' default instances live. The status and round number shown at the start are kept for the
''' start's test, since later games clear them.
''' </summary>
Friend Module Gui
    Friend Main As Table, StartStatus As String, StartRound As String

    Friend ReadOnly Property Settings As Bid_Euchre.My.MySettings
        Get
            Return Bid_Euchre.My.MySettings.Default
        End Get
    End Property

    Friend Sub Run(Steps As Action)
        If Main Is Nothing Then
            Dim Ready As New ManualResetEventSlim
            Dim Program As New Thread(
                Sub()
                    Dim Started As EventHandler = Nothing
                    Started = Sub()
                                  RemoveHandler Application.Idle, Started
                                  Main = Bid_Euchre.My.MyProject.Forms.Table
                                  StartStatus = Main.StatusArea.Text
                                  StartRound = Main.LblRndNumber.Text
                                  Ready.Set()
                              End Sub
                    AddHandler Application.Idle, Started
                    GetType(Table).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                End Sub)
            Program.SetApartmentState(ApartmentState.STA)
            Program.IsBackground = True
            Program.Start()
            Ready.Wait()
        End If
        Dim Failure As Exception = Nothing, Done As New ManualResetEventSlim
        Main.BeginInvoke(CType(Sub()
                                   Try
                                       Steps()
                                   Catch ex As Exception
                                       Failure = ex
                                   Finally
                                       Done.Set()
                                   End Try
                               End Sub, MethodInvoker))
        If Not Done.Wait(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("The program's thread is still busy.")
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs Start, and meanwhile answers the game from a timer as a player would: an open dialog
    ''' goes to Dialog (by default its first button is clicked), South's bid box to Bid (by default
    ''' a pass), South's turn to Turn (by default the first card the game accepts) and the Carry On
    ''' button is clicked. A step ends the game by throwing StopGame.
    ''' </summary>
    Friend Sub Play(Start As Action, Optional Dialog As Action(Of Form) = Nothing, Optional Bid As Action = Nothing, Optional Turn As Action = Nothing)
        ' Two timers, since a timer does not tick again while its own handler runs: a step that
        ' opens a dialog is answered by the other.
        Dim Answers As New Windows.Forms.Timer With {.Interval = 20}, Clock As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler Answers.Tick,
            Sub()
                Dim Box As Form = OpenDialog()
                If Box Is Nothing Then Exit Sub
                If Dialog Is Nothing Then Click(Box, Buttons(Box)(0).Text) Else Dialog(Box)
            End Sub
        AddHandler Clock.Tick,
            Sub()
                If OpenDialog() IsNot Nothing Then Exit Sub
                If Main.BidBox.Visible Then
                    If Bid Is Nothing Then Pass() Else Bid()
                ElseIf PlayersTurn And Not PlayerHasPlayed Then
                    If Turn Is Nothing Then PlayAnyCard() Else Turn()
                ElseIf Main.CmdNextTrick.Visible Then
                    Main.CmdNextTrick.PerformClick()
                End If
            End Sub
        Answers.Start()
        Clock.Start()
        Try
            Start()
        Catch ex As Exception When TypeOf ex Is StopGame OrElse TypeOf ex.InnerException Is StopGame
        Finally
            Clock.Dispose()
            Answers.Dispose()
        End Try
    End Sub

    ''' <summary>Passes in the bid box, if it is open, so that no wait is left behind, and stops.</summary>
    Friend Sub Halt()
        If Main.BidBox.Visible Then Pass()
        Throw New StopGame()
    End Sub

    Friend Sub Pass()
        Main.RBIpass.Checked = True
        Main.BtnMakeBid.PerformClick()
    End Sub

    ''' <summary>Clicks South's cards in turn until the game takes one.</summary>
    Friend Sub PlayAnyCard()
        For i = 1 To 48
            If Cards(i).Position = ModVariables.CardWhere.HandS Then ClickCard(i)
            If PlayerHasPlayed Then Exit Sub
        Next
    End Sub

    Friend Sub ClickCard(Index As Integer)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(TheCards(Index), New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Calls one of Table's private procedures on the main form.</summary>
    Friend Function RunPrivate(Name As String, ParamArray Args() As Object) As Object
        Return GetType(Table).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, Args)
    End Function

    Friend Function OpenDialog() As Form
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot Main AndAlso f.Visible AndAlso f.Modal)
    End Function

    Friend Function Buttons(Box As Control) As Button()
        Return Box.Controls.Cast(Of Control).SelectMany(Function(c) If(TypeOf c Is Button, {CType(c, Button)}, Buttons(c))).ToArray()
    End Function

    Friend Sub Click(Box As Form, Caption As String)
        Buttons(Box).First(Function(b) b.Text.Replace("&", "") = Caption).PerformClick()
    End Sub

    ''' <summary>All the text a dialog shows, its title first.</summary>
    Friend Function Words(Box As Control) As String
        Return String.Join(" ", {Box.Text}.Concat(Box.Controls.Cast(Of Control).Select(Function(c) Words(c))).Where(Function(t) t <> ""))
    End Function

    ''' <summary>
    ''' Runs Start while a timer answers each modal dialog that opens with the next of Answers;
    ''' the last one answers any more.
    ''' </summary>
    Friend Sub Answer(Start As Action, ParamArray Answers() As Action(Of Form))
        Dim Clock As New Windows.Forms.Timer With {.Interval = 20}, Answered As New List(Of Form)
        AddHandler Clock.Tick,
            Sub()
                Dim Box As Form = OpenDialog()
                If Box Is Nothing OrElse Answered.Contains(Box) Then Exit Sub
                Answered.Add(Box)
                Answers(Math.Min(Answered.Count, Answers.Length) - 1)(Box)
            End Sub
        Clock.Start()
        Start()
        Clock.Dispose()
    End Sub

    ''' <summary>Puts each card in the hand that Seat names for its index, none of them played.</summary>
    Friend Sub Arrange(Seat As Func(Of Integer, Players))
        For i = 1 To 48
            Cards(i).Position = CType(Seat(i), ModVariables.CardWhere)
            Cards(i).CardPlayed = False
        Next
    End Sub
End Module
