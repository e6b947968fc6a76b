Module ModPlayRoundTwo
    ''' <summary>
    ''' Tens are searched after Kings and before Aces, so this scan order is the rank order used for
    ''' "lowest". With duplicate cards, the lower index wins.
    ''' </summary>
    Public Function LowestCardHandSuitW(ByVal WhichSuit As Suits) As Short
        'This function looks for lowest ranking card in hand and returns position
        Dim Idx As Short
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Seven Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Eight Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Nine Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Jack Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Queen Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.King Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Ten Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Suit = WhichSuit And Cards(Idx).Rank = Ranks.Ace Then
                Return Idx
            End If
        Next Idx
        ' Returns 0 when no card of WhichSuit is in Winston's hand, so the caller must know such a
        ' card is held.
        Return 0 'Should never get to here
    End Function
    ''' <summary>
    ''' Same rank order as LowestCardHandSuitW, but across all suits. With several cards of the
    ''' lowest rank, the one with the smallest index is chosen.
    ''' </summary>
    Public Function LowestCardHandW() As Short
        'This function looks for lowest ranking card in hand and returns position
        Dim Idx As Short
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Seven Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Eight Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Nine Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Jack Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Queen Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.King Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Ten Then
                Return Idx
            End If
        Next Idx
        For Idx = 1 To 64 'cycles thrugh deck to find lowest card
            If Cards(Idx).Where = Position.inHandW And Cards(Idx).Rank = Ranks.Ace Then
                Return Idx
            End If
        Next Idx
        ' Returns 0 only when Winston's hand is empty.
        Return 0 'Should never get to here
    End Function
    Public Function FindCardPlayRnd2() As Short
        ' Winston leads with the ace of trumps first, then any ace, then a ten whose two paired
        ' positions are not in the player's hand, and only then his lowest card.
        If PlayingFirst = Players.Winston Then
            For X As Short = 1 To 64 'See if Winston has ace of trumps
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ace And Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            ' The first ace found by index is played, so the suit depends on the order of the
            ' Cards array.
            For X As Short = 1 To 64 'Else play Ace of lowest Suit
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ace Then
                    Return X
                End If
            Next X
            ' The checks below use fixed positions such as 15/16 and 63/64, so they depend on the
            ' fixed layout of the Cards array. Reordering that array changes which cards are
            ' tested.
            For X As Short = 1 To 64 'Play 10 Diamonds if cards 15 and 16 are not in Player's hand
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ten And Cards(X).Suit = Suits.Diamonds Then
                    If Not (Cards(15).Where = Position.inHandP) And Not (Cards(16).Where = Position.inHandP) Then
                        Return X
                    End If
                End If
            Next X
            For X As Short = 1 To 64 'Play 10 Clubs if cards 31 and 32 are not in Player's hand
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ten And Cards(X).Suit = Suits.Clubs Then
                    If Not (Cards(31).Where = Position.inHandP) And Not (Cards(32).Where = Position.inHandP) Then
                        Return X
                    End If
                End If
            Next X
            For X As Short = 1 To 64 'Play 10 Hearts if cards 47 and 48 are not in Player's hand
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ten And Cards(X).Suit = Suits.Hearts Then
                    If Not (Cards(47).Where = Position.inHandP) And Not (Cards(48).Where = Position.inHandP) Then
                        Return X
                    End If
                End If
            Next X
            For X As Short = 1 To 64 'Play 10 Spades if cards 63 and 64 are not in Player's hand
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ten And Cards(X).Suit = Suits.Spades Then
                    If Not (Cards(63).Where = Position.inHandP) And Not (Cards(64).Where = Position.inHandP) Then
                        Return X
                    End If
                End If
            Next X
            Return LowestCardHandW() 'Else play lowest ranking card
        End If
        ' This branch picks only cards of StartSuit, so it relies on HasSuitLed being true only
        ' when such a card is in Winston's hand. Otherwise LowestCardHandSuitW returns 0.
        If HasSuitLed(Players.Winston) Then 'Must Follow Suit
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Suit = StartSuit Then
                    ' This compares Ranks enum values, so it needs Ranks declared in
                    ' playing-strength order. It returns the first higher card by index, not the
                    ' smallest one that wins.
                    If Cards(X).Rank > Cards(StartCard).Rank Then
                        Return X
                    End If
                End If
            Next X
            Return LowestCardHandSuitW(StartSuit)
        Else 'Ruff with trump
            ' When trumps were led and Winston cannot follow, no ruff is tried and the lowest card
            ' is played.
            If Not StartSuit = Trumps Then 'See if trump card in hand
                For X As Short = 1 To 64
                    If Cards(X).Where = Position.inHandW And Cards(X).Suit = Trumps Then
                        Return X 'Play Trump
                    End If
                Next X
            End If
        End If
        Return LowestCardHandW() 'Else find lowest value card
    End Function
    <CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")>
    Public Sub Round2()
        If GameStarted = False Then Exit Sub
        Do
            NumTricks += 1
            Table.ToolStripTricksPlayed.Text = "Tricks " & NumTricks
            If PlayingFirst = Players.Player Then
                Table.ToolStripGenInfo.Text = My.Settings.PName & " your lead, please click card to play."
                PlayersTurn = True
                ' DoEvents keeps the form responding while waiting. The loop ends only when the
                ' card click code sets PlayersTurn to False.
                Do : Application.DoEvents() : Loop Until PlayersTurn = False
                PauseIt()
                ' In this branch FindCardPlayRnd2 reads StartCard and StartSuit, which this sub
                ' does not set. They must be in place once PlayersTurn turns False.
                SecondCard = FindCardPlayRnd2() 'Winston plays second
                SecondSuit = Cards(SecondCard).Suit 'Store suit played
                PlayCardBot(SecondCard) 'Play card
            Else
                PauseIt()
                StartCard = FindCardPlayRnd2() 'Winston leads
                StartSuit = Cards(StartCard).Suit 'Store suit led
                PauseIt()
                PlayCardBot(StartCard)
                Table.ToolStripGenInfo.Text = My.Settings.PName & " your lead, please click card to play."
                PauseIt()
                PlayersTurn = True
                Do : Application.DoEvents() : Loop Until PlayersTurn = False
            End If
            If CheckWinner() = Players.Player Then
                ScoreLastTrick(Players.Player) = GetTrickScores()
                ShowScoresTricks(Players.Player)
                UpdateStatus(My.Settings.PName & " won trick with points " & ScoreLastTrick(Players.Player), 1)
                UpdateStatus("========", 1)
                MoveWinCards(Players.Player)
                PlayersTurn = True 'Player leads next
                PlayingFirst = Players.Player
                Table.ToolStripGenInfo.Text = My.Settings.PName & " your turn, please click card to play"
                PauseIt()
            Else
                ScoreLastTrick(Players.Winston) = GetTrickScores()
                ShowScoresTricks(Players.Winston)
                UpdateStatus("Winston won trick with points " & ScoreLastTrick(Players.Winston), 1)
                UpdateStatus("========", 1)
                MoveWinCards(Players.Winston)
                PlayersTurn = False  'Winston leads next
                PlayingFirst = Players.Winston
                PauseIt()
            End If
        Loop Until NumTricks = 32 'Stop after 32 tricks played
        TargetReached()
        Dim TrickMes As String
        ' TargetReached can end the game. In that case no lead message is shown.
        If GameStarted = False Then Exit Sub 'If score reached game marked as ended
        ' The three comparisons cover every case, and each one clears the table and leaves.
        If TotalScore(Players.Player) > TotalScore(Players.Winston) Then
            TrickMes = My.Settings.PName & " game not over, but you are in the lead with " & TotalScore(Players.Player) & " against " & TotalScore(Players.Winston) & " for Winston"
            Result = MBox(TrickMes, "Goody", "", "", 2, My.Settings.PName & " you are ahead.")
            ClearItAll()
            Exit Sub
        End If
        If TotalScore(Players.Player) < TotalScore(Players.Winston) Then
            TrickMes = My.Settings.PName & " game not over, but you have lost the lead with points " & TotalScore(Players.Player) & " against " & TotalScore(Players.Winston) & " for Winston"
            Result = MBox(TrickMes, "Oh Dear", "", "", 2, My.Settings.PName & " you are losing.")
            ClearItAll()
            Exit Sub
        End If
        If TotalScore(Players.Player) = TotalScore(Players.Winston) Then
            TrickMes = My.Settings.PName & " game not over, but you are neck and neck with Winston " & TotalScore(Players.Player) & " against " & TotalScore(Players.Winston) & " for Winston"
            Result = MBox(TrickMes, "Right", "", "", 2, " you are neck and neck.")
            ClearItAll()
            Exit Sub
        End If
    End Sub
End Module
