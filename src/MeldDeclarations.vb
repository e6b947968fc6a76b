''' <summary>
''' Dialog through which the human player declares a meld. Each button calls a check that returns
''' True when the meld was made; on True the dialog closes and the shared PlayerMelding flag is
''' cleared so play can go on. On False the player gets a message box, and the dialog stays open on
''' the meld list so they can pick another meld or cancel. Two frames share the form: FramDeclare
''' lists the melds, and FramMarriage, reached from the marriage button, holds the four suit
''' choices.
''' </summary>
Public Class MeldDeclarations

    ''' <summary>
    ''' MeldDixP is passed True and reports whether the Seven was swapped or melded. Only success
    ''' closes the dialog, and PlayerMelding stays as it was on failure, so the player is still in
    ''' the meld step.
    ''' </summary>
    Private Sub CmdDix_Click(sender As System.Object, e As System.EventArgs) Handles CmdDix.Click
        If MeldDixP(True) Then
            Me.Close()
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            ' MBox's return value goes into the shared Result. The dialog stays open for another
            ' try, because Me.Close is not reached on this path.
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a Seven to swap or meld. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Seven available.")
        End If
    End Sub


    Private Sub CmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancel.Click
        ' Both frames are reset so this instance goes back to the meld list when shown again.
        FramMarriage.Visible = False
        FramDeclare.Visible = True
        ' Clearing PlayerMelding here ends the meld step with no meld made, which matches the
        ' 'Cancel and Take Card' advice given in each failure message.
        PlayerMelding = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' This swaps the visible frame instead of opening another form. The suit buttons are what test
    ''' and make the marriage, and each of them switches back to FramDeclare whether it succeeds or
    ''' not.
    ''' </summary>
    Private Sub CmdMakeMarriage_Click(sender As System.Object, e As System.EventArgs) Handles CmdMakeMarriage.Click
        FramDeclare.Visible = False
        FramMarriage.Visible = True
        FramMarriage.BringToFront()
    End Sub
    Private Sub CmdDiamonds_Click(sender As System.Object, e As System.EventArgs) Handles CmdDiamonds.Click
        ' The four suit handlers differ only in the Suits value passed and the message text. On
        ' failure the frames are switched back, so the player returns to the full meld list rather
        ' than staying on the suit choice.
        If MakeMarriageP(Suits.Diamonds) Then
            Me.Close()
            FramMarriage.Visible = False
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a Marriage in Diamonds. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Marriage Diamonds.")
            FramMarriage.Visible = False
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdClubs_Click(sender As System.Object, e As System.EventArgs) Handles CmdClubs.Click
        If MakeMarriageP(Suits.Clubs) Then
            Me.Close()
            FramMarriage.Visible = False
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a Marriage in Clubs. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Marriage Clubs.")
            FramMarriage.Visible = False
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdHearts_Click(sender As System.Object, e As System.EventArgs) Handles CmdHearts.Click
        If MakeMarriageP(Suits.Hearts) Then
            Me.Close()
            FramMarriage.Visible = False
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a Marriage in Hearts. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Marriage Hearts.")
            FramMarriage.Visible = False
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdSpades_Click(sender As System.Object, e As System.EventArgs) Handles CmdSpades.Click
        If MakeMarriageP(Suits.Spades) Then
            Me.Close()
            FramMarriage.Visible = False
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a marriage in Spades. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Marriage Spades.")
            FramMarriage.Visible = False
            FramDeclare.Visible = True
        End If
    End Sub
    Private Sub CmdFourQueens_Click(sender As System.Object, e As System.EventArgs) Handles CmdFourQueens.Click
        ' HasFourP takes the rank to look for. The four-of-a-kind handlers differ only in that
        ' rank and in their message wording; success closes the dialog and ends melding.
        If HasFourP(Ranks.Queen) Then
            Me.Close()
            FramDeclare.Visible = True
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have 4 Queens. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No 4 Queens available.")
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdFourKings_Click(sender As System.Object, e As System.EventArgs) Handles CmdFourKings.Click
        If HasFourP(Ranks.King) Then
            FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have 4 Kings. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No 4 Kingss available.")
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdFourAces_Click(sender As System.Object, e As System.EventArgs) Handles CmdFourAces.Click
        If HasFourP(Ranks.Ace) Then
            FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have 4 Aces. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No 4 Aces available.")
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdFourJacks_Click(sender As System.Object, e As System.EventArgs) Handles CmdFourJacks.Click
        If HasFourP(Ranks.Jack) Then
            FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have 4 Jacks. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No 4 Jacks available.")
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdDBezique_Click(sender As System.Object, e As System.EventArgs) Handles CmdDBezique.Click
        ' The Double Bezique, Sequence and Single Bezique checks take no argument, so the called
        ' functions decide on their own which cards qualify.
        If MakeDoubleBZP() Then
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have a Double Bezique. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Double Bezique available.")
            ' Showing FramDeclare again after a failed check keeps the meld list in view for the
            ' next choice.
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdSequence_Click(sender As System.Object, e As System.EventArgs) Handles CmdSequence.Click
        ' Going by its failure message, MakeRunP checks for a sequence in trumps. On success the
        ' dialog closes and melding ends, as with the other melds.
        If MakeRunP() Then
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have Sequence in Trumps. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Sequence available.")
            FramDeclare.Visible = True
        End If
    End Sub

    Private Sub CmdBezique_Click(sender As System.Object, e As System.EventArgs) Handles CmdBezique.Click
        ' Single Bezique follows the same pattern: close and clear PlayerMelding on True, or show
        ' the message and the meld list on False.
        If MakeSingleBZP() Then
            Me.Close()
            PlayerMelding = False
        Else
            Result = MBox(My.Settings.PName & " sorry, you do not seem to have Single Bezique. Please try again or click 'Cancel and Take Card'", "Oops", "", "", 2, "No Single Bezique available.")
            FramDeclare.Visible = True
        End If
    End Sub

End Class
