Imports BeziqueVIII.GameDriver

''' <summary>
''' One short test a job, started as the user starts it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub StartShowsTheStartScreenWithButtonsPicturesAndNotice()
        OnUi(Sub()
                 Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                 ' OnCreateMainForm is the application framework's protected hook that builds the
                 ' main form and sets MainForm; calling it through reflection builds the start
                 ' screen as program start does, without Application.Run taking over this thread.
                 My.Application.GetType.GetMethod("OnCreateMainForm", Flags).Invoke(My.Application, Nothing)
                 Dim Start As BeziqueStartForm = My.Application.GetType.GetProperty("MainForm", Flags).GetValue(My.Application)
                 Start.Show()
                 ' The startup path and My.Forms must give the same object, so the start screen
                 ' reached through My.Forms is the one the program opens.
                 Assert.Same(My.Forms.BeziqueStartForm, Start)
                 Assert.All({Start.NewGame, Start.EBOptions, Start.EBExit, Start.EBHelp}, Sub(B) Assert.NotNull(B.Image))
                 Assert.All({Start.JD, Start.PicQS, Start.PicQS2, Start.PicJD2}, Sub(P) Assert.NotNull(P.Image))
                 Assert.NotEmpty(Start.LblStartNotice.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensBesideTheStartScreen()
        OnUi(Sub()
                 My.Forms.BeziqueStartForm.Show()
                 ' No GameDriver runs here, so this click returns only because help is shown
                 ' without blocking; a modal help window would hold this thread until the OnUi
                 ' timeout.
                 ClickOn(My.Forms.BeziqueStartForm.EBHelp)
                 Assert.True(My.Forms.Help1.Visible)
                 Assert.False(My.Forms.Help1.Modal)
                 Assert.True(My.Forms.BeziqueStartForm.Visible)
                 Assert.Contains("Double Bezique 500", My.Forms.Help1.RTBHelp.Text)
                 ' Closing disposes the form; My.Forms gives a fresh Help1 the next time it is
                 ' asked for.
                 My.Forms.Help1.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub OptionsSetSoundAnimationAndSpeed()
        OnUi(Sub()
                 ' EachTick fires on every 20 ms tick; the Visible check makes the ticks before
                 ' the dialog opens, and those after OK closes it, do nothing.
                 Dim User As New GameDriver With {.EachTick = Sub()
                                                                 If Not My.Forms.Options.Visible Then Exit Sub
                                                                 ClickOn(My.Forms.Options.RadioButtonNoSound)
                                                                 ClickOn(My.Forms.Options.RadioButtonAniOff)
                                                                 ClickOn(My.Forms.Options.RadioButtonFast)
                                                                 ClickOn(My.Forms.Options.BtnOK)
                                                             End Sub}
                 ' Starting from the opposite values means the asserts below pass only if the
                 ' radio buttons wrote My.Settings.
                 My.Settings.Sound = True
                 My.Settings.Animation = True
                 ' Assigning Nothing disposes the default Options instance, so the dialog opens
                 ' anew; a radio button already checked would raise no CheckedChanged when
                 ' clicked.
                 My.Forms.Options = Nothing
                 User.Run(Sub() ClickOn(My.Forms.BeziqueStartForm.EBOptions))
                 Assert.False(My.Settings.Sound)
                 Assert.False(My.Settings.Animation)
                 ' Fast carries 50 in its Tag, and Speed_CheckedChanged copies it into both the
                 ' setting and DelayMS.
                 Assert.Equal(50, My.Settings.Speed)
                 Assert.Equal(50, DelayMS)
                 ' With Sound on again, each sound sub takes its Audio.Play branch; background
                 ' play returns at once, and the test only needs these calls not to throw.
                 My.Settings.Sound = True
                 PlayShuffle()
                 CardSndSlow()
                 PlayCardDown()
             End Sub)
    End Sub

    <Fact>
    Public Sub NewGameOpensTheTable()
        OnUi(Sub()
                 Dim Seen As String() = Nothing
                 Dim User As New GameDriver With {.Question = "No", .EachTick = Sub()
                                                                                    If Seen IsNot Nothing OrElse Not My.Forms.Table.Visible Then Exit Sub
                                                                                    With My.Forms.Table
                                                                                        Seen = { .Text, .LblPlayer.Text, .ToolStripTarget.Text, .ToolStripGenInfo.Text}
                                                                                        Assert.Same(CardBack, .Dummy.Image)
                                                                                        .Hide()
                                                                                    End With
                                                                                End Sub}
                 My.Settings.TargetScore = 1000
                 User.Run(Sub()
                              ' Setting the default instance to Nothing makes New Game build a new
                              ' table, so the texts read are the ones a fresh table starts with.
                              My.Forms.Table = Nothing
                              ClickOn(My.Forms.BeziqueStartForm.NewGame)
                          End Sub)
                 ' Take(3) compares the title, the player label and the target, which reads 1000
                 ' from the setting made above; the fourth entry is checked only for its F2 hint.
                 Assert.Equal({"Un-Registered copy of Bezique.", My.Settings.PName, "Target: 1000"}, Seen.Take(3))
                 Assert.Contains("Press F2", Seen(3))
                 ' Before any deal every card still InDeck must show the face-down CardBack image.
                 Assert.All(InHand(Position.InDeck), Sub(I) Assert.Same(CardBack, TheCards(I).Image))
             End Sub)
    End Sub

    <Fact>
    Public Sub F2DealsEightCardsEachAndTurnsUpTrumps()
        OnUi(Sub()
                 OpenTable()
                 Dim Dealt As Integer() = Nothing
                 ' StopWhen is polled on each tick with no box open; it keeps refreshing Dealt,
                 ' and once the player is to play the driver clears GameStarted and PlayersTurn so
                 ' the job can return.
                 Dim User As New GameDriver With {.StopWhen = Function()
                                                                  Dealt = {InHand(Position.inHandP).Length, InHand(Position.inHandW).Length, InHand(Position.CardPlayed).Length}
                                                                  Return PlayersTurn
                                                              End Function}
                 ' With no game running F2 deals at once instead of asking whether to drop the
                 ' game in progress, which the second half checks.
                 GameStarted = False
                 User.Run(Sub() My.Forms.Table.NewGameToolStripMenuItem.PerformClick())
                 ' Example: if Winston leads he has already put one card down, giving {8, 7, 1};
                 ' if the player leads nothing is played yet, giving {8, 8, 0}.
                 Assert.Equal({8, 8 - Dealt(2), If(PlayingFirst = Players.Winston, 1, 0)}, Dealt)
                 Assert.NotEqual(Dealer, PlayingFirst)
                 Assert.Equal(Position.TheTrumpCard, Cards(UpCard).Where)
                 Assert.Equal(Cards(UpCard).Suit, Trumps)
                 Assert.Equal(" " & Trumps.ToString.ToUpper, My.Forms.Table.ToolStripTrumps.Text)
                 ' Only the dealer can have points here: 10 if the turned-up card is a seven,
                 ' otherwise 0.
                 Assert.Equal(If(Cards(UpCard).Rank = Ranks.Seven, 10, 0), TotalScore(Dealer))
                 ' 64 cards less 8 to each side leaves 48, the turned-up card counted among them.
                 Assert.Equal(48, NumStock)
                 Assert.All(InHand(Position.inHandP), Sub(I)
                                                          Assert.NotNull(Cards(I).CardImage)
                                                          Assert.Same(Cards(I).CardImage, TheCards(I).Image)
                                                      End Sub)

                 ' While GameStarted is True, F2 asks first; a single question answered No and an
                 ' unchanged trick count show the game carries on.
                 Dim Asking As New GameDriver With {.Question = "No"}
                 GameStarted = True
                 Dim Tricks = NumTricks
                 Asking.Run(Sub() My.Forms.Table.NewGameToolStripMenuItem.PerformClick())
                 Assert.Single(Asking.Questions)
                 Assert.Equal(Tricks, NumTricks)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClickingACardPlaysATrickThatWinstonAnswers()
        OnUi(Sub()
                 OpenTable()
                 ' By NameCards' layout, 17 is the seven of clubs and 47 the ace of hearts for the
                 ' player, and 1 the seven and 13 the ten of diamonds for Winston.
                 SetHands({17, 47}, {1, 13})
                 ' Four stock cards, the eights and nines of diamonds and clubs, allow two draws
                 ' each; SetHands put every other card out of play.
                 For Each I In {3, 5, 19, 21} : Cards(I).Where = Position.InDeck : Next
                 ' Card 33 is the seven of hearts, turned up to match the hearts trumps SetHands
                 ' set.
                 UpCard = 33 : Cards(33).Where = Position.TheTrumpCard
                 NumStock = 4 : NumTricks = 0 : NumTricksP = 0 : RoundOne = True : RoundTwo = False
                 PlayingFirst = Players.Player
                 Dim Hands As Integer() = Nothing
                 ' NextCard always gives 47, so the player leads the ace of hearts; Hands is
                 ' sampled on every poll, and the last sample, taken as NumTricks reaches 2, holds
                 ' the sizes after the first trick's draws.
                 Dim User As New GameDriver With {.NextCard = Function() 47,
                     .StopWhen = Function()
                                     Hands = {InHand(Position.inHandP).Length, InHand(Position.inHandW).Length}
                                     Return NumTricks = 2
                                 End Function}
                 My.Forms.EventsList.RTBEvents.Clear()
                 User.Run(Sub() Round1())
                 Assert.Contains("played Ace of Hearts", My.Forms.EventsList.RTBEvents.Text)
                 Assert.Contains("Winston played Seven of Diamonds", My.Forms.EventsList.RTBEvents.Text)
                 Assert.Equal(1, NumTricksP)
                 ' The trick's 10 points are the ace's; the seven of diamonds adds nothing, and
                 ' the player's trick label shows the same total.
                 Assert.Equal(10, TotalTrickScores(1))
                 Assert.Equal("10", My.Forms.Table.LblTotalTricksP.Text)
                 ' Each side played one card and drew one, so both hands are back to two and the
                 ' stock of four is down to two.
                 Assert.Equal({2, 2}, Hands)
                 Assert.Equal("Stock: 2", My.Forms.Table.LblStock.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClickingTheStockWinstonsCardsOrTheUpCardGivesAMessageInstead()
        OnUi(Sub()
                 OpenTable()
                 SetHands({17}, {1})
                 Cards(3).Where = Position.InDeck
                 UpCard = 33 : Cards(33).Where = Position.TheTrumpCard
                 NumTricks = 1 : RoundOne = True : RoundTwo = False : PlayersTurn = True
                 ' Each play tick dequeues the next card to click: a stock card, one of Winston's,
                 ' then the up card, none of them the player's.
                 Dim Tries As New Queue(Of Short)({3, 1, 33})
                 ' Once the queue is empty and no box is open, StopWhen trips and the driver
                 ' clears GameStarted, ending the loop below.
                 Dim User As New GameDriver With {.NextCard = AddressOf Tries.Dequeue, .StopWhen = Function() Tries.Count = 0}
                 User.Run(Sub()
                              ' Stands in for the game's wait for a click, pumping events only, so
                              ' every box seen comes from clicking the cards.
                              Do : Application.DoEvents() : Loop While GameStarted
                          End Sub)
                 ' The boxes arrive in click order, and Answer's default 0 closes each one with
                 ' its first button.
                 Assert.Equal({"Do not click here", "Do not click here", "No need click this card"}, User.Titles)
                 ' A refused click leaves its card where it was.
                 Assert.Equal({Position.InDeck, Position.inHandW, Position.TheTrumpCard}, {Cards(3).Where, Cards(1).Where, Cards(33).Where})
             End Sub)
    End Sub

    <Fact>
    Public Sub MeldDialogRefusesAMeldNotHeldAndScoresAMarriageInTrumps()
        OnUi(Sub()
                 OpenTable()
                 SetHands({41, 43, 1}, {})
                 PlayerMelding = True
                 ' The three clicks run in one posted call. The first opens a box, but since that
                 ' call is outside the timer's handler the ticks go on, the answer branch closes
                 ' the box, and the meld kind stays busy so Meld is not started twice.
                 Dim User As New GameDriver With {.Meld = Sub()
                                                              ClickOn(My.Forms.MeldDeclarations.CmdFourAces)
                                                              ClickOn(My.Forms.MeldDeclarations.CmdMakeMarriage)
                                                              ClickOn(My.Forms.MeldDeclarations.CmdHearts)
                                                          End Sub}
                 ' ShowDialog keeps the dialog modal as in play; the driver's ticks fire inside
                 ' its loop.
                 User.Run(Sub() My.Forms.MeldDeclarations.ShowDialog())
                 Assert.Equal({"No 4 Aces available."}, User.Titles)
                 ' The queen (41) and king (43) of hearts make a marriage in trumps, worth 40; the
                 ' seven of diamonds (1) plays no part.
                 Assert.Equal(40, TotalMeldScores(1))
                 Assert.True(Cards(41).MarriageP And Cards(43).MarriageP)
                 Assert.False(PlayerMelding)

                 ' Cancelled from the suit choice, the dialog still offers the melds when it opens again.
                 Dim Offered As Boolean = False
                 User.Meld = Sub()
                                 ClickOn(My.Forms.MeldDeclarations.CmdMakeMarriage)
                                 ClickOn(My.Forms.MeldDeclarations.CmdCancel)
                             End Sub
                 User.Run(Sub() My.Forms.MeldDeclarations.ShowDialog())
                 ' Offered is read inside Meld while the dialog is still open, before Cancel
                 ' closes it.
                 User.Meld = Sub()
                                 Offered = My.Forms.MeldDeclarations.FramDeclare.Visible
                                 ClickOn(My.Forms.MeldDeclarations.CmdCancel)
                             End Sub
                 User.Run(Sub() My.Forms.MeldDeclarations.ShowDialog())
                 Assert.True(Offered)
             End Sub)
    End Sub

    <Fact>
    Public Sub WinstonMeldsAfterATrickHeWins()
        OnUi(Sub()
                 OpenTable()
                 SetHands({}, {9, 11, 5})
                 ' Winston led 31, the ace of clubs, and the player followed with 17, the seven of
                 ' clubs, so the lead takes the trick; the player's hand and the stock are empty.
                 StartCard = 31 : SecondCard = 17 : PlayingFirst = Players.Winston : NumTricks = 3
                 ' No GameDriver runs, so WhoWonTrick must score the trick and Winston's meld
                 ' without opening a box that waits for an answer.
                 WhoWonTrick()
                 Assert.Equal(10, TotalTrickScores(2))
                 ' Queen (9) and king (11) of diamonds, a marriage outside hearts trumps, score
                 ' 20; with the ace's 10 the game score label reads 30.
                 Assert.Equal(20, TotalMeldScores(2))
                 Assert.Equal("30", My.Forms.Table.LblGameScoreW.Text)
                 Assert.True(Cards(9).MarriageW And Cards(11).MarriageW)
             End Sub)
    End Sub

    <Fact>
    Public Sub RoundOneEndsWithLastStockCardToTheWinnerAndUpCardToTheOther()
        OnUi(Sub()
                 OpenTable()
                 SetHands({47}, {1})
                 ' Card 63, the ace of spades, is the last stock card; with the up card that makes
                 ' the NumStock of 2.
                 Cards(63).Where = Position.InDeck
                 UpCard = 33 : Cards(33).Where = Position.TheTrumpCard
                 NumStock = 2 : NumTricks = 23 : RoundOne = True : RoundTwo = False : PlayingFirst = Players.Player
                 ' Answering the Round Two box also clears GameStarted, the flag the driver clears
                 ' when it stops, so the test ends at the change of round.
                 Dim User As New GameDriver With {.Answer = Function(Title)
                                                                If Title = "Round Two." Then GameStarted = False
                                                                Return 0
                                                            End Function}
                 User.Run(Sub() Round1())
                 Assert.Equal({"Won last trick", "Round Two."}, User.Titles)
                 ' The trick winner takes the last stock card and the other side the up card: 63
                 ' to the player, the seven of hearts to Winston.
                 Assert.Equal(Position.inHandP, Cards(63).Where)
                 Assert.Equal(Position.inHandW, Cards(33).Where)
                 ' 20 is the ace's 10 plus 10 for winning the last trick, which the first box
                 ' announces.
                 Assert.Equal(20, TotalTrickScores(1))
                 Assert.True(RoundTwo And Not RoundOne)
             End Sub)
    End Sub

    <Fact>
    Public Sub RoundTwoMakesThePlayerFollowSuitThenDealsANewHand()
        OnUi(Sub()
                 OpenTable()
                 ' Winston holds only 15, the ace of diamonds; of the player's 1 (seven of
                 ' diamonds) and 17 (seven of clubs), only 1 follows suit.
                 SetHands({1, 17}, {15})
                 ' Winston is to lead, so no click is made until his card is down and PlayersTurn
                 ' comes back.
                 NumTricks = 31 : RoundOne = False : RoundTwo = True : PlayingFirst = Players.Winston : PlayersTurn = False
                 Dim Tries As New Queue(Of Short)({15, 17, 1})
                 Dim Followed As Short = 0
                 Dim Dealt As Integer = 0
                 Dim User As New GameDriver With {.NextCard = AddressOf Tries.Dequeue,
                     .Answer = Function(Title)
                                   ' SecondCard is read when the losing box comes up after the
                                   ' trick, showing which card ended up as the player's.
                                   If Title.EndsWith("you are losing.") Then Followed = SecondCard
                                   Return 0
                               End Function,
                     .StopWhen = Function()
                                     Dealt = InHand(Position.inHandP).Length
                                     Return NumTricks = 1 And PlayersTurn
                                 End Function}
                 User.Run(Sub() Round2())
                 ' The first try, on the ace Winston led, brings up no box, so the first title is
                 ' the refusal of the club.
                 Assert.Equal("Must play suit", User.Titles(0))
                 Assert.EndsWith("you are losing.", User.Titles(1))
                 ' 1 shows the seven of diamonds was played: the club was refused and the led ace
                 ' was not taken as the player's card.
                 Assert.Equal(1, Followed)
                 Assert.Equal(8, Dealt)
                 ' Winston's ace takes the trick for 10; a further 10 comes only if Winston deals
                 ' the new hand and turns up a seven.
                 Assert.Equal(10 + If(Dealer = Players.Winston And Cards(UpCard).Rank = Ranks.Seven, 10, 0), TotalScore(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub ReachingTheTargetWinsAndPlayAgainDealsANewGame()
        OnUi(Sub()
                 OpenTable()
                 SetHands({}, {})
                 My.Settings.TargetScore = 1000
                 Dim Won = My.Settings.NumGamesWonP
                 ' The player's 1000 meets the 1000 target and Winston's 500 does not, so the
                 ' player wins.
                 TotalScore(1) = 1000 : TotalScore(2) = 500 : RoundTwo = True
                 Dim Dealt As Integer = 0
                 Dim User As New GameDriver With {.StopWhen = Function()
                                                                  Dealt = InHand(Position.inHandP).Length
                                                                  Return NumTricks = 1 And PlayersTurn
                                                              End Function}
                 ' Answer's default 0 takes the first button of the Congratulations box, which
                 ' goes on to a fresh deal; the driver stops at the player's first turn in it.
                 User.Run(Sub() TargetReached())
                 Assert.Equal({"Congratulations"}, User.Titles)
                 Assert.Equal(Won + 1, My.Settings.NumGamesWonP)
                 Assert.Equal(8, Dealt)
                 ' Both totals start again from 0, so their sum is only the 10 a dealer gets for
                 ' turning up a seven.
                 Assert.Equal(If(Cards(UpCard).Rank = Ranks.Seven, 10, 0), TotalScore(1) + TotalScore(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub SortTogglesBetweenSuitAndRankOrder()
        OnUi(Sub()
                 OpenTable()
                 ' 15 is the ace of diamonds and 17 the seven of clubs, so suit order and rank
                 ' order place them opposite ways round.
                 SetHands({15, 17}, {})
                 ' The caption names the sort the next click makes; setting it makes the first
                 ' click a suit sort whatever caption an earlier test left.
                 My.Forms.Table.CmdSort.Text = "Sort Suits"
                 ClickOn(My.Forms.Table.CmdSort)
                 Assert.Equal("Sort Same", My.Forms.Table.CmdSort.Text)
                 ' Diamonds come before clubs, so after the suit sort the ace sits left of the
                 ' seven.
                 Assert.True(TheCards(15).Left < TheCards(17).Left)
                 ClickOn(My.Forms.Table.CmdSort)
                 Assert.Equal("Sort Suits", My.Forms.Table.CmdSort.Text)
                 ' By rank the seven, lowest in Ranks, moves left of the ace.
                 Assert.True(TheCards(17).Left < TheCards(15).Left)
             End Sub)
    End Sub

    <Fact>
    Public Sub F3ShowsTheCardsPlayedUntilClosed()
        OnUi(Sub()
                 OpenTable()
                 Dim Shown As String = Nothing
                 Dim User As New GameDriver With {.EachTick = Sub()
                                                                 If Not My.Forms.EventsList.Visible Then Exit Sub
                                                                 Shown = My.Forms.EventsList.RTBEvents.Text
                                                                 ClickOn(My.Forms.EventsList.BtnEvents)
                                                             End Sub}
                 ' UpdateStatus writes into the events list that F3 shows, so the line can be
                 ' looked for there.
                 UpdateStatus("Winston played Ace of Spades")
                 User.Run(Sub() My.Forms.Table.ViewCardsPlayedToolStripMenuItem.PerformClick())
                 Assert.Contains("Winston played Ace of Spades", Shown)
                 Assert.False(My.Forms.EventsList.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub StatisticsShowAndEraseOnlyOnYes()
        OnUi(Sub()
                 OpenTable()
                 ' As on a first run: no saved settings, so each setting starts at its default.
                 For Each Saved In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
                     ' Only config files whose path names the test assembly are deleted, so the
                     ' game's own saved settings stay untouched.
                     If Saved.Contains("BeziqueVIII.Tests") Then IO.File.Delete(Saved)
                 Next
                 My.Settings.Reload()
                 My.Settings.NumGamesWonP = 3
                 My.Settings.NumGamesWonW = 2
                 Dim Shown As String = Nothing
                 Dim Buttons As Boolean = True
                 Dim User As New GameDriver With {.Answer = Function(Title)
                                                                Shown = My.Forms.FrmMessageBox.RTBMessage.Text
                                                                Buttons = My.Forms.FrmMessageBox.BtnTwo.Visible
                                                                ' Index 1 presses the second button of the erase
                                                                ' question, which must leave both counts alone;
                                                                ' every other box gets the first button.
                                                                Return If(Title = "Really Erase Statistics", 1, 0)
                                                            End Function}
                 User.Run(Sub() My.Forms.Table.EraseStatisticsToolStripMenuItem.PerformClick())
                 Assert.Equal({3, 2}, {My.Settings.NumGamesWonP, My.Settings.NumGamesWonW})
                 User.Run(Sub() My.Forms.Table.ShowStatisticsToolStripMenuItem.PerformClick())
                 Assert.Contains("won a total of 3 games against Winston with 2 games won", Shown)
                 ' The statistics box shows no second button, since FrmMessageBox hides the extra
                 ' buttons whenever it closes.
                 Assert.False(Buttons)
                 User.Answer = Function(Title) 0
                 User.Run(Sub() My.Forms.Table.EraseStatisticsToolStripMenuItem.PerformClick())
                 ' Reload drops the values in memory and reads back what was saved, with defaults
                 ' for anything missing, so 0, 0 and the default name show what the erase left.
                 My.Settings.Reload()
                 Assert.Equal({0, 0}, {My.Settings.NumGamesWonP, My.Settings.NumGamesWonW})
                 Assert.Equal("Player", My.Settings.PName)
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        OnUi(Sub()
                 OpenTable()
                 Dim Shown As String() = Nothing
                 Dim User As New GameDriver With {.EachTick = Sub()
                                                                 If Not My.Forms.AboutBox1.Visible Then Exit Sub
                                                                 Shown = {My.Forms.AboutBox1.LabelProductName.Text, My.Forms.AboutBox1.LabelVersion.Text}
                                                                 ClickOn(My.Forms.AboutBox1.OKButton)
                                                             End Sub}
                 User.Run(Sub() My.Forms.Table.AboutToolStripMenuItem.PerformClick())
                 ' AboutBox1_Load fills both labels, the second as Version followed by the
                 ' assembly's four-part version.
                 Assert.Equal({"BeziqueVIII", "Version 1.0.0.0"}, Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub LeavingTheTableAsksAndNoKeepsPlaying()
        OnUi(Sub()
                 OpenTable()
                 ' Question No answers the standard message box that leaving the table opens, and
                 ' Questions records its caption.
                 Dim User As New GameDriver With {.Question = "No"}
                 User.Run(Sub() My.Forms.Table.ExitToolStripMenuItem.PerformClick())
                 Assert.Equal({"Confirm closure"}, User.Questions)
                 Assert.True(My.Forms.Table.Visible)
             End Sub)
    End Sub
End Class
