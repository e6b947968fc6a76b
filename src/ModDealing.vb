''' <summary>
''' Deals a two-player hand from a shared 64-entry deck, lays out both hands and the stock on the
''' table form, and resets per-hand state between hands. Cards holds each card's game state
''' (location, rank, suit, meld flags) and TheCards holds the picture control at the same index, so
''' every routine changes the two together by index. ClearItAll resets all cards, scores and game
''' flags and then calls DealCards. DealCards chooses the dealer, calls DealP and DealC once per
''' card, turns up the trump card, stacks the stock, lays out both hands and hands control to
''' Round1. DealP and DealC lay out their whole hand again after each card, so a hand is always
''' drawn in full.
''' </summary>
Module ModDealing
    ''' <summary>
    ''' Draws Winston's unmelded hand face down in one row at top 27, placing cards in array index
    ''' order from 1 to 64.
    ''' </summary>
    Sub SortC()
        Dim CD As Short
        CD = 95
        For x As Short = 1 To 64
            If Cards(x).Where = Position.inHandW And Cards(x).Melded = False Then
                TheCards(x).Visible = True
                TheCards(x).Image = CardBack
                TheCards(x).Visible = True
                TheCards(x).Left = CD
                TheCards(x).Top = 27
                TheCards(x).BringToFront()
                ' Cards are 35 apart, so Winston's third unmelded card in index order sits at left
                ' 95 + 2*35 = 165.
                CD += 35
            End If
        Next
    End Sub

    ''' <summary>
    ''' The button caption names the layout the player can switch to, so "Sort Suits" means the hand
    ''' is currently laid out by rank.
    ''' </summary>
    Sub WhichSortP()
        If Table.CmdSort.Text = "Sort Suits" Then
            SortPSame()
        Else
            SortPSuits()
        End If
    End Sub

    ''' <summary>
    ''' Lays out the player's unmelded hand face up at top 588, using one pass over the deck for
    ''' each rank. The passes run in the order seven, eight, nine, jack, queen, king, ten, ace, and
    ''' cards of the same rank keep array index order. CL carries over from one pass to the next, so
    ''' each rank group continues the row. For example, two sevens and one eight are placed at left
    ''' 95, 140 and 185. A card whose rank is none of these eight is not moved.
    ''' </summary>
    Sub SortPSame()
        Dim CL As Short
        Dim CT As Short
        'order sevens/nines/tens eights
        CL = 95
        CT = 588
        ' These rank passes scan index 0 through 64.
        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Seven Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Eight Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Nine Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Jack Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Queen Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.King Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        ' Tens are placed after kings and before aces, not in their numeric position.
        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Ten Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        ' Aces are placed last, so they end up at the right-hand end of the row.
        For x As Integer = 0 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Rank = Ranks.Ace Then
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lays out the player's unmelded hand in the same row and with the same 45-pixel spacing as
    ''' SortPSame, grouped in the order diamonds, clubs, hearts, spades. Within a suit, cards keep
    ''' array index order.
    ''' </summary>
    Sub SortPSuits()
        Dim CL As Short
        Dim CT As Short
        'sort suits
        CL = 95
        CT = 588
        For x As Short = 1 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Suit = Suits.Diamonds Then
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Short = 1 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Suit = Suits.Clubs Then
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next

        For x As Short = 1 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Suit = Suits.Hearts Then
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next
        For x As Short = 1 To 64
            If (Cards(x).Where = Position.inHandP) And (Cards(x).Melded = False) Then
                If Cards(x).Suit = Suits.Spades Then
                    TheCards(x).Image = Cards(x).CardImage
                    TheCards(x).Visible = True
                    TheCards(x).Left = CL
                    TheCards(x).Top = CT
                    TheCards(x).BringToFront()
                    CL += 45
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deals one card from the deck to the player, optionally animates it and then redraws the
    ''' player's whole hand in the current layout.
    ''' </summary>
    Sub DealP()
        Dim SC As Short
        ' DelayMS is lowered to 25 while this card is dealt and set back to the Speed setting at
        ' the end of the method.
        DelayMS = 25

        'get a card place in players hand 
        SC = GetSingleCard()
        ' The card's location must be set before WhichSortP, because the layout routines only pick
        ' up cards marked inHandP.
        Cards(SC).Where = Position.inHandP
        ' When animation is on, the card is moved through three fixed points toward the player's
        ' row, with a pause between moves.
        If My.Settings.Animation = True Then
            TheCards(SC).Location = New Point(350, 400)
            TheCards(SC).BringToFront()
            TheCards(SC).Visible = True
            PauseIt()
            TheCards(SC).Location = New Point(280, 450)
            TheCards(SC).BringToFront()
            PauseIt()
            TheCards(SC).Location = New Point(240, 500)
            TheCards(SC).BringToFront()
            PauseIt()
            CardSndSlow()
        End If
        'order sevens/nines/tens eights
        'sort to suits
        WhichSortP()
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Deals one card to Winston in the same way as DealP, moving it toward the top of the table
    ''' and then redrawing his hand face down with SortC.
    ''' </summary>
    Sub DealC()
        Dim SC As Short
        DelayMS = 25
        'get a card place in winstons hand 
        SC = GetSingleCard()
        ' Marking the card inHandW before SortC means the new card is included in the face-down
        ' row.
        Cards(SC).Where = Position.inHandW
        If My.Settings.Animation = True Then
            TheCards(SC).Location = New Point(350, 400)
            TheCards(SC).BringToFront()
            PauseIt()
            TheCards(SC).Visible = True
            TheCards(SC).Location = New Point(318, 230)
            TheCards(SC).BringToFront()
            PauseIt()
            TheCards(SC).Location = New Point(250, 90)
            TheCards(SC).BringToFront()
            CardSndSlow()
        End If
        ' SortC gives the card its back image and its place in the row.
        SortC()
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Stacks every card still marked InDeck face down as a slightly staggered pile, starting at
    ''' (0, 305) and going in index order.
    ''' </summary>
    Sub PlaceStock()
        Dim CL As Short
        Dim CT As Short
        CL = 0
        CT = 305
        For x As Short = 1 To 64
            ' The trump card has already been moved out of InDeck before this is called, so it is
            ' not stacked with the stock.
            If (Cards(x).Where = Position.InDeck) Then
                TheCards(x).Location = New Point(CL, CT)
                TheCards(x).BringToFront()
                TheCards(x).Update()
                TheCards(x).Image = CardBack
                TheCards(x).Visible = True
                ' CL and CT are Short, so each sum is rounded back to a whole number: 0 + 0.52
                ' becomes 1, 1 + 0.52 becomes 2, and 305 - 0.52 becomes 304. Each later card
                ' therefore sits about one pixel right of and one pixel above the previous one.
                CL += 0.52
                CT -= 0.52
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets all 64 cards and the per-hand state, then deals a new hand. Game totals are only
    ''' cleared when GameStarted is False, so scores carry over from hand to hand within a game.
    ''' </summary>
    Sub ClearItAll()
        WinLeftW = 646
        WinLeftP = 646
        ' Every card goes back to InDeck, and every meld and restriction flag is cleared, so no
        ' meld from the last hand carries into the next.
        For X As Short = 1 To 64
            TheCards(X).Visible = False
            Cards(X).Melded = False
            Cards(X).Where = Position.InDeck
            Cards(X).NoDix = False
            Cards(X).NoMarriage = False
            Cards(X).NoFours = False
            Cards(X).NoRuns = False
            Cards(X).NoPin = False
            Cards(X).SingleBZP = False
            Cards(X).SingleBZW = False
            Cards(X).DoubleBZP = False
            Cards(X).DoubleBZW = False
            Cards(X).MarriageP = False
            Cards(X).MarriageW = False
            Cards(X).JacksW = False
            Cards(X).JacksP = False
            Cards(X).QueensW = False
            Cards(X).QueensP = False
            Cards(X).KingsW = False
            Cards(X).KingsP = False
            Cards(X).AcesW = False
            Cards(X).AcesP = False
            Cards(X).RunW = False
            Cards(X).RunP = False
        Next
        ' Starts the event log again for the new hand.
        EventsList.RTBEvents.Clear()
        With Table
            ' Per-hand scores are cleared every hand.
            ScoreLastMeld(Players.Player) = 0
            .LblLastMeldP.Text = "0"
            ScoreLastTrick(Players.Player) = 0
            .LblLastTrickP.Text = "0"
            TotalTrickScores(Players.Player) = 0
            .LblTotalTricksP.Text = "0"
            TotalMeldScores(Players.Player) = 0
            .LblTotalMeldsP.Text = "0"

            ScoreLastMeld(Players.Winston) = 0
            .LblLastMeldW.Text = "0"
            ScoreLastTrick(Players.Winston) = 0
            .LblLastTrickW.Text = "0"
            TotalTrickScores(Players.Winston) = 0
            .LblTotTricksW.Text = "0"
            TotalMeldScores(Players.Winston) = 0
            .LblTotalMeldsW.Text = "0"

            ' DealCards sets GameStarted to True, so after the first deal only the per-hand scores
            ' above are cleared here.
            If GameStarted = False Then
                TotalScore(Players.Player) = 0
                TotalScore(Players.Winston) = 0
                .LblGameScoreP.Text = "0"
                .LblGameScoreW.Text = "0"
            End If
        End With
        SecondCard = 0
        SecondSuit = Suits.NoSuit
        StartCard = 0
        StartSuit = Suits.NoSuit
        NumTricks = 0
        NumTricksW = 0
        NumTricksP = 0
        Table.LblWinston.Text = "Winston"
        Table.LblPlayer.Text = My.Settings.PName
        Table.ToolStripGenInfo.Text = ("Starting new game")
        NumTricks = 0
        Table.ToolStripTricksPlayed.Text = "Tricks: " & NumTricks
        Table.ToolStripTrumps.Text = "No Trumps"
        Table.ToolStripTrumps.Image = My.Resources.NT
        PlayerMelding = False
        AlreadyMeldedSingleBZW = False
        AlreadyMeldedSingleBZP = False
        AlreadyMeldedDoubleBZP = False
        AlreadyMeldedDoubleBZW = False
        NumStock = 0
        Table.LblStock.Text = " Stock: " & NumStock
        PlayersTurn = False
        PlayingFirst = Players.NoBody
        RoundOne = False
        RoundTwo = False
        StartCard = 0
        StartSuit = Suits.NoSuit
        SecondCard = 0
        SecondSuit = Suits.NoSuit
        Trumps = Suits.NoSuit
        UpCard = 0
        ' Dealing starts only after all state has been reset, because DealCards and the deal
        ' routines read card locations and game flags.
        DealCards()
    End Sub

    ''' <summary>
    ''' Changes the dealer, deals eight cards to each side in alternating batches with the
    ''' non-dealer served first, and turns up the next card to set trumps. It then lays out the
    ''' stock and both hands and starts round one with Round1.
    ''' </summary>
    Sub DealCards()
        DelayMS = My.Settings.Speed + 100
        GameStarted = True
        Table.LblStock.Visible = True
        ' Any dealer value other than Player, including NoBody, makes the player the dealer here.
        If Dealer = Players.Player Then
            Dealer = Players.Winston
            Table.ToolStripGenInfo.Text = My.Settings.PName & " cut for dealer made and Winston will deal."
        Else
            Dealer = Players.Player
            Table.ToolStripGenInfo.Text = My.Settings.PName & " cut for dealer made and you will deal."
        End If
        'take off table cards
        For x As Integer = 1 To 64
            TheCards(x).Visible = False
        Next
        PauseIt()
        If My.Settings.Sound = True Then
            PlayShuffle()
        End If
        DelayMS = My.Settings.Speed + 200
        'deal 3-2-3-2-3 continual dealing
        If (Dealer = Players.Player) Then
            ' When the player deals, the batches are Winston 3, player 3, Winston 2, player 2,
            ' Winston 3, player 3, giving eight cards each.
            DealC()
            DealC()
            DealC()
            PauseIt()
            DealP()
            PauseIt()
            DealP()
            PauseIt()
            DealP()

            PauseIt()
            PauseIt()

            DealC()
            DealC()
            PauseIt()
            DealP()
            DealP()

            PauseIt()
            DealC()
            DealC()
            DealC()
            PauseIt()
            DealP()
            DealP()
            DealP()
        Else
            ' When Winston deals, the same batch sizes are used with the player served first.
            DealP()
            DealP()
            DealP()
            PauseIt()
            DealC()
            DealC()
            DealC()
            PauseIt()
            DealP()
            DealP()

            PauseIt()
            DealC()
            DealC()
            PauseIt()
            DealP()
            DealP()
            DealP()

            PauseIt()
            DealC()
            DealC()
            DealC()
        End If
        ' The up card is drawn only after both hands are complete, and its suit becomes trumps.
        UpCard = GetSingleCard()
        TheCards(UpCard).Left = 4
        TheCards(UpCard).Top = 180
        TheCards(UpCard).Image = Cards(UpCard).CardImage
        TheCards(UpCard).Visible = True
        ' Setting TheTrumpCard before PlaceStock keeps the up card out of the stacked pile.
        Cards(UpCard).Where = Position.TheTrumpCard
        Trumps = Cards(UpCard).Suit
        ' Only the four suits set the trump indicator; any other value leaves it as "No Trumps"
        ' from ClearItAll.
        Select Case Trumps
            Case Suits.Clubs
                Table.ToolStripTrumps.Text = " CLUBS"
                Table.ToolStripTrumps.Image = My.Resources.tref
            Case Suits.Diamonds
                Table.ToolStripTrumps.Text = " DIAMONDS"
                Table.ToolStripTrumps.Image = My.Resources.diamond
            Case Suits.Hearts
                Table.ToolStripTrumps.Text = " HEARTS"
                Table.ToolStripTrumps.Image = My.Resources.heart
            Case Suits.Spades
                Table.ToolStripTrumps.Text = " SPADES"
                Table.ToolStripTrumps.Image = My.Resources.spade
        End Select
        ' Setting the caption before WhichSortP makes the first layout of the hand the rank
        ' layout.
        PlaceStock()
        ' The caption is reset to "Sort Suits" first, so every new hand is laid out by rank and
        ' the button offers the suit layout.
        Table.CmdSort.Text = "Sort Suits"
        WhichSortP()
        SortC()
        ' NumStock is set directly here rather than counted from the cards.
        NumStock = 48
        Table.LblStock.Text = "Stock: " & NumStock
        Table.CmdSort.Visible = True
        ' A turned-up seven is marked as melded, and the dealer is credited 10 points as their
        ' last trick score, which is then shown and logged.
        If Cards(UpCard).Rank = Ranks.Seven Then
            Cards(UpCard).Melded = True
            If (Dealer = Players.Player) Then
                ScoreLastTrick(Players.Player) = 10
                ShowScoresTricks(Players.Player)
                UpdateStatus(My.Settings.PName & " turns up a 7 - Score: " & ScoreLastTrick(Players.Player), 1)
                UpdateStatus("======", 1)
                PauseIt()
            Else
                ScoreLastTrick(Players.Winston) = 10
                ShowScoresTricks(Players.Winston)
                UpdateStatus("Winston turns up a 7 - Score: " & ScoreLastTrick(Players.Winston), 1)
                UpdateStatus("======", 1)
                PauseIt()
            End If
        End If
        Table.ToolStripRoundNo.Text = "Round: 1"
        ' The non-dealer leads the first trick: Winston leads if the player dealt; otherwise the
        ' player gets the turn and the hand cursor.
        If Dealer = Players.Player Then
            Table.ToolStripGenInfo.Text = (" Winston to lead a card.")
            PlayingFirst = Players.Winston
        Else
            Table.ToolStripGenInfo.Text = (My.Settings.PName & " please click on card you wish to play.")
            PlayersTurn = True
            ChangeCursorHand()
            PlayingFirst = Players.Player
        End If
        Table.ToolStripTarget.Text = "Target: " & My.Settings.TargetScore
        Table.ToolStripRoundNo.Text = "Rnd. Number 1"
        RoundOne = True
        DelayMS = My.Settings.Speed
        ' RoundOne is set before Round1 is called, and DelayMS is back at the Speed setting for
        ' play.
        Round1()
    End Sub
End Module
