''' <summary>
''' Runs the turn mechanics of a two-hand card game between the player and Winston. It works over a
''' 64-card deck held in two parallel arrays indexed 1 to 64: Cards holds each card's rank, suit,
''' position and flags, and TheCards holds the picture box shown on the table for it. Cards enter a
''' hand through TakeCard, which draws with GetSingleCard, and leave it through PlayCardP or
''' PlayCardBot. Once both cards of a trick are down, WhoWonTrick calls CheckWinner, GetTrickScores,
''' ShowScoresTricks and MoveWinCards in that order, then passes control to the winner's meld step.
''' The Check and Has lookups scan Winston's or the player's hand for specific cards and return an
''' index or a flag, and TargetReached decides when a game ends.
''' </summary>
Module ModGeneralFunctions
    ''' <summary>
    ''' Picks a random index from 1 to 64 and keeps trying until it finds a card whose Where is
    ''' still InDeck, so a caller must only draw while at least one card remains in the deck.
    ''' </summary>
    Public Function GetSingleCard() As Integer
        Do
            Randomize()
            ' Rnd returns a value from 0 up to but not including 1, so Int of Rnd times 64 gives 0
            ' to 63 and the +1 shifts that to 1 to 64; for example, 0.5 gives 32 + 1 = 33.
            GetSingleCard = CInt(Int(Rnd() * 64) + 1)
            If Cards(GetSingleCard).Where = Position.InDeck Then Return GetSingleCard
        Loop
    End Function
    ''' <summary>
    ''' Adds the last trick's score to both the trick total and the game total, then shows all three
    ''' values. Each call adds the score again, so it must run exactly once per trick. A Who of
    ''' NoBody changes nothing.
    ''' </summary>
    Public Sub ShowScoresTricks(ByVal Who As Players)
        With Table
            Select Case Who
                Case Players.Player
                    .LblLastTrickP.Text = ScoreLastTrick(Players.Player)
                    TotalTrickScores(Players.Player) += ScoreLastTrick(Players.Player)
                    .LblTotalTricksP.Text = TotalTrickScores(Players.Player)
                    TotalScore(Players.Player) += ScoreLastTrick(Players.Player)
                    .LblGameScoreP.Text = TotalScore(Players.Player)
                Case Players.Winston
                    .LblLastTrickW.Text = ScoreLastTrick(Players.Winston)
                    TotalTrickScores(Players.Winston) += ScoreLastTrick(Players.Winston)
                    .LblTotTricksW.Text = TotalTrickScores(Players.Winston)
                    TotalScore(Players.Winston) += ScoreLastTrick(Players.Winston)
                    .LblGameScoreW.Text = TotalScore(Players.Winston)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Appends s to the event log, then adds WhiteSpace newlines (one by default, none for zero or
    ''' less). Update repaints the box at once so the text shows even while the game is held in
    ''' pauses.
    ''' </summary>
    Public Sub UpdateStatus(ByVal s As String, Optional ByVal WhiteSpace As Integer = 1)
        EventsList.RTBEvents.AppendText(s)
        If WhiteSpace > 0 Then
            For c As Integer = 1 To WhiteSpace
                EventsList.RTBEvents.AppendText(ControlChars.NewLine)
            Next
        End If
        EventsList.RTBEvents.Update()
    End Sub
    ''' <summary>
    ''' Runs only on the player's turn and gives a hand cursor to every card in the player's hand.
    ''' It never resets the cursor on any card.
    ''' </summary>
    Public Sub ChangeCursorHand()
        If PlayersTurn = False Then Exit Sub
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandP Then TheCards(c).Cursor = Cursors.Hand
        Next
    End Sub
    ''' <summary>
    ''' Reports whether Winston's hand holds a card of this exact rank and suit. It falls through to
    ''' False when no card matches.
    ''' </summary>
    Public Function HasCardSuitHand(ByVal TheValue As Ranks,
ByVal WhatSuit As Suits) As Boolean
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                    Cards(c).Rank = TheValue And Cards(c).Suit = WhatSuit Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the index of the first non-trump card of the given rank in Winston's hand, or 0, the
    ''' Short default, when there is none, so callers can test the result against 0.
    ''' </summary>
    Public Function CheckForCardNT(ByVal TheValue As Ranks) As Short
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                    Cards(c).Rank = TheValue And Cards(c).Suit <> Trumps Then
                Return c
            End If
        Next
    End Function
    ''' <summary>
    ''' True when Winston holds a seven that has already been flagged Melded.
    ''' </summary>
    Public Function HasCardSevenMelded() As Boolean
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                        Cards(c).Rank = Ranks.Seven And Cards(c).Melded = True Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the lowest index of a card in Winston's hand with this rank and suit, or 0 when none
    ''' matches.
    ''' </summary>
    Public Function CheckForParticularCard(ByVal TheValue As Ranks,
            ByVal WhatSuit As Suits) As Short
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                Cards(c).Rank = TheValue And Cards(c).Suit = WhatSuit Then
                Return c
            End If
        Next
    End Function
    ''' <summary>
    ''' Like CheckForParticularCard but ignores suit, returning the first Winston card of the rank,
    ''' or 0.
    ''' </summary>
    Public Function CheckForCardAnySuit(ByVal TheValue As Ranks) As Short
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                    Cards(c).Rank = TheValue Then
                Return c
            End If
        Next
    End Function
    ''' <summary>
    ''' Finds a jack in Winston's hand that is neither a diamond nor a trump, returning 0 if none
    ''' exists.
    ''' </summary>
    Public Function GetJackNDiamondsNT() As Short
        For c As Short = 1 To 64
            If Cards(c).Where = Position.inHandW And
                Cards(c).Rank = Ranks.Jack And
                    Cards(c).Suit <> Suits.Diamonds And
                    Cards(c).Suit <> Trumps Then Return c
        Next
    End Function
    ''' <summary>
    ''' Counts trump queens in Winston's hand in index order and returns the index of the second one
    ''' found, so a nonzero result means he holds two. It returns 0 when he holds fewer than two,
    ''' and always 0 when spades are trumps, because the suit test excludes spades.
    ''' </summary>
    Public Function CheckTwoQueenTrumpsHandW() As Short
        Dim c As Byte = 0
        CheckTwoQueenTrumpsHandW = 0
        For cc As Short = 1 To 64
            If Cards(cc).Where = Position.inHandW And
                        Cards(cc).Rank = Ranks.Queen And
                        Cards(cc).Suit = Trumps And
                        Cards(cc).Suit <> Suits.Spades Then
                c += 1
                If c = 2 Then Return cc
            End If
        Next
    End Function
    ''' <summary>
    ''' Same counting pattern for trump kings: returns the index of the second one found, or 0 when
    ''' Winston holds fewer than two.
    ''' </summary>
    Public Function CheckTwoKingsTrumpsHandW() As Short
        Dim c As Byte = 0
        CheckTwoKingsTrumpsHandW = 0
        For cc As Short = 1 To 64
            If Cards(cc).Where = Position.inHandW And
                        Cards(cc).Rank = Ranks.King And
                        Cards(cc).Suit = Trumps Then
                c += 1
                If c = 2 Then Return cc
            End If
        Next
    End Function
    ''' <summary>
    ''' Same counting pattern for trump aces, returning the second one's index or 0.
    ''' </summary>
    Public Function CheckTwoAcesTrumpsHandW() As Short
        Dim c As Byte = 0
        CheckTwoAcesTrumpsHandW = 0
        For cc As Short = 1 To 64
            If Cards(cc).Where = Position.inHandW And
                        Cards(cc).Rank = Ranks.Ace And
                        Cards(cc).Suit = Trumps Then
                c += 1
                If c = 2 Then Return cc
            End If
        Next
    End Function
    ''' <summary>
    ''' Same counting pattern for trump jacks. It always returns 0 when diamonds are trumps, because
    ''' diamonds are excluded.
    ''' </summary>
    Public Function CheckTwoJackTrumpsHandW() As Short
        Dim c As Byte = 0
        CheckTwoJackTrumpsHandW = 0
        For cc As Short = 1 To 64
            If Cards(cc).Where = Position.inHandW And
                        Cards(cc).Rank = Ranks.Jack And
                        Cards(cc).Suit = Trumps And
                        Cards(cc).Suit <> Suits.Diamonds Then
                c += 1
                If c = 2 Then Return cc
            End If
        Next
    End Function
    ''' <summary>
    ''' Same counting pattern for trump tens, returning the second one's index or 0.
    ''' </summary>
    Public Function CheckTwoTenTrumpsHandW() As Short
        Dim c As Byte = 0
        CheckTwoTenTrumpsHandW = 0
        For cc As Short = 1 To 64
            If Cards(cc).Where = Position.inHandW And
                        Cards(cc).Rank = Ranks.Ten And
                        Cards(cc).Suit = Trumps Then
                c += 1
                If c = 2 Then Return cc
            End If
        Next
    End Function
    ''' <summary>
    ''' Marks Winston's card as played and shows it face up at (570, 300), above the player's played
    ''' slot at (570, 402). It logs the card and re-sorts his hand. DelayMS is raised by 300 while
    ''' this runs and set back to the Speed setting at the end.
    ''' </summary>
    Public Sub PlayCardBot(ByVal TheCard As Short)
        DelayMS = My.Settings.Speed + 300
        Cards(TheCard).Where = Position.CardPlayed
        TheCards(TheCard).Image = Cards(TheCard).CardImage
        TheCards(TheCard).Location = New Point(570, 300)
        TheCards(TheCard).BringToFront()
        PauseIt()
        PlayCardDown()
        UpdateStatus("Winston played " & Cards(TheCard).Name)
        SortC()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Decides the trick from the led card (StartCard) and the reply (SecondCard), and stores both
    ''' suits in StartSuit and SecondSuit as a side effect. On the same suit, the higher Rank value
    ''' wins and a tie goes to the leader. On different suits, a lone trump wins, and if neither
    ''' card is a trump the leader wins. The three-way rank test and the suit tests cover every
    ''' case, so NoBody is only the starting value. For example, if the player leads and Winston
    ''' follows in the same suit with a higher Rank value, the result is Winston.
    ''' </summary>
    Public Function CheckWinner() As Players
        CheckWinner = Players.NoBody
        StartSuit = Cards(StartCard).Suit
        SecondSuit = Cards(SecondCard).Suit
        If StartSuit = SecondSuit Then
            If Cards(StartCard).Rank = Cards(SecondCard).Rank Then
                If PlayingFirst = Players.Player Then
                    Return Players.Player
                Else
                    Return Players.Winston
                End If
            ElseIf Cards(StartCard).Rank > Cards(SecondCard).Rank Then
                If PlayingFirst = Players.Player Then
                    Return Players.Player
                Else
                    Return Players.Winston
                End If
            ElseIf Cards(StartCard).Rank < Cards(SecondCard).Rank Then
                If PlayingFirst = Players.Player Then
                    Return Players.Winston
                Else
                    Return Players.Player
                End If
            End If
        End If
        If StartSuit <> SecondSuit Then
            If StartSuit = Trumps And SecondSuit <> Trumps Then
                If PlayingFirst = Players.Player Then
                    Return Players.Player
                Else
                    Return Players.Winston
                End If
            ElseIf StartSuit <> Trumps And SecondSuit = Trumps Then
                If PlayingFirst = Players.Player Then
                    Return Players.Winston
                Else
                    Return Players.Player
                End If
            ElseIf SecondSuit <> StartSuit And Not SecondSuit = Trumps Then
                If PlayingFirst = Players.Player Then
                    Return Players.Player
                Else
                    Return Players.Winston
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Each ace or ten in the trick is worth 10, so the result is 0, 10 or 20; for example, an ace
    ''' led and a ten played scores 20.
    ''' </summary>
    Public Function GetTrickScores() As Short
        GetTrickScores = 0
        If Cards(StartCard).Rank = Ranks.Ace Or
                    Cards(StartCard).Rank = Ranks.Ten Then
            GetTrickScores += 10
        End If
        If Cards(SecondCard).Rank = Ranks.Ten Or
                    Cards(SecondCard).Rank = Ranks.Ace Then
            GetTrickScores += 10
        End If
    End Function
    ''' <summary>
    ''' Animates the trick onto the winner's pile. The second card slides 40 pixels left of the led
    ''' card, both turn face down, and the second card is hidden, so only the led card stands for
    ''' the trick. The led card moves to y 110 for Winston or y 560 for the player, and WinLeftW or
    ''' WinLeftP steps 5 pixels so that each pile fans out. The trick count label is also updated.
    ''' </summary>
    Public Sub MoveWinCards(ByVal Who As Players)
        DelayMS = My.Settings.Speed + 250
        PauseIt()
        TheCards(SecondCard).Left =
        TheCards(StartCard).Left - 40
        TheCards(SecondCard).Top =
        TheCards(StartCard).Top
        PauseIt()
        TheCards(SecondCard).Image = CardBack
        PauseIt()
        TheCards(StartCard).Image = CardBack
        TheCards(SecondCard).Visible = False
        PauseIt()
        Select Case Who
            Case Players.Winston
                NumTricksW += 1
                Table.LblWinston.Text =
                    " Tricks: " & NumTricksW
                TheCards(StartCard).Location =
                        New Point(WinLeftW, 110)
                PauseIt()
                CardSndSlow()
                WinLeftW += 5
                SortC()
            Case Players.Player
                NumTricksP += 1
                Table.LblPlayer.Text =
                  "Tricks: " & NumTricksP
                TheCards(StartCard).Location =
                     New Point(WinLeftP, 560)
                PauseIt()
                CardSndSlow()
                WinLeftP += 5
                WhichSortP()
        End Select
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Does nothing before a game starts. The winner's points are scored and logged, the winner is
    ''' made the next leader, and the cards are moved. ScoreLastTrick is cleared only after
    ''' ShowScoresTricks has added it to the totals. On a player win, the meld dialog opens and the
    ''' loop spins on DoEvents until PlayerMelding is cleared, which keeps the form responsive
    ''' without returning. On a Winston win, PlayersTurn is cleared and his meld step runs unless
    ''' NumTricks is 12.
    ''' </summary>
    Public Sub WhoWonTrick()
        If Not GameStarted Then Exit Sub
        If CheckWinner() = Players.Player Then
            ScoreLastTrick(Players.Player) = GetTrickScores()
            ShowScoresTricks(Players.Player)
            UpdateStatus(My.Settings.PName &
                    " won trick with points " & ScoreLastTrick(Players.Player))
            UpdateStatus("========")
            PlayingFirst = Players.Player
            MoveWinCards(Players.Player)
            ScoreLastTrick(Players.Player) = 0
            PlayerMelding = True
            MeldDeclarations.ShowDialog()
            Table.ToolStripGenInfo.Text =
                My.Settings.PName &
                    " make a Meld or click on 'Cancel and Take Card'."
            ' Blocks here while still pumping window messages. The method cannot return until
            ' PlayerMelding becomes False.
            Do
                Application.DoEvents()
            Loop Until PlayerMelding = False
        Else
            ScoreLastTrick(Players.Winston) = GetTrickScores()
            ShowScoresTricks(Players.Winston)
            UpdateStatus("Winston won trick with points " & ScoreLastTrick(Players.Winston))
            UpdateStatus("========")
            PlayingFirst = Players.Winston
            MoveWinCards(Players.Winston)
            ScoreLastTrick(Players.Winston) = 0
            PlayersTurn = False
            If NumTricks <> 12 Then
                PauseIt()
                MakeMeldWinston()
            End If
        End If
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Mirrors ShowScoresTricks for melds: the last meld score is added to the meld total and to
    ''' the same game total, so calling it twice for one meld counts it twice.
    ''' </summary>
    Public Sub ShowScoresMelds(ByVal Who As Players)
        With Table
            Select Case Who
                Case Players.Player
                    .LblLastMeldP.Text = ScoreLastMeld(Players.Player)
                    TotalMeldScores(Players.Player) += ScoreLastMeld(Players.Player)
                    .LblTotalMeldsP.Text = TotalMeldScores(Players.Player)
                    TotalScore(Players.Player) += ScoreLastMeld(Players.Player)
                    .LblGameScoreP.Text = TotalScore(Players.Player)
                Case Players.Winston
                    .LblLastMeldW.Text = ScoreLastMeld(Players.Winston)
                    TotalMeldScores(Players.Winston) += ScoreLastMeld(Players.Winston)
                    .LblTotalMeldsW.Text = TotalMeldScores(Players.Winston)
                    TotalScore(Players.Winston) += ScoreLastMeld(Players.Winston)
                    .LblGameScoreW.Text = TotalScore(Players.Winston)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Acts only in RoundTwo. If both scores reach the target, the target rises by 250 and is
    ''' saved, and a draw is announced. The win checks that follow then compare against the raised
    ''' target. For example, with a target of 1000, a player score of 1300 and a Winston score of
    ''' 1100, the target becomes 1250, the player alone is over it, and AWinForP runs.
    ''' </summary>
    Public Sub TargetReached()
        If Not GameStarted Then Exit Sub
        If RoundTwo = True Then
            If TotalScore(Players.Player) >=
                      My.Settings.TargetScore And
                      TotalScore(Players.Winston) >=
                        My.Settings.TargetScore Then
                My.Settings.TargetScore += 250
                My.Settings.Save()
                Table.ToolStripTarget.Text = "Target Score:- " &
                         My.Settings.TargetScore
                Result = MBox("As you are both over the target score is increases by 250.",
                                    "Right", "", "", 2, "Game drawn this round.")
            End If
            If TotalScore(Players.Player) >=
                        My.Settings.TargetScore And
                        TotalScore(Players.Winston) <
                        My.Settings.TargetScore Then
                AWinForP()
            ElseIf TotalScore(Players.Winston) >=
                        My.Settings.TargetScore And
                        TotalScore(Players.Player) <
                        My.Settings.TargetScore Then
                AWinforC()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds one to the saved count of player wins and shows the final scores. A Message of 0 resets
    ''' the table for another game. Any other value clears Table and ends the program, with End
    ''' stopping it at once.
    ''' </summary>
    Public Sub AWinForP()
        If Not GameStarted Then Exit Sub
        My.Settings.NumGamesWonP += 1
        My.Settings.Save()
        Result = MBox(My.Settings.PName &
                           " well done, you won that game with points " &
                          TotalScore(Players.Player) & " against " &
                         TotalScore(Players.Winston) & " for Winston. Click on 'Play Again ' or 'Exit'.",
                      "Play Again", "Exit", "", 2, "Congratulations")
        If Message = 0 Then
            GameStarted = False
            ClearItAll()
        Else
            Table = Nothing
            Application.Exit()
            End
        End If
    End Sub
    ''' <summary>
    ''' Same as AWinForP but counts a win for Winston and shows the losing message.
    ''' </summary>
    Public Sub AWinforC()
        If Not GameStarted Then Exit Sub
        My.Settings.NumGamesWonW += 1
        My.Settings.Save()
        Result = MBox(My.Settings.PName &
                       " sadly, you lost that game with points " &
                      TotalScore(Players.Player) & " against " &
                     TotalScore(Players.Winston) & " for Winston. Click on 'Play Again ' or 'Exit'.",
                      "Play Again", "Exit", "", 2, "Better luck next time.")
        If Message = 0 Then
            GameStarted = False
            ClearItAll()
        Else
            Table = Nothing
            Application.Exit()
            End
        End If
    End Sub
    ''' <summary>
    ''' Draws a random deck card and lowers the stock count. Winston's card goes straight into his
    ''' hand without being shown. The player's card is shown face up at (355, 517) before it joins
    ''' the hand, and the meld dialog is hidden first. PlayCardDown and PlaceStock then run for
    ''' either side. GetSingleCard only returns when the deck still holds a card.
    ''' </summary>
    Public Sub TakeCard(ByVal Who As Players)
        DelayMS = My.Settings.Speed + 500
        Dim Taken As Integer = GetSingleCard()
        NumStock -= 1
        Table.LblStock.Text = "Stock: " & NumStock
        Select Case Who
            Case Players.Winston
                Cards(Taken).Where = Position.inHandW
                SortC()
            Case Players.Player
                MeldDeclarations.Hide()
                TheCards(Taken).Location = New Point(355, 517)
                TheCards(Taken).Image = Cards(Taken).CardImage
                TheCards(Taken).Visible = True
                TheCards(Taken).BringToFront()
                PauseIt()
                Cards(Taken).Where = Position.inHandP
                WhichSortP()
        End Select
        PlayCardDown()
        PlaceStock()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Uses a fixed DelayMS of 750 instead of one based on Speed while it moves the player's card
    ''' to (570, 402), logs it and re-sorts the hand. DelayMS is restored to Speed at the end.
    ''' </summary>
    Public Sub PlayCardP(ByVal TheCard As Short)
        DelayMS = 750
        Cards(TheCard).Where = Position.CardPlayed
        TheCards(TheCard).Location = New Point(570, 402)
        TheCards(TheCard).BringToFront()
        PauseIt()
        UpdateStatus(My.Settings.PName & " played " & Cards(TheCard).Name)
        PlayCardDown()
        WhichSortP()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Reports whether the hand holds any card in the suit of the led card (StartCard). It returns
    ''' False when none is found, and any Who other than Player checks Winston's hand.
    ''' </summary>
    Public Function HasSuitLed(ByVal Who As Players) As Boolean
        If Who = Players.Player Then
            For c As Integer = 1 To 64
                If Cards(c).Where = Position.inHandP And
                    Cards(c).Suit = Cards(StartCard).Suit Then Return True
            Next
        Else
            For c As Integer = 1 To 64
                If Cards(c).Where = Position.inHandW And
                    Cards(c).Suit = Cards(StartCard).Suit Then Return True
            Next
        End If
    End Function
    ''' <summary>
    ''' Reports whether the given hand holds any trump. It returns False for NoBody because neither
    ''' case runs.
    ''' </summary>
    Public Function HasTrumps(ByVal Who As Players) As Boolean
        Select Case Who
            Case Players.Player
                For c As Short = 1 To 64
                    If Cards(c).Where = Position.inHandP And
                              Cards(c).Suit = Trumps Then Return True
                Next
            Case Players.Winston
                For c As Short = 1 To 64
                    If Cards(c).Where = Position.inHandW And
                             Cards(c).Suit = Trumps Then Return True
                Next
        End Select
    End Function
End Module
