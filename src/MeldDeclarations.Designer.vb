<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeldDeclarations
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
        Me.components = New System.ComponentModel.Container()
        Me.FramDeclare = New System.Windows.Forms.GroupBox()
        Me.CmdMakeMarriage = New System.Windows.Forms.Label()
        Me.CmdDix = New System.Windows.Forms.Label()
        Me.CmdFourJacks = New System.Windows.Forms.Label()
        Me.CmdFourQueens = New System.Windows.Forms.Label()
        Me.CmdFourKings = New System.Windows.Forms.Label()
        Me.CmdFourAces = New System.Windows.Forms.Label()
        Me.CmdSequence = New System.Windows.Forms.Label()
        Me.CmdBezique = New System.Windows.Forms.Label()
        Me.CmdDBezique = New System.Windows.Forms.Label()
        Me.FramMarriage = New System.Windows.Forms.GroupBox()
        Me.CmdSpades = New System.Windows.Forms.Label()
        Me.CmdHearts = New System.Windows.Forms.Label()
        Me.CmdClubs = New System.Windows.Forms.Label()
        Me.CmdDiamonds = New System.Windows.Forms.Label()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FramDeclare.SuspendLayout()
        Me.FramMarriage.SuspendLayout()
        Me.SuspendLayout()
        '
        'FramDeclare
        '
        Me.FramDeclare.BackColor = System.Drawing.Color.Goldenrod
        Me.FramDeclare.Controls.Add(Me.CmdMakeMarriage)
        Me.FramDeclare.Controls.Add(Me.CmdDix)
        Me.FramDeclare.Controls.Add(Me.CmdFourJacks)
        Me.FramDeclare.Controls.Add(Me.CmdFourQueens)
        Me.FramDeclare.Controls.Add(Me.CmdFourKings)
        Me.FramDeclare.Controls.Add(Me.CmdFourAces)
        Me.FramDeclare.Controls.Add(Me.CmdSequence)
        Me.FramDeclare.Controls.Add(Me.CmdBezique)
        Me.FramDeclare.Controls.Add(Me.CmdDBezique)
        Me.FramDeclare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FramDeclare.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramDeclare.Location = New System.Drawing.Point(0, 12)
        Me.FramDeclare.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.FramDeclare.Name = "FramDeclare"
        Me.FramDeclare.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.FramDeclare.Size = New System.Drawing.Size(397, 125)
        Me.FramDeclare.TabIndex = 31
        Me.FramDeclare.TabStop = False
        Me.FramDeclare.Text = "Click Meld to Make"
        '
        'CmdMakeMarriage
        '
        Me.CmdMakeMarriage.BackColor = System.Drawing.Color.Wheat
        Me.CmdMakeMarriage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdMakeMarriage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdMakeMarriage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMakeMarriage.Location = New System.Drawing.Point(7, 90)
        Me.CmdMakeMarriage.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdMakeMarriage.Name = "CmdMakeMarriage"
        Me.CmdMakeMarriage.Size = New System.Drawing.Size(117, 19)
        Me.CmdMakeMarriage.TabIndex = 8
        Me.CmdMakeMarriage.Text = "Make Marriage"
        Me.CmdMakeMarriage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdMakeMarriage, "Click here to make a marriage of K,Q same suit")
        '
        'CmdDix
        '
        Me.CmdDix.BackColor = System.Drawing.Color.Wheat
        Me.CmdDix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdDix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDix.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDix.Location = New System.Drawing.Point(268, 90)
        Me.CmdDix.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdDix.Name = "CmdDix"
        Me.CmdDix.Size = New System.Drawing.Size(112, 19)
        Me.CmdDix.TabIndex = 7
        Me.CmdDix.Text = "Di&x 7 Trumps"
        Me.CmdDix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdDix, "Click here to swap or meld the 7 of Trumps")
        '
        'CmdFourJacks
        '
        Me.CmdFourJacks.BackColor = System.Drawing.Color.Wheat
        Me.CmdFourJacks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdFourJacks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFourJacks.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFourJacks.Location = New System.Drawing.Point(270, 59)
        Me.CmdFourJacks.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdFourJacks.Name = "CmdFourJacks"
        Me.CmdFourJacks.Size = New System.Drawing.Size(109, 19)
        Me.CmdFourJacks.TabIndex = 6
        Me.CmdFourJacks.Text = "Four Jacks"
        Me.CmdFourJacks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdFourJacks, "Click here if you have any four Jacks")
        '
        'CmdFourQueens
        '
        Me.CmdFourQueens.BackColor = System.Drawing.Color.Wheat
        Me.CmdFourQueens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdFourQueens.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFourQueens.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFourQueens.Location = New System.Drawing.Point(143, 59)
        Me.CmdFourQueens.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdFourQueens.Name = "CmdFourQueens"
        Me.CmdFourQueens.Size = New System.Drawing.Size(112, 19)
        Me.CmdFourQueens.TabIndex = 5
        Me.CmdFourQueens.Text = "Four Queens"
        Me.CmdFourQueens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdFourQueens, "Click here if you have any four Queens")
        '
        'CmdFourKings
        '
        Me.CmdFourKings.BackColor = System.Drawing.Color.Wheat
        Me.CmdFourKings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdFourKings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFourKings.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFourKings.Location = New System.Drawing.Point(7, 59)
        Me.CmdFourKings.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdFourKings.Name = "CmdFourKings"
        Me.CmdFourKings.Size = New System.Drawing.Size(122, 19)
        Me.CmdFourKings.TabIndex = 4
        Me.CmdFourKings.Text = "Four Kings"
        Me.CmdFourKings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdFourKings, "Click here if you have any four Kings")
        '
        'CmdFourAces
        '
        Me.CmdFourAces.BackColor = System.Drawing.Color.Wheat
        Me.CmdFourAces.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdFourAces.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFourAces.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFourAces.Location = New System.Drawing.Point(267, 26)
        Me.CmdFourAces.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdFourAces.Name = "CmdFourAces"
        Me.CmdFourAces.Size = New System.Drawing.Size(112, 19)
        Me.CmdFourAces.TabIndex = 3
        Me.CmdFourAces.Text = "Four Aces"
        Me.CmdFourAces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdFourAces, "Click here if you have any four Aces")
        '
        'CmdSequence
        '
        Me.CmdSequence.BackColor = System.Drawing.Color.Wheat
        Me.CmdSequence.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdSequence.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSequence.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSequence.Location = New System.Drawing.Point(139, 26)
        Me.CmdSequence.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdSequence.Name = "CmdSequence"
        Me.CmdSequence.Size = New System.Drawing.Size(122, 19)
        Me.CmdSequence.TabIndex = 2
        Me.CmdSequence.Text = "Run in Trumps"
        Me.CmdSequence.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdSequence, "Click here if you have the A,10,K,Q,J of Trumps")
        '
        'CmdBezique
        '
        Me.CmdBezique.BackColor = System.Drawing.Color.Wheat
        Me.CmdBezique.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdBezique.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBezique.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdBezique.Location = New System.Drawing.Point(143, 90)
        Me.CmdBezique.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdBezique.Name = "CmdBezique"
        Me.CmdBezique.Size = New System.Drawing.Size(118, 19)
        Me.CmdBezique.TabIndex = 1
        Me.CmdBezique.Text = "Single Bezique"
        Me.CmdBezique.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdBezique, "Click here if you have one JD and one QS")
        '
        'CmdDBezique
        '
        Me.CmdDBezique.BackColor = System.Drawing.Color.Wheat
        Me.CmdDBezique.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdDBezique.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDBezique.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDBezique.Location = New System.Drawing.Point(7, 26)
        Me.CmdDBezique.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdDBezique.Name = "CmdDBezique"
        Me.CmdDBezique.Size = New System.Drawing.Size(122, 19)
        Me.CmdDBezique.TabIndex = 0
        Me.CmdDBezique.Text = "Double Bezique"
        Me.CmdDBezique.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdDBezique, "Click here if you have JD and Two QS")
        '
        'FramMarriage
        '
        Me.FramMarriage.BackColor = System.Drawing.Color.Goldenrod
        Me.FramMarriage.Controls.Add(Me.CmdSpades)
        Me.FramMarriage.Controls.Add(Me.CmdHearts)
        Me.FramMarriage.Controls.Add(Me.CmdClubs)
        Me.FramMarriage.Controls.Add(Me.CmdDiamonds)
        Me.FramMarriage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FramMarriage.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramMarriage.Location = New System.Drawing.Point(87, 143)
        Me.FramMarriage.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.FramMarriage.Name = "FramMarriage"
        Me.FramMarriage.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.FramMarriage.Size = New System.Drawing.Size(203, 74)
        Me.FramMarriage.TabIndex = 32
        Me.FramMarriage.TabStop = False
        Me.FramMarriage.Text = "Select Suit of Marriage"
        Me.FramMarriage.Visible = False
        '
        'CmdSpades
        '
        Me.CmdSpades.BackColor = System.Drawing.Color.Wheat
        Me.CmdSpades.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdSpades.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSpades.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSpades.Location = New System.Drawing.Point(115, 45)
        Me.CmdSpades.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdSpades.Name = "CmdSpades"
        Me.CmdSpades.Size = New System.Drawing.Size(75, 19)
        Me.CmdSpades.TabIndex = 3
        Me.CmdSpades.Text = "Spades"
        Me.CmdSpades.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdSpades, "Click here to make a marriage in Spades")
        '
        'CmdHearts
        '
        Me.CmdHearts.BackColor = System.Drawing.Color.Wheat
        Me.CmdHearts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdHearts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdHearts.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHearts.Location = New System.Drawing.Point(11, 45)
        Me.CmdHearts.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdHearts.Name = "CmdHearts"
        Me.CmdHearts.Size = New System.Drawing.Size(94, 19)
        Me.CmdHearts.TabIndex = 2
        Me.CmdHearts.Text = "Hearts"
        Me.CmdHearts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdHearts, "Click here to make a marriage in Hearts")
        '
        'CmdClubs
        '
        Me.CmdClubs.BackColor = System.Drawing.Color.Wheat
        Me.CmdClubs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdClubs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdClubs.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClubs.Location = New System.Drawing.Point(115, 18)
        Me.CmdClubs.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdClubs.Name = "CmdClubs"
        Me.CmdClubs.Size = New System.Drawing.Size(75, 19)
        Me.CmdClubs.TabIndex = 1
        Me.CmdClubs.Text = "Clubs"
        Me.CmdClubs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdClubs, "Click here to make a marriage in Clubs")
        '
        'CmdDiamonds
        '
        Me.CmdDiamonds.BackColor = System.Drawing.Color.Wheat
        Me.CmdDiamonds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdDiamonds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDiamonds.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDiamonds.Location = New System.Drawing.Point(11, 18)
        Me.CmdDiamonds.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.CmdDiamonds.Name = "CmdDiamonds"
        Me.CmdDiamonds.Size = New System.Drawing.Size(94, 19)
        Me.CmdDiamonds.TabIndex = 0
        Me.CmdDiamonds.Text = "Diamonds"
        Me.CmdDiamonds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.CmdDiamonds, "Click here to make a marriage in Diamonds")
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmdCancel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.Location = New System.Drawing.Point(98, 233)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(185, 22)
        Me.CmdCancel.TabIndex = 33
        Me.CmdCancel.Text = "Ca&ncel and Take Card"
        Me.ToolTip1.SetToolTip(Me.CmdCancel, "Click here to cancel Melding and just take a card")
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        '
        'MeldDeclarations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Goldenrod
        Me.ClientSize = New System.Drawing.Size(390, 267)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.FramMarriage)
        Me.Controls.Add(Me.FramDeclare)
        Me.Name = "MeldDeclarations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meld Declaration - Push here with mouse to move around"
        Me.ToolTip1.SetToolTip(Me, "Make a Meld if you wish or can")
        Me.FramDeclare.ResumeLayout(False)
        Me.FramMarriage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FramDeclare As System.Windows.Forms.GroupBox
    Friend WithEvents CmdMakeMarriage As System.Windows.Forms.Label
    Friend WithEvents CmdDix As System.Windows.Forms.Label
    Friend WithEvents CmdFourJacks As System.Windows.Forms.Label
    Friend WithEvents CmdFourQueens As System.Windows.Forms.Label
    Friend WithEvents CmdFourKings As System.Windows.Forms.Label
    Friend WithEvents CmdFourAces As System.Windows.Forms.Label
    Friend WithEvents CmdSequence As System.Windows.Forms.Label
    Friend WithEvents CmdBezique As System.Windows.Forms.Label
    Friend WithEvents CmdDBezique As System.Windows.Forms.Label
    Friend WithEvents FramMarriage As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSpades As System.Windows.Forms.Label
    Friend WithEvents CmdHearts As System.Windows.Forms.Label
    Friend WithEvents CmdClubs As System.Windows.Forms.Label
    Friend WithEvents CmdDiamonds As System.Windows.Forms.Label
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
