''' <summary>
''' Round one of a trick game between the player and Winston. Round1 runs up to 24 tricks, waiting
''' on the form for the player's card and asking FindCardPlay for Winston's card, then draws from
''' the stock after each trick. At the end it hands out the last stock card and the up card, then
''' switches to round two by calling Round2. Both routines share module-level state (Cards,
''' StartCard, StartSuit, SecondCard, PlayingFirst, NumTricks, GameStarted), so FindCardPlay's
''' follower branch depends on StartCard and StartSuit already holding the current lead.
''' </summary>
Module ModRoundOne
    ''' <summary>
    ''' Returns an index into Cards (1 to 64) of a card Winston holds, or 0. Each helper call is
    ''' taken only when its result is positive, so the first rule in the sequence that finds a card
    ''' decides the play.
    ''' </summary>
    Public Function FindCardPlay() As Short
        Dim Card As Short
        Card = 0
        If PlayingFirst = Players.Winston Then
            ' Ten before the other discards: used only when the up card is at least a Nine and
            ' Winston holds the Seven of trumps.
            If Cards(UpCard).Rank >= Ranks.Nine Then  'up card 9,ten,jack,queen,king,ace
                If HasCardSuitHand(Ranks.Seven, Trumps) Then 'Winston has seven trump
                    Card = CheckForCardNT(Ranks.Ten)
                    If Card > 0 Then Return Card
                End If
            End If
            Card = CheckForCardNT(Ranks.Seven) 'Winston tries to get rid of low cards
            If Card > 0 Then Return Card
            If HasCardSevenMelded() Then 'Should we play this trump to win
                Card = CheckForParticularCard(Ranks.Seven, Trumps)
                If Card > 0 Then Return Card
            End If
            Card = CheckForCardAnySuit(Ranks.Eight)
            If Card > 0 Then Return Card
            Card = CheckForCardAnySuit(Ranks.Nine) 'Last low card to get rid of
            If Card > 0 Then Return Card
            Card = CheckForCardNT(Ranks.Ten)
            If Card > 0 Then Return Card
            Card = GetJackNDiamondsNT()
            If Card > 0 Then Return Card
            Card = CheckTwoTenTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoJackTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoQueenTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoKingsTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoAcesTrumpsHandW()
            If Card > 0 Then Return Card
            'If not getting rid of as many good cards as possible
            If Cards(7).SingleBZP And Not Trumps = Suits.Diamonds Then
                If Cards(8).Where = Position.inHandW Then  'Play Position 8 if possible
                    Return 8
                End If
            End If
            If Cards(8).SingleBZP And Not Trumps = Suits.Diamonds Then
                If Cards(7).Where = Position.inHandW Then  'Play Position 7 if possible
                    Return 7
                End If
            End If
            If Cards(57).SingleBZP And Not Trumps = Suits.Spades Then
                If Cards(58).Where = Position.inHandW Then  'Play Position 58 if possible
                    Return 58
                End If
            End If
            If Cards(58).SingleBZP And Not Trumps = Suits.Spades Then
                If Cards(57).Where = Position.inHandW Then  'Play Position 57 if possible
                    Return 57
                End If
            End If
            ' Queens skip both Spades and trumps, while the King and Ace loops below skip only
            ' trumps.
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Queen And Not Cards(X).Suit = Suits.Spades And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.King And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ace And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64 'Last go play any card left
                If Cards(X).Where = Position.inHandW Then  'Play last card
                    Return X
                End If
            Next X
            ' Reached only when no card in Cards is at inHandW.
            Return 0
        Else 'If playing second play Card to Win
            'Tens are easy to win with
            If (Cards(StartCard).Rank = Ranks.Ten) Or (Cards(StartCard).Rank = Ranks.Ace And Not StartSuit = Trumps) Then
                For X As Short = 1 To 64 'If Winston has eight of trumps, then play it
                    If Cards(X).Where = Position.inHandW Then  'Play eight of trumps
                        Card = (CheckForParticularCard(Ranks.Eight, Trumps))
                        If Card > 0 Then Return Card
                    End If
                Next X
                For X As Short = 1 To 64
                    If Cards(X).Where = Position.inHandW Then
                        Card = (CheckForParticularCard(Ranks.Nine, Trumps))
                        If Card > 0 Then Return Card
                    End If
                Next X
            End If
            ' A Ten that is still unbeaten is answered with the Ace of the led suit if Winston has
            ' it.
            If Cards(StartCard).Rank = Ranks.Ten Then
                For X As Short = 1 To 64
                    If Cards(X).Where = Position.inHandW And Cards(X).Suit = StartSuit And Cards(X).Rank = Ranks.Ace Then
                        Return X
                    End If
                Next X
            End If
            ' Otherwise the follower uses the leader's discard order, without the up-card rule and
            ' the SingleBZP pair rule.
            Card = CheckForCardNT(Ranks.Seven)
            If Card > 0 Then Return Card
            If HasCardSevenMelded() Then 'Should we play this trump to win
                Card = (CheckForParticularCard(Ranks.Seven, Trumps))
                If Card > 0 Then Return Card
            End If
            Card = CheckForCardAnySuit(Ranks.Eight)
            If Card > 0 Then Return Card
            Card = CheckForCardAnySuit(Ranks.Nine) 'Last low card to get rid of
            If Card > 0 Then Return Card
            Card = CheckForCardNT(Ranks.Ten)
            If Card > 0 Then Return Card
            Card = GetJackNDiamondsNT()
            If Card > 0 Then Return Card
            Card = CheckTwoTenTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoJackTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoQueenTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoKingsTrumpsHandW()
            If Card > 0 Then Return Card
            Card = CheckTwoAcesTrumpsHandW()
            If Card > 0 Then Return Card
            'Now second Stage Get rid of as many good cards as possible
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Queen And Not Cards(X).Suit = Suits.Spades And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.King And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64
                If Cards(X).Where = Position.inHandW And Cards(X).Rank = Ranks.Ace And Not Cards(X).Suit = Trumps Then
                    Return X
                End If
            Next X
            For X As Short = 1 To 64 'Last go play any card left 
                If Cards(X).Where = Position.inHandW Then  'Play last card
                    Return X
                End If
            Next X
        End If
        Return 0 'Should never reach this
    End Function
    <CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")>
    Public Sub Round1()
        Dim Idx As Short
        Dim LastStockCard As Short
        If GameStarted = False Then Exit Sub
        ' One pass per trick; NumTricks counts tricks played so far in this round.
        Do
            NumTricks += 1
            Table.ToolStripTricksPlayed.Text = "Tricks " & NumTricks
            If PlayingFirst = Players.Player Then
                Table.ToolStripGenInfo.Text = My.Settings.PName & " please click card you wish to play."
                PlayersTurn = True
                ' Keeps the form responsive while waiting. The loop ends only when code run during
                ' DoEvents sets PlayersTurn to False; nothing else in this routine clears it.
                Do : Application.DoEvents() : Loop Until PlayersTurn = False
                PauseIt()
                ' The player has already led here, so FindCardPlay reads the player's card through
                ' StartCard and StartSuit.
                SecondCard = FindCardPlay() 'Winston plays second
                SecondSuit = Cards(SecondCard).Suit 'Store suit played
                PlayCardBot(SecondCard) 'Play card
            Else
                ' StartSuit must be stored before the player's turn, because it records the suit
                ' led for the rest of the trick.
                StartCard = FindCardPlay() 'Winston leads
                StartSuit = Cards(StartCard).Suit 'Store suit led
                PlayCardBot(StartCard)
                PlayersTurn = True
                Table.ToolStripGenInfo.Text = My.Settings.PName & " please click the card you wish to play"
                PlayersTurn = True
                Do : Application.DoEvents() : Loop Until PlayersTurn = False
            End If
            WhoWonTrick()
            ' TargetReached may end the game by clearing GameStarted, in which case the round
            ' stops before any drawing.
            TargetReached()
            If GameStarted = False Then Exit Sub
            ' No draw after the 24th trick. Whoever PlayingFirst now names draws first.
            If NumTricks <> 24 Then
                If PlayingFirst = Players.Player Then 'Draw You first
                    PauseIt()
                    TakeCard(Players.Player)
                    PauseIt()
                    TakeCard(Players.Winston)
                Else
                    PauseIt()
                    TakeCard(Players.Winston)
                    PauseIt()
                    TakeCard(Players.Player)
                End If
            End If ' Take cards if stock card left
            ' Forces the loop exit if the game stopped during the draws.
            If Not GameStarted Then NumTricks = 24
        Loop Until NumTricks = 24 'Stop after 24 tricks played
        ' Shows every card still InDeck face up. LastStockCard keeps the highest such index, and
        ' stays 0 if none remain.
        LastStockCard = 0 'Store location of last stock card
        For Idx = 1 To 64
            If Cards(Idx).Where = Position.InDeck Then
                TheCards(Idx).Image = Cards(Idx).CardImage
                LastStockCard = Idx
            End If
        Next Idx
        NumStock = 0 'Clear stock number
        Table.LblStock.Text = "Stock 0"
        ' The side in PlayingFirst gets the last stock card and 10 points for the final trick; the
        ' other side gets the up card.
        If PlayingFirst = Players.Player Then
            ScoreLastTrick(Players.Player) = 10
            ShowScoresTricks(Players.Player)
            Result = MBox(My.Settings.PName & " won the last trick and receives the last Stock Card which is " & (Cards(LastStockCard).Name) & " scoring 10 points for the win.", "Right", "", "", 2, "Won last trick")
            Cards(LastStockCard).Where = Position.inHandP
            WhichSortP()  'Player wins reset to have play
            Cards(UpCard).Where = Position.inHandW
            SortC()
        Else
            ScoreLastTrick(Players.Winston) = 10
            ShowScoresTricks(Players.Winston)
            Result = MBox("Winston won the last trick and receives the last Stock Card which is " & Cards(LastStockCard).Name & " scoring 10 points for the win.", "Right", "", "", 2, "Lost last trick")
            Cards(LastStockCard).Where = Position.inHandW 'Winston has last stock card
            SortC()
            Cards(UpCard).Where = Position.inHandP 'Player has Up Card
            WhichSortP()
        End If
        ' Clears melds so that no round-one meld carries into round two.
        For Idx = 1 To 64
            Cards(Idx).Melded = False 'Reset all cards to not melded
        Next Idx
        SortC()
        WhichSortP()
        ' PlayingFirst keeps the value it already had; only PlayersTurn is set so that the
        ' round-two leader matches it.
        If PlayingFirst = Players.Player Then
            PlayersTurn = True
            PlayingFirst = Players.Player
        Else
            PlayersTurn = False 'Winston leads next
            PlayingFirst = Players.Winston
        End If
        ' Round2 is called directly, so Round1 does not return until round two has finished.
        RoundOne = False 'Mark end of Round One
        RoundTwo = True 'Change to Round Two
        Table.ToolStripRoundNo.Text = "Round 2"
        EventsList.RTBEvents.Clear()
        Result = MBox(My.Settings.PName & " you are now on Round Two and must follow suit or play a Trump should you have one and cannot follow suit", "Right", "", "", 2, "Round Two.")
        Round2()
    End Sub
End Module
