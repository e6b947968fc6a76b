<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RTBHelp = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RTBHelp
        '
        Me.RTBHelp.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.RTBHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTBHelp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBHelp.Name = "RTBHelp"
        Me.RTBHelp.ReadOnly = True
        Me.RTBHelp.TabIndex = 0
        Me.RTBHelp.Text = "Bezique for two: you against Winston, with 64 cards (two packs of seven to ace)." & vbLf & vbLf & _
            "Cards rank Ace, Ten, King, Queen, Jack, Nine, Eight, Seven. Each side gets 8 cards and the next card is " & _
            "turned up: its suit is trumps, and a turned-up Seven scores 10 for the dealer. The non-dealer leads." & vbLf & vbLf & _
            "Round One (tricks 1 to 24): play any card. The higher card of the suit led wins, a trump beats any other " & _
            "suit, and the leader wins a tie or a reply of another plain suit. Each Ace and Ten in a trick scores 10. " & _
            "After each trick the winner, then the other side, draws from the stock. The last trick scores 10 and its " & _
            "winner takes the last stock card; the other side takes the up card." & vbLf & vbLf & _
            "Melds: after each trick you win, make a meld or click 'Cancel and Take Card'. Dix (Seven of trumps, " & _
            "swapped for the up card) 10; Marriage (King and Queen of a suit) 20, in trumps 40; four Jacks 40, four " & _
            "Queens 60, four Kings 80, four Aces 100; Sequence (Ace, Ten, King, Queen, Jack of trumps) 250; Bezique " & _
            "(Queen of Spades and Jack of Diamonds) 40; Double Bezique 500." & vbLf & vbLf & _
            "Round Two (tricks 25 to 32): there is no stock, and you must follow the suit led when you can." & vbLf & vbLf & _
            "The first side to reach the target score (1000) in Round Two wins the game. When both pass it, the " & _
            "target rises by 250." & vbLf & vbLf & _
            "F2 deals a new game, F3 shows the cards played, and Sort orders your hand by suit or by rank."
        '
        'Help1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 460)
        Me.Controls.Add(Me.RTBHelp)
        Me.Name = "Help1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "How to play Bezique"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTBHelp As System.Windows.Forms.RichTextBox
End Class
