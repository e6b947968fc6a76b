''' <summary>
''' Picks and lays out one meld for the player Winston, using the shared Cards and TheCards arrays
''' indexed 1 to 64. Cards holds each card's location and meld flags, and TheCards holds the
''' matching on-screen picture. MakeMeldWinston tries the meld finders in a fixed order and stops at
''' the first one that succeeds, so each call makes at most one meld. Each finder scans Winston's
''' hand for eligible cards and sets Melded plus a per-meld marker. It then calls its Sort routine
''' to move every card with that marker into a row on the table, puts the points in ScoreLastMeld
''' for ShowScoresMelds and writes to the status log. The No… flags keep a card from scoring the
''' same kind of meld twice, while the per-meld markers decide which cards are laid out.
''' </summary>
Module ModMeldingWin


    Public Sub MakeMeldWinston()

        ' The order sets priority: Dix first, then marriages in diamonds, clubs, hearts and
        ' spades, then fours from Aces down, then the trump sequence, then single and finally
        ' double bezique. Because Exit Sub follows the first success, suppose slots 7, 8, 57 and
        ' 58 are all in hand and no single bezique has been melded. Then one call scores the
        ' single for 40, and only a later call can reach the double for 500.
        If MeldDixW() Then Exit Sub
        If MakeMarriageW(Suits.Diamonds) Then Exit Sub
        If MakeMarriageW(Suits.Clubs) Then Exit Sub
        If MakeMarriageW(Suits.Hearts) Then Exit Sub
        If MakeMarriageW(Suits.Spades) Then Exit Sub
        If HasFourW(Ranks.Ace) Then Exit Sub
        If HasFourW(Ranks.King) Then Exit Sub
        If HasFourW(Ranks.Queen) Then Exit Sub
        If HasFourW(Ranks.Jack) Then Exit Sub
        If MakeRunW() Then Exit Sub
        If MakeSingleBZW() Then Exit Sub
        If MakeDoubleBZW() Then Exit Sub

    End Sub

#Region "Dix"
    Public Function MeldDixW() As Boolean
        ' DelayMS is not restored before this function returns, so the longer delay stays in
        ' effect for later PauseIt calls until another routine resets it.
        DelayMS = My.Settings.Speed + 1000
        Dim DixLocW As Short = 0
        ' Index 0 is never a card, so DixLocW = 0 after the scan means no eligible trump seven was
        ' found; the first matching index wins.
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                (Cards(I).Rank = Ranks.Seven And _
                Cards(I).Suit = Trumps) AndAlso _
                (Cards(I).Melded = False And Cards(I).NoDix = False) Then
                DixLocW = I
                Exit For
            End If
        Next
        If DixLocW = 0 Then Return False
        ' If the face-up trump card is not already a seven, the seven is exchanged for it: the
        ' seven takes the trump card's place and the old up card joins Winston's hand. When the up
        ' card is itself a seven there is nothing to swap, so the seven is only shown as melded
        ' further down.
        If Cards(UpCard).Rank <> Ranks.Seven Then
            Cards(DixLocW).Melded = True
            Cards(DixLocW).Where = Position.TheTrumpCard
            TheCards(DixLocW).Image = Cards(DixLocW).CardImage
            TheCards(DixLocW).Location = New Point(4, 180)
            TheCards(DixLocW).Visible = True
            TheCards(DixLocW).BringToFront()
            TheCards(DixLocW).Update()
            'Finish point of dix move++++++++++++++++++++++++++
            Cards(UpCard).Where = Position.inHandW
            TheCards(UpCard).Location = New Point(297, 149)
            TheCards(UpCard).BringToFront()
            PauseIt()
            ' ScoreLastMeld(Players.Winston) holds Winston's pending meld score. It is set, shown, then cleared,
            ' so the next meld starts from zero.
            ScoreLastMeld(Players.Winston) = 10
            ShowScoresMelds(Players.Winston)
            ScoreLastMeld(Players.Winston) = 0
            SortC()
            PlaceStock()
            ' From here on the seven is the trump card and is no longer inHandW, so the scan will
            ' not find it again. A later call would see a seven as UpCard and take the no-swap
            ' path.
            UpCard = DixLocW
            UpdateStatus("Winston melded and swapped Dix for 10 points.", 1)
            UpdateStatus("========", 1)
            Return True
        End If
        ' No-swap path: the seven stays in Winston's hand, so NoDix is what stops the next scan
        ' from picking it again. A second trump seven without NoDix can still score its own 10.
        Cards(DixLocW).Melded = True
        Cards(DixLocW).NoDix = True
        ' This spot, (500, 27), is just left of where SortBeziqueW starts its row at (535, 27).
        TheCards(DixLocW).Location = New Point(500, 27)
        TheCards(DixLocW).Image = Cards(DixLocW).CardImage
        TheCards(DixLocW).Visible = True
        TheCards(DixLocW).BringToFront()
        PlayCardDown()
        PauseIt()
        UpdateStatus("Winston melded Dix for 10 points.", 1)
        UpdateStatus("========", 1)
        ScoreLastMeld(Players.Winston) = 10
        ShowScoresMelds(Players.Winston)
        ScoreLastMeld(Players.Winston) = 0
        SortC()
        Return True
    End Function

#End Region

#Region "Marriages"

    ''' <summary>
    ''' Lays every married card still in Winston's hand in one row at top 149, starting at left 121
    ''' and 30 pixels apart, so earlier marriages are redrawn along with the new one. With two
    ''' marriages the four cards sit at left 121, 151, 181 and 211.
    ''' </summary>
    Sub SortMarriageW()
        Dim TopOff As Short = 149
        Dim LeftOff As Short = 121
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                Cards(I).MarriageW = True Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Left = LeftOff
                TheCards(I).Top = TopOff
                TheCards(I).BringToFront()
                LeftOff += 30
            End If
        Next
        PlayCardDown()
        ' The pause is lengthened by 200 so the meld stays visible, then DelayMS goes back to the
        ' plain speed setting.
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Finds the first eligible King and then the first eligible Queen of TheSuit. A card is
    ''' skipped if it is already married, barred by NoMarriage or part of a double bezique. Kloc and
    ''' Qloc are declared without a value, so they start at zero, which no card index uses.
    ''' </summary>
    Public Function MakeMarriageW(ByVal TheSuit As Suits) As Boolean
        'make marriage
        Dim Kloc As Short
        Dim Qloc As Short

        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                (Cards(I).Rank = Ranks.King And _
                 Cards(I).Suit = TheSuit And _
                 Cards(I).MarriageW = False And Cards(I).NoMarriage = False And _
                 Cards(I).DoubleBZW = False) Then
                Kloc = I
                Exit For
            End If
        Next
        If Kloc = 0 Then Return False
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                (Cards(I).Rank = Ranks.Queen And _
                Cards(I).Suit = TheSuit And _
                Cards(I).MarriageW = False And Cards(I).NoMarriage = False And _
                Cards(I).DoubleBZW = False) Then
                Qloc = I
                Exit For
            End If
        Next
        If Qloc = 0 Then Return False

        If Kloc > 0 And Qloc > 0 Then
            Cards(Qloc).Melded = True
            Cards(Qloc).MarriageW = True
            Cards(Qloc).NoMarriage = True
            Cards(Kloc).Melded = True
            Cards(Kloc).MarriageW = True
            Cards(Kloc).NoMarriage = True
            SortMarriageW()
            ' Trumps is the current trump suit, so the score depends only on whether TheSuit
            ' matches it. With Trumps = Hearts, MakeMarriageW(Suits.Hearts) scores 40 and
            ' MakeMarriageW(Suits.Clubs) scores 20.
            If TheSuit = Trumps Then
                ScoreLastMeld(Players.Winston) = 40
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston melded Marriage for 40 points.", 1)
                UpdateStatus("========", 1)
                ScoreLastMeld(Players.Winston) = 0
                SortC()
                Return True
            Else
                ScoreLastMeld(Players.Winston) = 20
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston melded Marriage for 20 points.", 1)
                UpdateStatus("========", 1)
                ScoreLastMeld(Players.Winston) = 0
                SortC()
                Return True
            End If
        End If
        Return False
    End Function

#End Region

#Region "Fours"

    ''' <summary>
    ''' Places every Winston card flagged as part of a four in one row at top 255, 30 pixels apart,
    ''' grouped Jacks, Queens, Kings, then Aces. A new four is shown with all earlier ones: after
    ''' four Jacks and then four Aces, the Aces start at left 241.
    ''' </summary>
    Sub SortFoursW()
        Dim TopOff As Short = 255
        Dim LeftOff As Short = 121
        'move cards down to table to make fours------------
        DelayMS = My.Settings.Speed
        For J As Short = 1 To 64
            If Cards(J).Where = Position.inHandW AndAlso Cards(J).JacksW = True Then
                TheCards(J).Location = New Point(LeftOff, TopOff)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                LeftOff += 30
            End If
        Next
        For J As Short = 1 To 64
            If Cards(J).Where = Position.inHandW AndAlso Cards(J).QueensW = True Then
                TheCards(J).Location = New Point(LeftOff, TopOff)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                LeftOff += 30
            End If
        Next
        For J As Short = 1 To 64
            If Cards(J).Where = Position.inHandW AndAlso Cards(J).KingsW = True Then
                TheCards(J).Location = New Point(LeftOff, TopOff)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                LeftOff += 30
            End If
        Next
        For J As Short = 1 To 64
            If Cards(J).Where = Position.inHandW AndAlso Cards(J).AcesW = True Then
                TheCards(J).Location = New Point(LeftOff, TopOff)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                LeftOff += 30
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Needs four cards of TheValue in hand that are not flagged NoFours. It then marks four of
    ''' those cards and scores them: Aces 100, Kings 80, Queens 60, Jacks 40.
    ''' </summary>
    Public Function HasFourW(ByVal TheValue As Ranks) As Boolean
        HasFourW = False 'default - no fours
        ' The count stops at 4, so a Byte is enough.
        Dim CardCounter As Byte = 0
        Dim MeldCntr As Byte
        DelayMS = My.Settings.Speed + 250
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                (Cards(I).Rank = TheValue And Cards(I).NoFours = False) Then
                CardCounter += 1
                If CardCounter >= 4 Then Exit For
            End If
        Next
        If CardCounter < 4 Then Return False 'no 4 of a kind
        'there is a 4 of a kind. make some cards temp. ineligible
        MeldCntr = 1
        ' Only one of the four blocks below runs, chosen by TheValue; MeldCntr is reset before
        ' each, so whichever block runs starts from 1.
        If TheValue = Ranks.Jack Then
            For I As Short = 1 To 64
                If Cards(I).Where = Position.inHandW And _
                    Cards(I).Rank = Ranks.Jack And Cards(I).NoFours = False Then
                    Cards(I).Melded = True
                    Cards(I).NoFours = True
                    Cards(I).JacksW = True
                    If MeldCntr = 4 Then Exit For
                    MeldCntr += 1
                End If
            Next
        End If

        MeldCntr = 1
        If TheValue = Ranks.Queen Then
            For I As Short = 1 To 64
                If Cards(I).Where = Position.inHandW And _
                    Cards(I).Rank = Ranks.Queen And Cards(I).NoFours = False Then
                    Cards(I).Melded = True
                    Cards(I).NoFours = True
                    Cards(I).QueensW = True
                    If MeldCntr = 4 Then Exit For
                    MeldCntr += 1
                End If
            Next
        End If

        MeldCntr = 1
        If TheValue = Ranks.King Then
            For I As Short = 1 To 64
                If Cards(I).Where = Position.inHandW And _
                    Cards(I).Rank = Ranks.King And Cards(I).NoFours = False Then
                    Cards(I).Melded = True
                    Cards(I).NoFours = True
                    Cards(I).KingsW = True
                    If MeldCntr = 4 Then Exit For
                    MeldCntr += 1
                End If
            Next
        End If

        MeldCntr = 1
        If TheValue = Ranks.Ace Then
            For I As Short = 1 To 64
                If Cards(I).Where = Position.inHandW And _
                    Cards(I).Rank = Ranks.Ace And Cards(I).NoFours = False Then
                    Cards(I).Melded = True
                    Cards(I).NoFours = True
                    Cards(I).AcesW = True
                    If MeldCntr = 4 Then Exit For
                    MeldCntr += 1
                End If
            Next
        End If
        'at this point there is a 4 of a kind and cards have been marked ineligible
        SortFoursW()
        ' Each case returns directly, so DelayMS keeps the Speed + 250 value set at the start and
        ' ScoreLastMeld keeps the scored value. Dix and marriages clear ScoreLastMeld to 0
        ' instead.
        Select Case TheValue
            Case Ranks.Ace
                ScoreLastMeld(Players.Winston) = 100
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston receives 100 for 4 Aces.", 1)
                UpdateStatus("========", 1)
                SortC()
                Return True
            Case Ranks.King
                ScoreLastMeld(Players.Winston) = 80
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston receives 80 for 4 Kings.", 1)
                UpdateStatus("========", 1)
                SortC()
                Return True
            Case Ranks.Queen
                ScoreLastMeld(Players.Winston) = 60
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston receives 60 for 4 Queens.", 1)
                UpdateStatus("========", 1)
                SortC()
                Return True
            Case Ranks.Jack
                ScoreLastMeld(Players.Winston) = 40
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston receives 40 for 4 Jacks.", 1)
                UpdateStatus("========", 1)
                SortC()
                Return True
        End Select
        DelayMS = My.Settings.Speed
    End Function
#End Region

#Region "Runs"

    ''' <summary>
    ''' Lays the sequence cards in a row at top 149 from left 472, 35 pixels apart, in the order
    ''' Ace, Ten, King, Queen, Jack, pausing after each card so they appear one by one. Any earlier
    ''' sequence cards still in hand are laid out again in the same row.
    ''' </summary>
    Sub SortSeqW()
        Dim TopOff As Short = 149
        Dim LeftOff As Short = 472
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                     (Cards(I).RunW = True And Cards(I).Rank = Ranks.Ace) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Top = TopOff
                TheCards(I).Left = LeftOff
                TheCards(I).BringToFront()
                LeftOff += 35
                PauseIt()
            End If
        Next
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                     (Cards(I).RunW = True And Cards(I).Rank = Ranks.Ten) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Top = TopOff
                TheCards(I).Left = LeftOff
                TheCards(I).BringToFront()
                LeftOff += 35
                PauseIt()
            End If
        Next
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                     (Cards(I).RunW = True And Cards(I).Rank = Ranks.King) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Top = TopOff
                TheCards(I).Left = LeftOff
                TheCards(I).BringToFront()
                LeftOff += 35
                PauseIt()
            End If
        Next
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                     (Cards(I).RunW = True And Cards(I).Rank = Ranks.Queen) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Top = TopOff
                TheCards(I).Left = LeftOff
                TheCards(I).BringToFront()
                LeftOff += 35
                PauseIt()
            End If
        Next
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
                     (Cards(I).RunW = True And Cards(I).Rank = Ranks.Jack) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Top = TopOff
                TheCards(I).Left = LeftOff
                TheCards(I).BringToFront()
                LeftOff += 35
                PauseIt()
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Needs an eligible trump Ace, Ten, King, Queen and Jack in Winston's hand; a card already in
    ''' a sequence or flagged NoRuns does not count. All five are then flagged and scored 250.
    ''' </summary>
    Function MakeRunW() As Boolean
        MakeRunW = False
        Dim Jloc As Short = 0
        Dim Qloc As Short = 0
        Dim Aloc As Short = 0
        Dim Kloc As Short = 0
        Dim Tloc As Short = 0
        ' The loop has no Exit For, so when two eligible trump cards share a rank, the later index
        ' is kept. For example, trump Kings at 20 and 52 leave Kloc = 52, and the King at 20 stays
        ' free.
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW And Cards(I).RunW = False And _
            Cards(I).NoRuns = False And Cards(I).Suit = Trumps Then
                If Cards(I).Rank = Ranks.Jack Then
                    Jloc = I
                ElseIf Cards(I).Rank = Ranks.Queen Then
                    Qloc = I
                ElseIf Cards(I).Rank = Ranks.King Then
                    Kloc = I
                ElseIf Cards(I).Rank = Ranks.Ten Then
                    Tloc = I
                ElseIf Cards(I).Rank = Ranks.Ace Then
                    Aloc = I
                End If
            End If
        Next
        ' A zero means that rank was missing, so the sequence fails and nothing is flagged.
        If Jloc = 0 Or Qloc = 0 Or Kloc = 0 Or Tloc = 0 _
        Or Aloc = 0 Then Return False
        If Aloc > 0 And Tloc > 0 And Qloc > 0 And Kloc > 0 And Jloc > 0 Then
            Cards(Jloc).Melded = True
            Cards(Jloc).RunW = True
            Cards(Jloc).NoRuns = True
            Cards(Qloc).Melded = True
            Cards(Qloc).RunW = True
            Cards(Qloc).NoRuns = True
            Cards(Kloc).Melded = True
            Cards(Kloc).RunW = True
            Cards(Kloc).NoRuns = True
            Cards(Tloc).Melded = True
            Cards(Tloc).RunW = True
            Cards(Tloc).NoRuns = True
            Cards(Aloc).Melded = True
            Cards(Aloc).RunW = True
            Cards(Aloc).NoRuns = True
            SortSeqW()
            ScoreLastMeld(Players.Winston) = 250
            ShowScoresMelds(Players.Winston)
            UpdateStatus("Winston scores 250 for a Sequence", 1)
            UpdateStatus("========", 1)
            SortC()
            Return True
        End If
        Return MakeRunW
    End Function

#End Region

#Region "Beziques"

    ''' <summary>
    ''' Collects every single- or double-bezique card in Winston's hand into one row at top 27 from
    ''' left 535, 30 apart. A card flagged both ways matches once and so is placed once.
    ''' </summary>
    Sub SortBeziqueW()
        Dim TopOff As Short = 27
        Dim LeftOff As Short = 535
        For I As Short = 1 To 64
            If Cards(I).Where = Position.inHandW AndAlso _
            (Cards(I).SingleBZW = True Or Cards(I).DoubleBZW = True) Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Left = LeftOff
                TheCards(I).Top = TopOff
                TheCards(I).BringToFront()
                LeftOff += 30
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Slots 7 and 8 fill SingleJD, and slots 57 and 58 fill SingleQS. When both slots of a pair
    ''' are eligible, the higher slot wins. Scores 40, and nothing further happens once
    ''' AlreadyMeldedSingleBZW is True.
    ''' </summary>
    Public Function MakeSingleBZW() As Boolean
        MakeSingleBZW = False
        ' AlreadyMeldedSingleBZW is shared state: after one single bezique, every later call
        ' returns False at once until something else clears it.
        If AlreadyMeldedSingleBZW = True Then Return False
        Dim SingleJD As Short = 0
        Dim SingleQS As Short = 0
        ' Each pair is tested low slot then high slot, so the second test overwrites the first;
        ' with 7 and 8 both eligible, SingleJD ends as 8. Melded and DoubleBZW are not checked
        ' here, so cards already used in another meld can still qualify.
        If Cards(7).Where = Position.inHandW And Cards(7).SingleBZW = False Then
            SingleJD = 7
        End If
        If Cards(8).Where = Position.inHandW And Cards(8).SingleBZW = False Then
            SingleJD = 8
        End If
        If Cards(57).Where = Position.inHandW And Cards(57).SingleBZW = False Then
            SingleQS = 57
        End If
        If Cards(58).Where = Position.inHandW And Cards(58).SingleBZW = False Then
            SingleQS = 58
        End If
        If SingleJD > 0 And SingleQS > 0 Then
            Cards(SingleJD).Melded = True
            Cards(SingleQS).Melded = True
            Cards(SingleJD).SingleBZW = True
            Cards(SingleQS).SingleBZW = True
            AlreadyMeldedSingleBZW = True
            SortBeziqueW()
            ScoreLastMeld(Players.Winston) = 40
            ShowScoresMelds(Players.Winston)
            ' No SortC follows here, unlike the other finders; the hand is left as SortBeziqueW
            ' arranged it.
            ScoreLastMeld(Players.Winston) = 0
            UpdateStatus("Winston melded Bezique for 40 points.", 1)
            UpdateStatus("========", 1)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Needs all four of slots 7, 8, 57 and 58 in Winston's hand with none flagged DoubleBZW.
    ''' SingleBZW is not checked, so cards that already scored a single bezique can be used again.
    ''' Scores 500 and also sets NoPin on each card.
    ''' </summary>
    Public Function MakeDoubleBZW() As Boolean
        MakeDoubleBZW = False
        Dim JD1 As Short = 0
        Dim JD2 As Short = 0
        Dim QS1 As Short = 0
        Dim QS2 As Short = 0
        If Cards(7).Where = Position.inHandW Then JD1 = 7
        If Cards(8).Where = Position.inHandW Then JD2 = 8
        If Cards(57).Where = Position.inHandW Then QS1 = 57
        If Cards(58).Where = Position.inHandW Then QS2 = 58
        ' If any slot is out of hand or already in a double, the function falls through and
        ' returns the False set at its start.
        If JD1 > 0 And JD2 > 0 And QS1 > 0 And QS2 > 0 Then
            If Cards(QS1).DoubleBZW = False And Cards(QS2).DoubleBZW = False _
            And Cards(JD1).DoubleBZW = False And Cards(JD2).DoubleBZW = False Then
                ' The DoubleBZW flag also keeps these cards out of later marriages, since
                ' MakeMarriageW skips them.
                Cards(JD1).DoubleBZW = True
                Cards(JD2).DoubleBZW = True
                Cards(QS2).DoubleBZW = True
                Cards(QS1).DoubleBZW = True
                Cards(JD1).Melded = True
                Cards(JD2).Melded = True
                Cards(QS2).Melded = True
                Cards(QS1).Melded = True
                Cards(JD1).NoPin = True
                Cards(JD2).NoPin = True
                Cards(QS2).NoPin = True
                Cards(QS1).NoPin = True
                ' Here SortC runs right after the layout and before the score is shown, and
                ' ScoreLastMeld is left at 500 afterward rather than cleared.
                SortBeziqueW()
                SortC()
                ScoreLastMeld(Players.Winston) = 500
                ShowScoresMelds(Players.Winston)
                UpdateStatus("Winston scores 500 for Double Bezique.", 1)
                UpdateStatus("========", 1)
                Return True
            End If
        End If
    End Function
#End Region

End Module
