' Runs the main card table form: it paints a green gradient background, loads and applies
' settings, lays out the 64-card stock as picture boxes, and turns clicks on those pictures into
' trick play. Cards(i) holds each card's position, suit and so on, and TheCards(i) holds its
' picture box. The Tag on each picture box joins the two. Clicks are accepted only while
' PlayersTurn and GameStarted are both True. The RoundOne and RoundTwo flags pick which play rules
' card_Click applies. Table_Load has to run SortPlacePack before any card can be clicked, because
' that is where the click handlers are attached.
Imports System.Drawing.Drawing2D

Public Class Table
    ''' <summary>
    ''' The gradient vector runs from (0,0) to (Width,23), so the colour changes mostly across the
    ''' width with a slight tilt. The brush is disposed right after the fill because it holds a GDI+
    ''' resource on every repaint.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As _
                     System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim fadebrush As LinearGradientBrush

        fadebrush = New LinearGradientBrush(New _
                    Point(0, 0), New Point(Me.Width, 23), Color.LimeGreen, Color.DarkGreen)
        g.FillRectangle(fadebrush, Me.ClientRectangle)
        fadebrush.Dispose()
    End Sub


    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' There are only Yes and No buttons, so one branch always runs. Yes saves the settings and
    ''' ends the whole process. No cancels the close so the form stays open.
    ''' </summary>
    Private Sub Table_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim mResult As MsgBoxResult = MsgBox(My.Settings.PName & " do you really wish to close the whole program?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm closure")
        If mResult = MsgBoxResult.Yes Then
            My.Settings.Save()
            Dispose()
            Application.Exit()
            End
        ElseIf mResult = MsgBoxResult.No Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosing, which asks for confirmation once.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The card data must be named, pictured and shuffled before SortPlacePack builds the stock.
    ''' Speed, Animation and Sound are set to 250, True and True and saved on every load, so the
    ''' Options radio buttons below end up on medium, all sounds and animation on.
    ''' </summary>
    Private Sub Table_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NameCards()
        GetThePicCard()
        PlayShuffle()
        LblPlayer.Text = My.Settings.PName
        LblPScores.Text = My.Settings.PName
        ToolStripTrumps.Image = My.Resources.NT
        My.Settings.Speed = 250
        My.Settings.Animation = True
        My.Settings.Sound = True
        My.Settings.Save()
        SortingSuits = True

        If My.Settings.Registered = True Then
            Me.Text = "Registered copy of Bezique."
        Else
            Me.Text = "Un-Registered copy of Bezique."
        End If
        ToolStripTarget.Text = "Target: " & My.Settings.TargetScore
        LblPlayer.Text = My.Settings.PName
        LblPScores.Text = My.Settings.PName
        ToolStripGenInfo.Text = My.Settings.PName & " welcome to Bezique. Press F2 or us menu to deal cards."

        ' A TheCardBack value outside 1 to 6 leaves CardBack unchanged.
        If My.Settings.TheCardBack = 1 Then CardBack = My.Resources.Back1
        If My.Settings.TheCardBack = 2 Then CardBack = My.Resources.Back2
        If My.Settings.TheCardBack = 3 Then CardBack = My.Resources.Back3
        If My.Settings.TheCardBack = 4 Then CardBack = My.Resources.Back4
        If My.Settings.TheCardBack = 5 Then CardBack = My.Resources.Back5
        If My.Settings.TheCardBack = 6 Then CardBack = My.Resources.Back6

        If My.Settings.Sound = False Then
            Options.RadioButtonNoSound.Checked = True
        Else
            Options.RadioButtonAllSounds.Checked = True
        End If

        If My.Settings.Animation = False Then
            Options.RadioButtonAniOff.Checked = True
        Else
            Options.RadiobuttonAniOn.Checked = True
        End If

        If My.Settings.Speed = 250 Then Options.RadioButtonMedium.Checked = True

        If My.Settings.Speed = 500 Then Options.RadioButtonSlow.Checked = True

        If My.Settings.Speed = 50 Then Options.RadioButtonFast.Checked = True
        DelayMS = My.Settings.Speed

        Dummy.Image = CardBack
        Dummy.Update()

        SortPlacePack()
        Randomize()
        ' Rnd gives a value in [0,1), so the sum lies in [1,2). CInt rounds to the nearest
        ' integer, so 1.3 gives 1 and 1.7 gives 2, which picks Dealer 1 or 2.
        Dealer = CInt(Rnd(1) + 1)

    End Sub
    ''' <summary>
    ''' Builds one 72x96 picture box per card, marks every card as in the deck, and shows them all
    ''' face down as a stack offset diagonally.
    ''' </summary>
    Sub SortPlacePack()
        Dim x As Short
        Dim y As Short = 350
        x = 400

        For iC = 1 To 64
            Card = New PictureBox

            With Cards(iC)
                .Where = Position.InDeck
            End With


            With Card
                .Location = New Point(x, y)
            End With


            ' A Short rounds, so 400 - 0.75 = 399.25 becomes 399. Both x and y drop by one pixel
            ' per card. The stack runs from (400, 350) for card 1 to (337, 287) for card 64.
            x -= 0.75
            y -= 0.75

            Card.Image = CardBack

            Card.Size = New Size(72, 96)
            ' card_Click reads this Tag to find the card's entry in Cards.
            Card.Tag = iC
            ' Setting the parent puts the picture box on the form so it is visible and can receive
            ' clicks.
            Card.Parent = Me

            AddHandler Card.Click, AddressOf card_Click

            TheCards(iC) = Card
        Next

    End Sub
    ''' <summary>
    ''' Rejects clicks on the stock, on the opponent's hand, and on the up card (except when
    ''' NumTricks is 12) with an explanatory box. It then plays a card from the player's own hand as
    ''' either the lead or the reply.
    ''' </summary>
    Private Sub card_Click(sender As Object, e As EventArgs)

        If Not (PlayersTurn = True) Or Not (GameStarted = True) Then Exit Sub
        ' The Tag set in SortPlacePack is the index into Cards.
        Dim clickIndex As Short = sender.Tag
        If Cards(clickIndex).Where = Position.InDeck Then
            Result = MBox(My.Settings.PName & " this is the Stock and a card will be delivered automatically to you after each trick.", "Right", "", "", 2, "Do not click here")
            Exit Sub
        End If

        If Cards(clickIndex).Where = Position.inHandW Then
            Result = MBox(My.Settings.PName & " your really should not try to look at Winston's cards you know.", "TutTuT", "", "", 2, "Do not click here")
            Exit Sub
        End If

        If Cards(clickIndex).Where = Position.TheTrumpCard And NumTricks <> 12 Then
            Result = MBox(My.Settings.PName & " this is the UpCard and the suit is Trumps and it may be swapped at Melding time.", "Right", "", "", 2, "No need click this card")
            Exit Sub
        End If

        If PlayersTurn = False Then Exit Sub

        ' In round two, a card led by the player can be anything. A reply must follow the led suit
        ' whenever HasSuitLed reports that the hand holds that suit.
        If RoundTwo = True Then
            If PlayingFirst = Players.Player And Cards(clickIndex).Where = Position.inHandP Then
                StartCard = clickIndex
                StartSuit = Cards(StartCard).Suit

                Cards(StartCard).Where = Position.CardPlayed
                PauseIt()

                PlayersTurn = False
                PlayCardP(StartCard)

                WhichSortP()
            ElseIf Cards(clickIndex).Where = Position.inHandP Then
                If HasSuitLed(Players.Player) = True Then


                    ' This rejects an off-suit reply while the suit is held. The second HasSuitLed
                    ' test below then plays only a matching card.
                    If Cards(clickIndex).Suit <> Cards(StartCard).Suit Then

                        Result = MBox(My.Settings.PName & " you have a card of the same suit and must play it.", "Right", "", "", 2, "Must play suit")

                        Exit Sub
                    End If
                End If
                If HasSuitLed(Players.Player) = True Then
                    If Cards(clickIndex).Suit = Cards(StartCard).Suit Then
                        SecondCard = clickIndex
                        SecondSuit = Cards(SecondCard).Suit

                        Cards(SecondCard).Where = Position.CardPlayed
                        PauseIt()

                        PlayersTurn = False
                        PlayCardP(SecondCard)

                        WhichSortP()

                    End If
                Else
                    SecondCard = clickIndex
                    SecondSuit = Cards(SecondCard).Suit

                    Cards(SecondCard).Where = Position.CardPlayed
                    PauseIt()

                    PlayersTurn = False
                    PlayCardP(SecondCard)

                    WhichSortP()

                End If
            End If
        End If

        ' After a round-two play, PlayersTurn is False, so this block cannot play a second card on
        ' the same click. In round one there is no follow-suit rule.
        If RoundOne = True And PlayersTurn = True Then
            If Cards(clickIndex).Where = Position.inHandP Then
                ' The card is stored as StartCard when the player leads and as SecondCard when
                ' replying, so the trick logic can compare the two cards.
                If PlayingFirst = Players.Player Then
                    StartCard = clickIndex
                    StartSuit = Cards(StartCard).Suit
                    Cards(StartCard).Where = Position.CardPlayed
                    PauseIt()
                Else
                    SecondCard = clickIndex
                    SecondSuit = Cards(SecondCard).Suit
                    Cards(SecondCard).Where = Position.CardPlayed
                    PauseIt()
                End If

                PlayersTurn = False
                PlayCardP(clickIndex)
                WhichSortP()
            End If
        End If
    End Sub


    Private Sub NewGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGameToolStripMenuItem.Click
        ' When a game is in progress, the user must confirm first, and answering No leaves the
        ' game untouched. With no game running, the reset goes ahead without a prompt.
        If GameStarted = True Then
            If MessageBox.Show("You are in the middle of a game. Really start a new one?", "Really start New Game?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                GameStarted = False
                ToolStripTarget.Text = "Target Score:- " & My.Settings.TargetScore
                ClearItAll()
            Else
                Exit Sub
            End If
        End If

        GameStarted = False
        ToolStripTarget.Text = "Target Score:- " & My.Settings.TargetScore

        ClearItAll()
        ' DelayMS is reloaded so that a speed chosen in Options takes effect in the new game.
        DelayMS = My.Settings.Speed
    End Sub

    Private Sub ViewCardsPlayedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewCardsPlayedToolStripMenuItem.Click
        EventsList.ShowDialog()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click

        Options.ShowDialog()
    End Sub

    Private Sub ShowStatisticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowStatisticsToolStripMenuItem.Click
        Result = MBox(My.Settings.PName & " you have won a total of " & My.Settings.NumGamesWonP & " games against Winston with " & My.Settings.NumGamesWonW & " games won. ", "Right", "", "", 2, "Games won and lost statistics.")
    End Sub

    Private Sub EraseStatisticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EraseStatisticsToolStripMenuItem.Click
        Result = MBox(My.Settings.PName & " do you really wish to put details of games won and lost back to zero?", "Yes", "Oops No", "", 2, "Really Erase Statistics")
        ' The win counters are zeroed and saved only when Message is 0.
        If Message = 0 Then
            My.Settings.NumGamesWonP = 0
            My.Settings.NumGamesWonW = 0
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' The button text serves both as the label and as the current mode. Each click applies the
    ''' sort that is named and then switches the label to the other one. Any other text does
    ''' nothing.
    ''' </summary>
    Private Sub CmdSort_Click(sender As Object, e As EventArgs) Handles CmdSort.Click
        If CmdSort.Text = "Sort Suits" Then
            SortPSuits()
            CmdSort.Text = "Sort Same"
        Else
            If CmdSort.Text = "Sort Same" Then
                SortPSame()
                CmdSort.Text = "Sort Suits"

            End If
        End If
    End Sub
End Class
