Imports BeziqueVIII.GameDriver

''' <summary>
''' The rules the jobs rest on, with hearts as trumps. Card numbers follow the game's layout:
''' 1 seven, 3 eight, 5 nine, 7 jack, 9 queen, 11 king, 13 ten, 15 ace of diamonds; clubs add 16,
''' hearts 32, spades 48.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Each row gives the led card, the reply, the Players value of the leader and the expected
    ''' winner. 16 is the second copy of the ace of diamonds (15), so a tie goes to whoever led. In
    ''' the last row, player 2's seven of diamonds beats the ace of clubs (31) because the reply
    ''' neither follows nor trumps.
    ''' </summary>
    <Theory>
    <InlineData(15, 13, 1, 1)> ' same suit, leader higher
    <InlineData(13, 15, 1, 2)> ' same suit, follower higher
    <InlineData(15, 16, 2, 2)> ' same card: the leader keeps it
    <InlineData(33, 15, 1, 1)> ' trump led against a plain card
    <InlineData(15, 33, 1, 2)> ' plain led, trumped
    <InlineData(1, 31, 2, 2)> ' off-suit plain reply loses
    Public Sub CheckWinnerTakesRankTrumpsAndTheLeadIntoAccount(Led As Short, Followed As Short, First As Integer, Winner As Integer)
        OnUi(Sub()
                 ' SetHands takes the player's cards first and Winston's second, as the later
                 ' tests show. Empty arrays leave both hands bare, so only the two trick cards
                 ' matter.
                 SetHands({}, {})
                 StartCard = Led : SecondCard = Followed : PlayingFirst = First
                 Assert.Equal(CType(Winner, Players), CheckWinner())
             End Sub)
    End Sub

    <Fact>
    Public Sub TheStockNeverGivesOutSlotZero()
        OnUi(Sub()
                 SetHands({}, {})
                 ' The nine of diamonds (5) is the only card left in the stock, so twenty draws
                 ' must all return 5. Repeating the draw catches a pick that only sometimes lands
                 ' on slot zero.
                 Cards(5).Where = Position.InDeck
                 For Draw = 1 To 20
                     Assert.Equal(5, GetSingleCard())
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub TrickScoresCountTensAndAces()
        OnUi(Sub()
                 SetHands({}, {})
                 ' The ace (15) and ten (13) of diamonds count 10 each, for 20; the king (11) and
                 ' seven (1) count nothing.
                 StartCard = 15 : SecondCard = 13
                 Assert.Equal(20S, GetTrickScores())
                 StartCard = 11 : SecondCard = 1
                 Assert.Equal(0S, GetTrickScores())
             End Sub)
    End Sub

    <Fact>
    Public Sub WinstonLeadsLowOrAPlainTenWhenHeHoldsTheSevenOfTrumps()
        OnUi(Sub()
                 ' Winston holds the ten and seven of diamonds and the ace of hearts, with the
                 ' eight of hearts (35) turned up, so he leads his low seven.
                 SetHands({}, {13, 1, 47})
                 PlayingFirst = Players.Winston : UpCard = 35
                 Assert.Equal(1S, FindCardPlay())
                 ' Once the seven of hearts (33) is in his hand and the nine of hearts is up, he
                 ' leads the ten of diamonds instead.
                 Cards(33).Where = Position.inHandW : UpCard = 37
                 Assert.Equal(13S, FindCardPlay())
             End Sub)
    End Sub

    <Fact>
    Public Sub WinstonRuffsALedTenAndOtherwiseThrowsALowCard()
        OnUi(Sub()
                 ' Winston holds the seven of diamonds and the eight of hearts, a trump. Against
                 ' the ten of clubs (29) he trumps with 35; against the seven of clubs (17) he
                 ' throws the seven of diamonds.
                 SetHands({}, {1, 35})
                 PlayingFirst = Players.Player
                 StartCard = 29 : StartSuit = Suits.Clubs
                 Assert.Equal(35S, FindCardPlay())
                 StartCard = 17
                 Assert.Equal(1S, FindCardPlay())
             End Sub)
    End Sub

    ''' <summary>
    ''' In round two Winston plays as follows. Against the nine of diamonds he wins with the ace
    ''' (15). Against the ace of diamonds he can only drop the seven. With no clubs he trumps the
    ''' ace of clubs with the seven of hearts. Under a led ace of hearts, with no hearts, he plays
    ''' the eight of diamonds, his lowest.
    ''' </summary>
    <Theory>
    <InlineData(5, "1 15 33", 15)> ' follows suit with a higher card
    <InlineData(15, "1 13", 1)> ' cannot beat it: lowest of the suit
    <InlineData(31, "1 33", 33)> ' cannot follow: ruffs
    <InlineData(47, "3 13", 3)> ' trumps led and none held: lowest card
    Public Sub RoundTwoWinstonFollowsRuffsOrThrowsLow(Led As Short, Hand As String, Played As Short)
        OnUi(Sub()
                 ' The hand string is split on spaces into card numbers for Winston's hand.
                 SetHands({}, Hand.Split(" "c).Select(Function(I) CShort(I)).ToArray())
                 PlayingFirst = Players.Player
                 ' StartSuit is read from the led card, so it always agrees with StartCard.
                 StartCard = Led : StartSuit = Cards(Led).Suit
                 Assert.Equal(Played, FindCardPlayRnd2())
             End Sub)
    End Sub

    <Fact>
    Public Sub RoundTwoWinstonLeadsTheAceOfTrumpsFirst()
        OnUi(Sub()
                 ' Leading in round two with both aces and the seven of diamonds, he plays the ace
                 ' of hearts (47), the trump ace.
                 SetHands({}, {15, 47, 1})
                 PlayingFirst = Players.Winston
                 Assert.Equal(47S, FindCardPlayRnd2())
             End Sub)
    End Sub

    <Fact>
    Public Sub DixSwapsWithTheUpCardOrIsShownOnceWhenTheUpCardIsASeven()
        OnUi(Sub()
                 OpenTable()
                 ' The player holds only the seven of diamonds and the king of hearts (43) is up,
                 ' so the first dix claim fails.
                 SetHands({1}, {})
                 UpCard = 43 : Cards(43).Where = Position.TheTrumpCard
                 Assert.False(MeldDixP(True))
                 ' With the seven of hearts in hand, the dix scores 10 and swaps: 33 becomes the
                 ' trump card and the king goes to the player.
                 Cards(33).Where = Position.inHandP
                 Assert.True(MeldDixP(True))
                 Assert.Equal({33S, 10}, {UpCard, TotalMeldScores(1)})
                 Assert.Equal(Position.TheTrumpCard, Cards(33).Where)
                 Assert.Equal(Position.inHandP, Cards(43).Where)

                 ' The up card is now a seven, so the second seven of hearts (34) scores its 10
                 ' but stays in hand. A repeat claim then scores nothing, leaving 20.
                 Cards(34).Where = Position.inHandP
                 Assert.True(MeldDixP(True))
                 Assert.Equal(Position.inHandP, Cards(34).Where)
                 Assert.False(MeldDixP(True))
                 Assert.Equal(20, TotalMeldScores(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub MarriageScoresFortyInTrumpsTwentyOtherwiseAndOnlyOnce()
        OnUi(Sub()
                 OpenTable()
                 ' The player holds the queen and king of hearts and the king of diamonds. With no
                 ' queen of diamonds there is no diamond marriage, and the trump marriage scores
                 ' 40 only once. Adding the queen of diamonds (9) brings a plain 20, for 60.
                 SetHands({41, 43, 11}, {})
                 Assert.False(MakeMarriageP(Suits.Diamonds))
                 Assert.True(MakeMarriageP(Suits.Hearts))
                 Assert.Equal(40, TotalMeldScores(1))
                 Assert.False(MakeMarriageP(Suits.Hearts))
                 Cards(9).Where = Position.inHandP
                 Assert.True(MakeMarriageP(Suits.Diamonds))
                 Assert.Equal(60, TotalMeldScores(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub FourOfAKindScoresByRankAndNeedsFourCards()
        OnUi(Sub()
                 OpenTable()
                 For Each Kind In {(Ranks.Jack, 40), (Ranks.Queen, 60), (Ranks.King, 80), (Ranks.Ace, 100)}
                     ' Each suit spans 16 numbers, so this picks the odd-numbered copy of the rank
                     ' in all four suits. Each pass expects only that rank's score, so the totals
                     ' start fresh with each SetHands.
                     Dim Four = Enumerable.Range(0, 4).Select(Function(S) CShort(S * 16 + Kind.Item1 * 2 + 1)).ToArray()
                     SetHands(Four.Take(3).ToArray(), {})
                     Assert.False(HasFourP(Kind.Item1))
                     Cards(Four(3)).Where = Position.inHandP
                     Assert.True(HasFourP(Kind.Item1))
                     Assert.Equal(Kind.Item2, TotalMeldScores(1))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub ASecondFourOfAKindNeedsFourFreshCardsAndALaterMarriageScoresOnlyItself()
        OnUi(Sub()
                 OpenTable()
                 ' The player holds both copies of every jack plus the queen and king of clubs:
                 ' two fours of jacks at 40 each and the clubs marriage at 20 make 100. Winston
                 ' holds both copies of every ace plus the diamond pair: two fours of aces at 100
                 ' each and the marriage make 220.
                 SetHands({7, 8, 23, 24, 39, 40, 55, 56, 25, 27}, {15, 16, 31, 32, 47, 48, 63, 64, 9, 11})
                 Assert.True(HasFourP(Ranks.Jack))
                 Assert.True(HasFourP(Ranks.Jack))
                 Assert.False(HasFourP(Ranks.Jack))
                 Assert.True(MakeMarriageP(Suits.Clubs))
                 Assert.Equal(100, TotalMeldScores(1))
                 Assert.True(HasFourW(Ranks.Ace))
                 Assert.True(HasFourW(Ranks.Ace))
                 Assert.False(HasFourW(Ranks.Ace))
                 Assert.True(MakeMarriageW(Suits.Diamonds))
                 Assert.Equal(220, TotalMeldScores(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub RunInTrumpsScoresTwoHundredAndFiftyOnce()
        OnUi(Sub()
                 OpenTable()
                 ' The player holds the jack through ace of hearts. A run counts only in trumps,
                 ' so with spades it fails; with hearts it scores 250, and only once.
                 SetHands({39, 41, 43, 45, 47}, {})
                 Trumps = Suits.Spades
                 Assert.False(MakeRunP())
                 Trumps = Suits.Hearts
                 Assert.True(MakeRunP())
                 Assert.Equal(250, TotalMeldScores(1))
                 Assert.False(MakeRunP())
             End Sub)
    End Sub

    <Fact>
    Public Sub BeziqueScoresFortyOnceAndDoubleBeziqueFiveHundred()
        OnUi(Sub()
                 OpenTable()
                 ' Cards 7 and 8 are the two jacks of diamonds and 57 a queen of spades. One queen
                 ' allows only single bezique, for 40. With the second queen (58), single is
                 ' refused and double adds 500, making 540.
                 SetHands({7, 57, 8}, {})
                 Assert.False(MakeDoubleBZP())
                 Assert.True(MakeSingleBZP())
                 Assert.Equal(40, TotalMeldScores(1))
                 Cards(58).Where = Position.inHandP
                 Assert.False(MakeSingleBZP())
                 Assert.True(MakeDoubleBZP())
                 Assert.Equal(540, TotalMeldScores(1))
                 Assert.False(MakeDoubleBZP())
             End Sub)
    End Sub

    <Fact>
    Public Sub WinstonMeldsTheDixBeforeAMarriage()
        OnUi(Sub()
                 OpenTable()
                 ' With the seven of hearts in hand and the king of hearts up, Winston's first
                 ' meld is the dix (10), and the up card becomes 33. The swapped-in king of hearts
                 ' has no queen, so his second meld is the diamond marriage, giving 30.
                 SetHands({}, {9, 11, 33})
                 UpCard = 43 : Cards(43).Where = Position.TheTrumpCard
                 MakeMeldWinston()
                 Assert.Equal({10, 33}, {TotalMeldScores(2), UpCard})
                 MakeMeldWinston()
                 Assert.Equal(30, TotalMeldScores(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub TargetRisesWhenBothPassItAndALossCountsForWinston()
        OnUi(Sub()
                 OpenTable()
                 SetHands({}, {})
                 ' The target and Winston's win count both live in My.Settings rather than the
                 ' game state, so they are set and read first.
                 My.Settings.TargetScore = 1000
                 Dim Lost = My.Settings.NumGamesWonW
                 ' In round two both totals pass 1000, so the game is drawn and the target rises
                 ' to 1250.
                 TotalScore(1) = 1100 : TotalScore(2) = 1050 : RoundTwo = True
                 ' User runs TargetReached and collects the titles of the messages it shows. It
                 ' stops once NumTricks is 1 and it is the player's turn.
                 Dim User As New GameDriver With {.StopWhen = Function() NumTricks = 1 And PlayersTurn}
                 User.Run(Sub() TargetReached())
                 Assert.Equal({"Game drawn this round."}, User.Titles)
                 Assert.Equal(1250, My.Settings.TargetScore)
                 ' Winston now reaches the raised target of 1250 while the player stays at 1100,
                 ' so the game counts as Winston's win.
                 TotalScore(2) = 1250
                 User.Run(Sub() TargetReached())
                 Assert.Equal("Better luck next time.", User.Titles.Last())
                 Assert.Equal(Lost + 1, My.Settings.NumGamesWonW)
                 ' This restores the stored target so later tests start from 1000.
                 My.Settings.TargetScore = 1000
             End Sub)
    End Sub
End Class
