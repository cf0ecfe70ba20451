''' <summary>
''' Answers card-state questions for computer play by scanning the shared Cards array at indices 1
''' to 48, and writes progress text to the table's status box. The work falls into two layers.
''' Counting helpers report whether two played copies of a given bower or rank in a suit have been
''' seen. Selector functions use those helpers as gates and return the index of a matching card the
''' player holds, or 0 when nothing qualifies. Nothing is cached, so each call reads the Cards,
''' Trumps and StartSuit globals as they stand at that moment.
''' </summary>
Module ModPublicFunctions
    ''' <summary>
    ''' Appends s to the status box and then adds WhiteSpace line breaks. For example,
    ''' UpdateStatus("Dealing", 2) adds "Dealing" followed by two CRLF pairs, while a WhiteSpace of
    ''' 0 or less adds the text with no break.
    ''' </summary>
    Public Sub UpdateStatus(s As String, Optional WhiteSpace As Integer = 1)

        Dim f As Integer

        Table.StatusArea.AppendText(s)
        ' The caret is moved to the end and scrolled into view before the line breaks are
        ' appended, so the view is positioned at the end of the new text rather than after the
        ' trailing breaks.
        Table.StatusArea.SelectionStart = Len(Table.StatusArea.Text)
        Table.StatusArea.ScrollToCaret()
        If WhiteSpace > 0 Then
            For f = 1 To WhiteSpace
                Table.StatusArea.AppendText(vbCrLf)
            Next f
        End If
        ' Forces an immediate repaint so the message shows while a long-running play loop keeps
        ' the UI thread busy.
        Table.StatusArea.Update()

        Exit Sub

    End Sub

    ''' <summary>
    ''' True only when two played right-bower cards have been counted and the player holds a
    ''' left-bower card. The right-bower count is not filtered by suit, so the first two played
    ''' right bowers of any suit satisfy it.
    ''' </summary>
    Public Function CheckCanPlayLeftBower(Who As Players) As Boolean

        Dim t As Byte
        Dim c As Integer

        t = 0
        ' The Byte counter stops at 2 because the scan looks for two matching played cards.
        ' Leaving the loop early avoids further increments.
        For c = 1 To 48
            If Cards(c).Value = CardValues.RightBower Then
                If Cards(c).CardPlayed Then
                    t = t + 1
                    If t = 2 Then Exit For
                End If
            End If
        Next c

        CheckCanPlayLeftBower = False
        ' With fewer than two counted, the default of False set just above is returned without
        ' scanning the hand.
        If t = 2 Then
            ' right bower played - see if they have left
            For c = 1 To 48
                If Cards(c).Position = Who Then
                    If Cards(c).Value = CardValues.LeftBower Then
                        CheckCanPlayLeftBower = True
                        Exit Function
                    End If
                End If
            Next c
        End If

    End Function

    ''' <summary>
    ''' Returns the Cards index of the first right bower whose Position equals WhichBot. Because
    ''' indices start at 1, a result of 0 means none was found.
    ''' </summary>
    Public Function CheckForRightBower(WhichBot As Players) As Integer

        Dim n As Integer

        For n = 1 To 48
            If Cards(n).Position = WhichBot Then
                If Cards(n).Value = CardValues.RightBower Then
                    ' we've got it
                    CheckForRightBower = n
                    Exit Function
                End If
            End If
        Next n

        CheckForRightBower = 0

        Exit Function

    End Function

    ''' <summary>
    ''' Checks whether the player holds any card of the global StartSuit. Callers must have set
    ''' StartSuit before asking.
    ''' </summary>
    Public Function PlayerHasStartSuit(Who As Players) As Boolean

        Dim n As Integer

        PlayerHasStartSuit = False
        For n = 1 To 48
            If Cards(n).Position = Who Then
                If Cards(n).TheSuit = StartSuit Then
                    PlayerHasStartSuit = True
                    Exit For
                End If
            End If
        Next n

    End Function

    ''' <summary>
    ''' True only once two left-bower cards of WhichSuit are marked played. With only one played,
    ''' the loop runs to the end and False is returned.
    ''' </summary>
    Public Function CheckLeftBowerPlayed(WhichSuit As Suits) As Boolean

        Dim c As Integer
        Dim t As Byte

        t = 0
        For c = 1 To 48
            If Cards(c).TheSuit = WhichSuit Then
                If Cards(c).Value = CardValues.LeftBower Then
                    If Cards(c).CardPlayed Then
                        t = t + 1
                        If t = 2 Then
                            CheckLeftBowerPlayed = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

        CheckLeftBowerPlayed = False

    End Function

    ''' <summary>
    ''' Same counting scheme as CheckLeftBowerPlayed, but for right-bower cards of WhichSuit.
    ''' </summary>
    Public Function CheckRightBowerPlayed(WhichSuit As Suits) As Boolean

        Dim c As Integer
        Dim t As Byte

        t = 0
        For c = 1 To 48
            If Cards(c).TheSuit = WhichSuit Then
                If Cards(c).Value = CardValues.RightBower Then
                    If Cards(c).CardPlayed Then
                        t = t + 1
                        If t = 2 Then
                            CheckRightBowerPlayed = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

        CheckRightBowerPlayed = False

    End Function

    ''' <summary>
    ''' Returns the index of an ace of WhichSuit held by WhichBot, provided WhichSuit is trumps and
    ''' both bowers of that suit have been played twice over. Otherwise it returns 0.
    ''' </summary>
    Public Function CheckPlayAceTrumps(WhichBot As Players, WhichSuit As Suits) As Integer

        Dim n As Integer
        Dim j As Integer

        ' The outer loop only acts as a gate: the inner search runs when the bot holds some card
        ' of the suit. The inner search returns on its first hit, so later passes only repeat a
        ' search that already failed.
        For n = 1 To 48
            If Cards(n).Position = WhichBot Then
                If Cards(n).TheSuit = WhichSuit Then
                    If WhichSuit = Trumps Then
                        ' VB's And does not short-circuit, so both counting scans run on every
                        ' pass even when the first one is False.
                        If CheckLeftBowerPlayed(WhichSuit) And CheckRightBowerPlayed(WhichSuit) Then
                            ' do bowers first
                            For j = 1 To 48
                                If Cards(j).Position = WhichBot Then
                                    If Cards(j).TheSuit = WhichSuit Then
                                        If Cards(j).Rank = Ranks.Ace Then
                                            ' we can return this card
                                            CheckPlayAceTrumps = j
                                            Exit Function
                                        End If
                                    End If
                                End If
                            Next j
                        End If
                    End If
                End If
            End If
        Next n

        ' Reached when the suit is not trumps, a bower is still out, or the bot holds no ace of
        ' the suit.
        CheckPlayAceTrumps = 0

    End Function

    ''' <summary>
    ''' True once two kings of WhichSuit are marked played. The three rank helpers below apply the
    ''' same test to their own rank.
    ''' </summary>
    Public Function CheckKingsGone(WhichSuit As Suits) As Boolean

        Dim c As Integer
        Dim t As Byte

        CheckKingsGone = False


        t = 0
        For c = 1 To 48
            If Cards(c).TheSuit = WhichSuit Then
                If Cards(c).Rank = Ranks.King Then
                    If Cards(c).CardPlayed Then
                        t = t + 1
                        If t = 2 Then
                            CheckKingsGone = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

    End Function

    Public Function CheckQueensGone(WhichSuit As Suits) As Boolean

        Dim c As Integer
        Dim t As Byte

        CheckQueensGone = False

        t = 0
        For c = 1 To 48
            If Cards(c).TheSuit = WhichSuit Then
                If Cards(c).CardPlayed Then
                    If Cards(c).Rank = Ranks.Queen Then
                        t = t + 1
                        If t = 2 Then
                            CheckQueensGone = True
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c


    End Function

    Public Function CheckAcesGone(WhichSuit As Suits) As Boolean

        Dim t As Byte
        Dim c As Integer

        CheckAcesGone = False
        t = 0
        For c = 1 To 48
            If Cards(c).TheSuit = WhichSuit Then
                If Cards(c).CardPlayed Then
                    If Cards(c).Rank = Ranks.Ace Then
                        t = t + 1
                        If t = 2 Then
                            CheckAcesGone = True
                            Exit Function
                        End If

                    End If
                End If
            End If
        Next c
    End Function

    ''' <summary>
    ''' Extends the ace rule one step down. A king of trumps is returned only after both bowers and
    ''' both aces of the suit are gone.
    ''' </summary>
    Public Function CheckPlayKingTrumps(WhichBot As Players, WhichSuit As Suits) As Integer

        Dim n As Integer
        Dim j As Integer

        For n = 1 To 48
            If Cards(n).Position = WhichBot Then
                If Cards(n).TheSuit = WhichSuit Then
                    If WhichSuit = Trumps Then
                        If CheckLeftBowerPlayed(WhichSuit) And CheckRightBowerPlayed(WhichSuit) Then
                            If CheckAcesGone(WhichSuit) Then
                                ' do bowers first
                                For j = 1 To 48
                                    If Cards(j).Position = WhichBot Then
                                        If Cards(j).TheSuit = WhichSuit Then
                                            If Cards(j).Rank = Ranks.King Then
                                                ' we can return this card
                                                CheckPlayKingTrumps = j
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                Next j
                            End If
                        End If
                    End If
                End If
            End If
        Next n

        CheckPlayKingTrumps = 0

    End Function

    ''' <summary>
    ''' A ten of trumps needs bowers, aces, kings and queens all played. For example, with one queen
    ''' still out, CheckQueensGone is False and 0 is returned.
    ''' </summary>
    Public Function CheckPlayTenTrumps(WhichBot As Players, WhichSuit As Suits) As Integer

        Dim n As Integer
        Dim j As Integer

        For n = 1 To 48
            If Cards(n).Position = WhichBot Then
                If Cards(n).TheSuit = WhichSuit Then
                    If WhichSuit = Trumps Then
                        If CheckLeftBowerPlayed(WhichSuit) And CheckRightBowerPlayed(WhichSuit) Then
                            If CheckAcesGone(WhichSuit) And CheckKingsGone(WhichSuit) And CheckQueensGone(WhichSuit) Then
                                ' do bowers first
                                For j = 1 To 48
                                    If Cards(j).Position = WhichBot Then
                                        If Cards(j).TheSuit = WhichSuit Then
                                            If Cards(j).Rank = Ranks.Ten Then
                                                ' we can return this card
                                                CheckPlayTenTrumps = j
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                Next j
                            End If
                        End If
                    End If
                End If
            End If
        Next n

        CheckPlayTenTrumps = 0

    End Function

    ''' <summary>
    ''' A queen of trumps needs the bowers, aces and kings gone, sitting between the king and ten
    ''' rules.
    ''' </summary>
    Public Function CheckPlayQueenTrumps(WhichBot As Players, WhichSuit As Suits) As Integer

        Dim n As Integer
        Dim j As Integer

        For n = 1 To 48
            If Cards(n).Position = WhichBot Then
                If Cards(n).TheSuit = WhichSuit Then
                    If WhichSuit = Trumps Then
                        If CheckLeftBowerPlayed(WhichSuit) And CheckRightBowerPlayed(WhichSuit) Then
                            If CheckAcesGone(WhichSuit) And CheckKingsGone(WhichSuit) Then
                                ' do bowers first
                                For j = 1 To 48
                                    If Cards(j).Position = WhichBot Then
                                        If Cards(j).TheSuit = WhichSuit Then
                                            If Cards(j).Rank = Ranks.Queen Then
                                                ' we can return this card
                                                CheckPlayQueenTrumps = j
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                Next j
                            End If
                        End If
                    End If
                End If
            End If
        Next n

        CheckPlayQueenTrumps = 0

    End Function

    ''' <summary>
    ''' Suit-only counterpart without the trump or bower checks. It returns the first king of
    ''' WhichSuit the player holds once both aces are played, and 0 otherwise.
    ''' </summary>
    Public Function CanPlayKingNT(Who As Players, WhichSuit As Suits) As Integer

        Dim c As Integer

        CanPlayKingNT = 0
        For c = 1 To 48
            If Cards(c).Position = Who Then
                If Cards(c).TheSuit = WhichSuit Then
                    ' This check is re-run for every card of the suit the player holds, and its
                    ' answer is the same each time within one call.
                    If CheckAcesGone(WhichSuit) Then
                        If Cards(c).Rank = Ranks.King Then
                            CanPlayKingNT = c
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

    End Function

    ''' <summary>
    ''' Aces have nothing above them in this scheme, so the first ace of the suit in the player's
    ''' hand is returned unconditionally.
    ''' </summary>
    Public Function CanPlayAcesNT(Who As Players, WhichSuit As Suits) As Integer

        Dim c As Integer

        CanPlayAcesNT = 0
        For c = 1 To 48
            If Cards(c).Position = Who Then
                If Cards(c).TheSuit = WhichSuit Then
                    If Cards(c).Rank = Ranks.Ace Then
                        CanPlayAcesNT = c
                        Exit Function
                    End If
                End If
            End If
        Next c

    End Function

    ''' <summary>
    ''' A queen qualifies only after both aces and both kings of the suit are played.
    ''' </summary>
    Public Function CanPlayQueenNT(Who As Players, WhichSuit As Suits) As Integer

        Dim c As Integer

        CanPlayQueenNT = 0
        For c = 1 To 48
            If Cards(c).Position = Who Then
                If Cards(c).TheSuit = WhichSuit Then
                    If CheckAcesGone(WhichSuit) And CheckKingsGone(WhichSuit) Then
                        If Cards(c).Rank = Ranks.Queen Then
                            CanPlayQueenNT = c
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

    End Function

    Public Function CanPlayJackNT(Who As Players, WhichSuit As Suits) As Integer

        Dim c As Integer

        CanPlayJackNT = 0
        For c = 1 To 48
            If Cards(c).Position = Who Then
                If Cards(c).TheSuit = WhichSuit Then
                    ' A jack qualifies only after aces, kings and queens of the suit are all
                    ' played twice. For example, if one king is still unplayed, no jack is
                    ' returned.
                    If CheckAcesGone(WhichSuit) And CheckKingsGone(WhichSuit) And CheckQueensGone(WhichSuit) Then
                        If Cards(c).Rank = Ranks.Jack Then
                            CanPlayJackNT = c
                            Exit Function
                        End If
                    End If
                End If
            End If
        Next c

    End Function
End Module
