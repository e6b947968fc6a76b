' Scores the human player's melds in a 64-card Bezique game: four of a kind, marriages, the dix,
' single and double bezique, and the trump sequence. Cards holds each card's state and TheCards
' the matching on-screen control, both indexed 1 to 64. Each meld routine first scans Cards for
' suitable cards whose Where is inHandP. When the meld is possible, it flags the chosen cards
' Melded plus a meld-specific flag and lays them out at fixed coordinates. It then posts the
' points through ScoreLastMeld and ShowScoresMelds and writes a status line. Several routines
' raise the shared DelayMS before PauseIt and set it back to My.Settings.Speed afterwards.
Imports System.Math
Module ModMeldingP
#Region "Four of a kind"
    ''' <summary>
    ''' Redraws the four-of-a-kind cards still in the hand in one row at Y 412, grouped by the
    ''' JacksP, QueensP, KingsP and AcesP flags that HasFourP sets. It finishes by calling
    ''' PlayCardDown and setting DelayMS back to the base speed, which HasFourP had raised by 250.
    ''' </summary>
    Public Sub SortFoursP() 'after melding - sort the humans cards
        Dim Top As Int16 = 412
        Dim Left As Int16 = 121
        Dim J As Int16
        ' Left is not reset between the four loops, so jacks, queens, kings and aces follow one
        ' another in a single row in that order.
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).JacksP Then
                ' Four jacks land at X 121, 151, 181 and 211, and the next group starts at 241.
                TheCards(J).Location = New Point(Left, Top)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                Left += 30
            End If
        Next
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).QueensP Then
                TheCards(J).Location = New Point(Left, Top)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                Left += 30
            End If
        Next
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).KingsP Then
                TheCards(J).Location = New Point(Left, Top)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                Left += 30
            End If
        Next
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).AcesP Then
                TheCards(J).Location = New Point(Left, Top)
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).BringToFront()
                Left += 30
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Returns True and scores when the hand holds at least four cards of TheRank not yet used in a
    ''' four-of-a-kind (NoFours False). The first loop only counts, so nothing changes when the
    ''' count falls short. The flagged cards get NoFours, so a later call counts only the leftovers:
    ''' with five kings, the first call flags four and a second call counts one and returns False.
    ''' </summary>
    Public Function HasFourP(ByVal TheRank As Ranks) As Boolean
        DelayMS = My.Settings.Speed + 250
        Dim I As Int16
        Dim Count As Int16 = 0
        For I = 1 To 64
            ' The scan stops as soon as the fourth matching card is counted, so Count never passes
            ' 4.
            If Cards(I).Where = Position.inHandP And Cards(I).Rank = TheRank And Cards(I).NoFours = False Then
                Count += 1
                If Count >= 4 Then Exit For
            End If
        Next I
        If Count < 4 Then
            Return False
        Else
            Dim MeldCntr As Byte = 1 ' interesting way to arrange card when there are four melded
            If TheRank = Ranks.Jack Then
                For I = 1 To 64
                    If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.Jack And Cards(I).NoFours = False Then
                        Cards(I).Melded = True
                        Cards(I).NoFours = True
                        Cards(I).JacksP = True
                        ' MeldCntr stops the loop after the fourth card, so a hand holding five
                        ' or more of this rank still has only four cards flagged as the meld.
                        If MeldCntr = 4 Then Exit For Else MeldCntr += 1
                    End If
                Next I
            End If
            ' MeldCntr is reset before each rank's block, although only the block whose rank
            ' equals TheRank runs its loop.
            MeldCntr = 1
            If TheRank = Ranks.Queen Then
                For I = 1 To 64
                    If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.Queen And Cards(I).NoFours = False Then
                        Cards(I).Melded = True
                        Cards(I).NoFours = True
                        Cards(I).QueensP = True
                        If MeldCntr = 4 Then Exit For Else MeldCntr += 1
                    End If
                Next I
            End If
            MeldCntr = 1
            If TheRank = Ranks.King Then
                For I = 1 To 64
                    If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.King And Cards(I).NoFours = False Then
                        Cards(I).Melded = True
                        Cards(I).NoFours = True
                        Cards(I).KingsP = True
                        If MeldCntr = 4 Then Exit For Else MeldCntr += 1
                    End If
                Next I
            End If
            MeldCntr = 1
            If TheRank = Ranks.Ace Then
                For I = 1 To 64
                    If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.Ace And Cards(I).NoFours = False Then
                        Cards(I).Melded = True
                        Cards(I).NoFours = True
                        Cards(I).AcesP = True
                        If MeldCntr = 4 Then Exit For Else MeldCntr += 1
                    End If
                Next I
            End If
            ' For a rank other than jack, queen, king or ace, none of the loops above flags a
            ' card, so this call only redraws earlier groups and the Case Else below returns
            ' False.
            SortFoursP()
            ' Points by rank: aces 100, kings 80, queens 60, jacks 40.
            Select Case TheRank
                Case Ranks.Ace
                    ScoreLastMeld(Players.Player) = 100
                    ShowScoresMelds(Players.Player)
                    UpdateStatus(My.Settings.PName & " receives 100 for 4 Aces.", 1)
                    UpdateStatus("========", 1)
                    WhichSortP()
                    Return True
                Case Ranks.King
                    ScoreLastMeld(Players.Player) = 80
                    ShowScoresMelds(Players.Player)
                    UpdateStatus(My.Settings.PName & " receives 80 for 4 Kings.", 1)
                    UpdateStatus("========", 1)
                    WhichSortP()
                    Return True
                Case Ranks.Queen
                    ScoreLastMeld(Players.Player) = 60
                    ShowScoresMelds(Players.Player)
                    UpdateStatus(My.Settings.PName & " receives 60 for 4 Queens.", 1)
                    UpdateStatus("========", 1)
                    WhichSortP()
                    Return True
                Case Ranks.Jack
                    ScoreLastMeld(Players.Player) = 40
                    ShowScoresMelds(Players.Player)
                    UpdateStatus(My.Settings.PName & " receives 40 for 4 Jacks.", 1)
                    UpdateStatus("========", 1)
                    WhichSortP()
                    Return True
                Case Else
                    DelayMS = My.Settings.Speed
                    Return False
            End Select
        End If
    End Function
#End Region
#Region "Marriage"
    ''' <summary>
    ''' Lays out every marriage card still in the hand in one row at Y 486 from X 121, 30 pixels
    ''' apart, so a second marriage continues the row after the first. Update repaints each card at
    ''' once, and the closing pause runs with DelayMS raised by 200 before it is restored.
    ''' </summary>
    Public Sub SortMarriageP() 'after melding - sort the Marriage cards
        Dim Top As Int16 = 486
        Dim Left As Int16 = 121
        Dim J As Int16
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).MarriageP Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Visible = True
                TheCards(J).Left = Left
                TheCards(J).Top = Top
                TheCards(J).BringToFront()
                TheCards(J).Update()
                Left += 30
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Uses the lowest-indexed king and then the lowest-indexed queen of TheSuit that are in the
    ''' hand. Neither card may already be in a marriage, be blocked by NoMarriage, or be part of a
    ''' double bezique.
    ''' </summary>
    Public Function MakeMarriageP(ByVal TheSuit As Suits) As Boolean
        Dim ChosenK, ChosenQ As Int16
        MakeMarriageP = False
        For I As Int16 = 1 To 64
            If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.King And Cards(I).Suit = TheSuit And Cards(I).MarriageP = False And Cards(I).NoMarriage = False And Cards(I).DoubleBZP = False Then
                ChosenK = I
                Exit For
            End If
        Next I
        ' Indexes start at 1, so a slot still 0 means no match, and comparing an Int16 with
        ' Nothing tests for that 0; a missing king or queen returns False with nothing flagged.
        If ChosenK = Nothing Then Exit Function
        For I As Int16 = 1 To 64
            If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.Queen And Cards(I).Suit = TheSuit And Cards(I).MarriageP = False And Cards(I).NoMarriage = False And Cards(I).DoubleBZP = False Then
                ChosenQ = I
                Exit For
            End If
        Next I
        If ChosenQ = Nothing Then Exit Function
        If ChosenK > 0 And ChosenQ > 0 Then
            ' NoMarriage is set along with MarriageP, so neither card is picked by a later call.
            Cards(ChosenQ).Melded = True
            Cards(ChosenQ).MarriageP = True
            Cards(ChosenQ).NoMarriage = True

            Cards(ChosenK).Melded = True
            Cards(ChosenK).MarriageP = True
            Cards(ChosenK).NoMarriage = True
            SortMarriageP()

            ' A trump marriage scores 40 and any other suit 20. ScoreLastMeld is set back to 0
            ' once ShowScoresMelds has used it.
            If TheSuit = Trumps Then
                ScoreLastMeld(Players.Player) = 40
                ShowScoresMelds(Players.Player)
                UpdateStatus(My.Settings.PName & " melded Marriage for 40 points.", 1)
                UpdateStatus("========", 1)
                ScoreLastMeld(Players.Player) = 0
                WhichSortP()
                Return True
            Else
                ScoreLastMeld(Players.Player) = 20
                ShowScoresMelds(Players.Player)
                UpdateStatus(My.Settings.PName & " melded Marriage for 20 points.", 1)
                UpdateStatus("========", 1)
                ScoreLastMeld(Players.Player) = 0
                WhichSortP()
                Return True
            End If
        Else
            Return MakeMarriageP
        End If
    End Function
#End Region
#Region "Meld Dix"
    ''' <summary>
    ''' Melds the seven of trumps, the dix, for 10 points, using the lowest-indexed one in the hand
    ''' that is neither melded nor marked NoDix. If no such card exists, it returns False at once.
    ''' </summary>
    Public Function MeldDixP(ByVal IsTrue As Boolean) As Boolean
        ' The 1000 ms extra delay applies to the PauseIt calls below.
        DelayMS = My.Settings.Speed + 1000
        Dim ChosenDix As Int16 = 0
        For I As Int16 = 1 To 64
            If Cards(I).Where = Position.inHandP And Cards(I).Rank = Ranks.Seven And Cards(I).Suit = Trumps AndAlso Cards(I).Melded = False And Cards(I).NoDix = False Then ChosenDix = I : Exit For
        Next I
        If ChosenDix = Nothing Then
            Return False
        End If
        ' The dix is exchanged for the up card only when the up card is not itself a seven.
        If Cards(UpCard).Rank <> Ranks.Seven Then
            Cards(ChosenDix).Melded = True
            ' The seven leaves the hand for the trump-card place at (4, 180). Being Melded and out
            ' of the hand, it cannot be picked by the scan again.
            Cards(ChosenDix).Where = Position.TheTrumpCard
            TheCards(ChosenDix).Image = Cards(ChosenDix).CardImage
            TheCards(ChosenDix).Location = New Point(4, 180)
            TheCards(ChosenDix).Visible = True
            TheCards(ChosenDix).BringToFront()
            TheCards(ChosenDix).Update()
            ' The old up card joins the hand, drawn at (264, 498).
            Cards(UpCard).Where = Position.inHandP
            TheCards(UpCard).Location = New Point(264, 498)
            TheCards(UpCard).BringToFront()
            PauseIt()
            ScoreLastMeld(Players.Player) = 10
            ShowScoresMelds(Players.Player)
            ScoreLastMeld(Players.Player) = 0
            WhichSortP()
            PlaceStock()
            ' UpCard is repointed to the dix only after WhichSortP and PlaceStock have run.
            UpCard = ChosenDix
            UpdateStatus(My.Settings.PName & " melded and swapped Dix for 10 points.", 1)
            UpdateStatus("========", 1)
            Return True
        Else
            ' With a seven already turned up there is no exchange: the dix stays in the hand at
            ' (445, 588), and NoDix stops it from being melded a second time.
            Cards(ChosenDix).Melded = True
            Cards(ChosenDix).NoDix = True
            TheCards(ChosenDix).Location = New Point(445, 588)
            TheCards(ChosenDix).Image = Cards(ChosenDix).CardImage
            TheCards(ChosenDix).Visible = True
            TheCards(ChosenDix).BringToFront()
            PlayCardDown()
            PauseIt()
            UpdateStatus(My.Settings.PName & " melded Dix for 10 points.", 1)
            UpdateStatus("========", 1)
            ScoreLastMeld(Players.Player) = 10
            ShowScoresMelds(Players.Player)
            ScoreLastMeld(Players.Player) = 0
            WhichSortP()
            Return True
        End If
    End Function
#End Region
#Region "Bezique"
    ''' <summary>
    ''' Lays out every hand card flagged for single or double bezique in one row at Y 583 from X
    ''' 535, 30 pixels apart, then pauses with DelayMS raised by 200. A card with both flags is
    ''' placed once, because the test ORs them.
    ''' </summary>
    Public Sub SortBeziqueP()
        Dim Top As Int16 = 583
        Dim Left As Int16 = 535
        Dim J As Int16
        For J = 1 To 64
            If Cards(J).Where = Position.inHandP AndAlso (Cards(J).SingleBZP Or Cards(J).DoubleBZP) Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Left = Left
                TheCards(J).Top = Top
                TheCards(J).BringToFront()
                Left += 30
            End If
        Next
        PlayCardDown()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Scores 40 for a single bezique pair made of cards not yet flagged SingleBZP. Once
    ''' AlreadyMeldedSingleBZP is set, every later call returns False straight away.
    ''' </summary>
    Public Function MakeSingleBZP() As Boolean
        MakeSingleBZP = False
        If AlreadyMeldedSingleBZP Then Exit Function
        Dim ChosenJ As Int16 = 0
        Dim ChosenQ As Int16 = 0
        ' Indexes 7 and 8 (jacks of diamonds) fill the jack slot and 57 and 58 (queens of spades)
        ' the queen slot. When both of a pair qualify, the higher index wins because its test runs
        ' second.
        If Cards(7).Where = Position.inHandP And Cards(7).SingleBZP = False Then ChosenJ = 7
        If Cards(8).Where = Position.inHandP And Cards(8).SingleBZP = False Then ChosenJ = 8
        If Cards(57).Where = Position.inHandP And Cards(57).SingleBZP = False Then ChosenQ = 57
        If Cards(58).Where = Position.inHandP And Cards(58).SingleBZP = False Then ChosenQ = 58
        ' Both slots must be filled; otherwise the function returns its default False with nothing
        ' changed.
        If ChosenJ > 0 And ChosenQ > 0 Then
            Cards(ChosenJ).Melded = True
            Cards(ChosenQ).Melded = True
            Cards(ChosenJ).SingleBZP = True
            Cards(ChosenQ).SingleBZP = True
            AlreadyMeldedSingleBZP = True
            SortBeziqueP()
            ScoreLastMeld(Players.Player) = 40
            ShowScoresMelds(Players.Player)
            ScoreLastMeld(Players.Player) = 0
            UpdateStatus(My.Settings.PName & " melded Bezique for 40 points.", 1)
            UpdateStatus("========", 1)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Scores 500 when all four cards at indexes 7, 8, 57 and 58 are in the hand and none carries
    ''' DoubleBZP yet. SingleBZP is not tested, so cards already scored in a single bezique still
    ''' count toward the double.
    ''' </summary>
    Public Function MakeDoubleBZP() As Boolean
        Dim J1, J2, Q1, Q2 As Int16 : MakeDoubleBZP = False
        J1 = 0 : J2 = 0 : Q1 = 0 : Q2 = 0
        If Cards(7).Where = Position.inHandP Then J1 = 7
        If Cards(8).Where = Position.inHandP Then J2 = 8
        If Cards(57).Where = Position.inHandP Then Q1 = 57
        If Cards(58).Where = Position.inHandP Then Q2 = 58
        If J1 > 0 And J2 > 0 And Q1 > 0 And Q2 > 0 Then
            If Cards(Q1).DoubleBZP = False And Cards(Q2).DoubleBZP = False Then
                If Cards(J1).DoubleBZP = False And Cards(J2).DoubleBZP = False Then
                    ' DoubleBZP also makes MakeMarriageP skip the two queens from now on.
                    Cards(J1).DoubleBZP = True
                    Cards(J2).DoubleBZP = True
                    Cards(Q2).DoubleBZP = True
                    Cards(Q1).DoubleBZP = True
                    Cards(J1).Melded = True
                    Cards(J2).Melded = True
                    Cards(Q2).Melded = True
                    Cards(Q1).Melded = True
                    ' Each of the four cards also gets NoPin.
                    Cards(J1).NoPin = True
                    Cards(J2).NoPin = True
                    Cards(Q2).NoPin = True
                    Cards(Q1).NoPin = True
                    SortBeziqueP()
                    WhichSortP()
                    ScoreLastMeld(Players.Player) = 500
                    ShowScoresMelds(Players.Player)
                    UpdateStatus(My.Settings.PName & " scores 500 for Double Bezique", 1)
                    UpdateStatus("========", 1)
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
#End Region
#Region "Seq"
    ''' <summary>
    ''' Scores 250 for the trump ace, ten, king, queen and jack, using only hand cards not already
    ''' in a run and not blocked by NoRuns. When a rank is held twice, the higher index wins,
    ''' because each match overwrites the slot: qualifying kings at indexes 20 and 30 leave K = 30.
    ''' </summary>
    Public Function MakeRunP() As Boolean
        'get the indexes of the cards you want for the Run that are in the humans hand.
        MakeRunP = False
        Dim J As Int16 = 0
        Dim Q As Int16 = 0
        Dim K As Int16 = 0
        Dim T As Int16 = 0
        Dim A As Int16 = 0
        For I As Int16 = 1 To 64
            If Cards(I).Where = Position.inHandP And Cards(I).RunP = False And Cards(I).NoRuns = False Then
                If Cards(I).Suit = Trumps Then
                    If Cards(I).Rank = Ranks.Jack Then
                        J = I
                    ElseIf Cards(I).Rank = Ranks.Queen Then
                        Q = I
                    ElseIf Cards(I).Rank = Ranks.King Then
                        K = I
                    ElseIf Cards(I).Rank = Ranks.Ten Then
                        T = I
                    ElseIf Cards(I).Rank = Ranks.Ace Then
                        A = I
                    End If
                End If
            End If
        Next I
        ' Any slot still 0 means that rank is missing, and the function leaves with False. After
        ' this check, the next If always holds.
        If J = Nothing Or Q = Nothing Or K = Nothing Or T = Nothing Or A = Nothing Then
            Exit Function
        End If
        If A > 0 And T > 0 And Q > 0 And K > 0 And J > 0 Then
            ' RunP drives the layout in SortSeqP, and NoRuns keeps these five cards out of any
            ' later run.
            Cards(J).Melded = True
            Cards(J).RunP = True
            Cards(J).NoRuns = True
            Cards(Q).Melded = True
            Cards(Q).RunP = True
            Cards(Q).NoRuns = True
            Cards(K).Melded = True
            Cards(K).RunP = True
            Cards(K).NoRuns = True
            Cards(T).Melded = True
            Cards(T).RunP = True
            Cards(T).NoRuns = True
            Cards(A).Melded = True
            Cards(A).RunP = True
            Cards(A).NoRuns = True
            SortSeqP()
            ScoreLastMeld(Players.Player) = 250
            ShowScoresMelds(Players.Player)
            UpdateStatus(My.Settings.PName & " scores 250 for a Sequence.", 1)
            UpdateStatus("========", 1)
            ScoreLastMeld(Players.Player) = 0 : WhichSortP() : Return True
        End If
    End Function
    ''' <summary>
    ''' Places run cards in ace, ten, king, queen, jack order at Y 517 from X 472, 35 pixels apart,
    ''' pausing after each so they appear one by one. Each pass places every matching card, so the
    ''' cards of a second run sit beside the first run's cards of the same rank in that one row.
    ''' </summary>
    Public Sub SortSeqP() 'after melding - sort the Run cards
        Dim Top As Int16 = 517
        Dim Left As Int16 = 472
        Dim J As Int16
        For J = 1 To 64 'find the A
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).RunP AndAlso Cards(J).Rank = Ranks.Ace Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Top = Top
                TheCards(J).Left = Left
                TheCards(J).BringToFront()
                Left += 35
                PauseIt()
            End If
        Next
        For J = 1 To 64 'find the T
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).RunP AndAlso Cards(J).Rank = Ranks.Ten Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Top = Top
                TheCards(J).Left = Left
                TheCards(J).BringToFront()
                Left += 35
                PauseIt()
            End If
        Next
        For J = 1 To 64 'find the K
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).RunP AndAlso Cards(J).Rank = Ranks.King Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Top = Top
                TheCards(J).Left = Left
                TheCards(J).BringToFront()
                Left += 35
                PauseIt()
            End If
        Next
        For J = 1 To 64 'find the Q
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).RunP AndAlso Cards(J).Rank = Ranks.Queen Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Top = Top
                TheCards(J).Left = Left
                TheCards(J).BringToFront()
                Left += 35
                PauseIt()
            End If
        Next
        For J = 1 To 64 'find the J
            If Cards(J).Where = Position.inHandP AndAlso Cards(J).RunP AndAlso Cards(J).Rank = Ranks.Jack Then
                TheCards(J).Image = Cards(J).CardImage
                TheCards(J).Top = Top
                TheCards(J).Left = Left
                TheCards(J).BringToFront()
                Left += 35
                PauseIt()
            End If
        Next
        ' The final pause uses DelayMS raised by 200, which is then set back to the base speed.
        PlayCardDown()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub
#End Region
End Module
