<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table))
    Me.LblPlayer = New System.Windows.Forms.Label()
    Me.GroupBoxTricks = New System.Windows.Forms.GroupBox()
    Me.LblLastMeldW = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.LblGameScoreW = New System.Windows.Forms.Label()
    Me.LblTotalMeldsW = New System.Windows.Forms.Label()
    Me.LblTotTricksW = New System.Windows.Forms.Label()
    Me.LblLastTrickW = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.LblLastMeldP = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.LblGameScoreP = New System.Windows.Forms.Label()
    Me.LblTotalMeldsP = New System.Windows.Forms.Label()
    Me.LblTotalTricksP = New System.Windows.Forms.Label()
    Me.LblLastTrickP = New System.Windows.Forms.Label()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.LblPScores = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.PlayF2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.GameStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ShowStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.EraseStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ViewCardsPlayedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripTrumps = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripTarget = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripGenInfo = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripRoundNo = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripTricksPlayed = New System.Windows.Forms.ToolStripStatusLabel()
    Me.Dummy = New System.Windows.Forms.PictureBox()
    Me.LblWinston = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.LblStock = New System.Windows.Forms.Label()
    Me.CmdSort = New System.Windows.Forms.Button()
    Me.GroupBoxTricks.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MenuStrip1.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    CType(Me.Dummy, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'LblPlayer
    '
    Me.LblPlayer.AutoSize = True
    Me.LblPlayer.BackColor = System.Drawing.Color.LightBlue
    Me.LblPlayer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblPlayer.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblPlayer.ForeColor = System.Drawing.Color.Black
    Me.LblPlayer.Location = New System.Drawing.Point(43, 528)
    Me.LblPlayer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblPlayer.Name = "LblPlayer"
    Me.LblPlayer.Size = New System.Drawing.Size(53, 16)
    Me.LblPlayer.TabIndex = 116
    Me.LblPlayer.Text = "Player"
    '
    'GroupBoxTricks
    '
    Me.GroupBoxTricks.BackColor = System.Drawing.Color.AliceBlue
    Me.GroupBoxTricks.Controls.Add(Me.LblLastMeldW)
    Me.GroupBoxTricks.Controls.Add(Me.Label18)
    Me.GroupBoxTricks.Controls.Add(Me.LblGameScoreW)
    Me.GroupBoxTricks.Controls.Add(Me.LblTotalMeldsW)
    Me.GroupBoxTricks.Controls.Add(Me.LblTotTricksW)
    Me.GroupBoxTricks.Controls.Add(Me.LblLastTrickW)
    Me.GroupBoxTricks.Controls.Add(Me.Label6)
    Me.GroupBoxTricks.Controls.Add(Me.Label5)
    Me.GroupBoxTricks.Controls.Add(Me.Label4)
    Me.GroupBoxTricks.Controls.Add(Me.Label3)
    Me.GroupBoxTricks.Controls.Add(Me.Label2)
    Me.GroupBoxTricks.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBoxTricks.ForeColor = System.Drawing.Color.Black
    Me.GroupBoxTricks.Location = New System.Drawing.Point(646, 212)
    Me.GroupBoxTricks.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GroupBoxTricks.Name = "GroupBoxTricks"
    Me.GroupBoxTricks.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GroupBoxTricks.Size = New System.Drawing.Size(138, 176)
    Me.GroupBoxTricks.TabIndex = 117
    Me.GroupBoxTricks.TabStop = False
    Me.GroupBoxTricks.Text = "Current Scores"
    '
    'LblLastMeldW
    '
    Me.LblLastMeldW.BackColor = System.Drawing.Color.MidnightBlue
    Me.LblLastMeldW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblLastMeldW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblLastMeldW.ForeColor = System.Drawing.Color.Yellow
    Me.LblLastMeldW.Location = New System.Drawing.Point(75, 93)
    Me.LblLastMeldW.Name = "LblLastMeldW"
    Me.LblLastMeldW.Size = New System.Drawing.Size(38, 16)
    Me.LblLastMeldW.TabIndex = 15
    Me.LblLastMeldW.Text = "0"
    Me.LblLastMeldW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.ForeColor = System.Drawing.Color.Black
    Me.Label18.Location = New System.Drawing.Point(12, 93)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(65, 15)
    Me.Label18.TabIndex = 14
    Me.Label18.Text = "Last Meld:"
    '
    'LblGameScoreW
    '
    Me.LblGameScoreW.BackColor = System.Drawing.Color.Navy
    Me.LblGameScoreW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblGameScoreW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblGameScoreW.ForeColor = System.Drawing.Color.Yellow
    Me.LblGameScoreW.Location = New System.Drawing.Point(75, 147)
    Me.LblGameScoreW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblGameScoreW.Name = "LblGameScoreW"
    Me.LblGameScoreW.Size = New System.Drawing.Size(53, 16)
    Me.LblGameScoreW.TabIndex = 13
    Me.LblGameScoreW.Text = "0"
    Me.LblGameScoreW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblTotalMeldsW
    '
    Me.LblTotalMeldsW.BackColor = System.Drawing.Color.Navy
    Me.LblTotalMeldsW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblTotalMeldsW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblTotalMeldsW.ForeColor = System.Drawing.Color.Yellow
    Me.LblTotalMeldsW.Location = New System.Drawing.Point(75, 123)
    Me.LblTotalMeldsW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblTotalMeldsW.Name = "LblTotalMeldsW"
    Me.LblTotalMeldsW.Size = New System.Drawing.Size(38, 16)
    Me.LblTotalMeldsW.TabIndex = 12
    Me.LblTotalMeldsW.Text = "0"
    Me.LblTotalMeldsW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblTotTricksW
    '
    Me.LblTotTricksW.BackColor = System.Drawing.Color.DarkBlue
    Me.LblTotTricksW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblTotTricksW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblTotTricksW.ForeColor = System.Drawing.Color.Yellow
    Me.LblTotTricksW.Location = New System.Drawing.Point(75, 63)
    Me.LblTotTricksW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblTotTricksW.Name = "LblTotTricksW"
    Me.LblTotTricksW.Size = New System.Drawing.Size(38, 16)
    Me.LblTotTricksW.TabIndex = 11
    Me.LblTotTricksW.Text = "0"
    Me.LblTotTricksW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblLastTrickW
    '
    Me.LblLastTrickW.BackColor = System.Drawing.Color.Navy
    Me.LblLastTrickW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblLastTrickW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblLastTrickW.ForeColor = System.Drawing.Color.Yellow
    Me.LblLastTrickW.Location = New System.Drawing.Point(75, 35)
    Me.LblLastTrickW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblLastTrickW.Name = "LblLastTrickW"
    Me.LblLastTrickW.Size = New System.Drawing.Size(38, 16)
    Me.LblLastTrickW.TabIndex = 10
    Me.LblLastTrickW.Text = "0"
    Me.LblLastTrickW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Black
    Me.Label6.Location = New System.Drawing.Point(12, 145)
    Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(54, 19)
    Me.Label6.TabIndex = 9
    Me.Label6.Text = "Game:"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Black
    Me.Label5.Location = New System.Drawing.Point(12, 123)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(48, 13)
    Me.Label5.TabIndex = 8
    Me.Label5.Text = "Melds:"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Black
    Me.Label4.Location = New System.Drawing.Point(8, 63)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(48, 15)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "Tricks:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Black
    Me.Label3.Location = New System.Drawing.Point(8, 35)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(69, 15)
    Me.Label3.TabIndex = 6
    Me.Label3.Text = "Last Trick:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(48, 18)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(54, 15)
    Me.Label2.TabIndex = 5
    Me.Label2.Text = "Winston"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
    Me.GroupBox1.Controls.Add(Me.LblLastMeldP)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.LblGameScoreP)
    Me.GroupBox1.Controls.Add(Me.LblTotalMeldsP)
    Me.GroupBox1.Controls.Add(Me.LblTotalTricksP)
    Me.GroupBox1.Controls.Add(Me.LblLastTrickP)
    Me.GroupBox1.Controls.Add(Me.Label20)
    Me.GroupBox1.Controls.Add(Me.Label21)
    Me.GroupBox1.Controls.Add(Me.Label22)
    Me.GroupBox1.Controls.Add(Me.Label23)
    Me.GroupBox1.Controls.Add(Me.LblPScores)
    Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.Black
    Me.GroupBox1.Location = New System.Drawing.Point(646, 385)
    Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GroupBox1.Size = New System.Drawing.Size(138, 176)
    Me.GroupBox1.TabIndex = 118
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Current Scores"
    '
    'LblLastMeldP
    '
    Me.LblLastMeldP.BackColor = System.Drawing.Color.MidnightBlue
    Me.LblLastMeldP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblLastMeldP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblLastMeldP.ForeColor = System.Drawing.Color.Yellow
    Me.LblLastMeldP.Location = New System.Drawing.Point(74, 92)
    Me.LblLastMeldP.Name = "LblLastMeldP"
    Me.LblLastMeldP.Size = New System.Drawing.Size(38, 16)
    Me.LblLastMeldP.TabIndex = 15
    Me.LblLastMeldP.Text = "0"
    Me.LblLastMeldP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Black
    Me.Label8.Location = New System.Drawing.Point(12, 93)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(65, 15)
    Me.Label8.TabIndex = 14
    Me.Label8.Text = "Last Meld:"
    '
    'LblGameScoreP
    '
    Me.LblGameScoreP.BackColor = System.Drawing.Color.Navy
    Me.LblGameScoreP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblGameScoreP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblGameScoreP.ForeColor = System.Drawing.Color.Yellow
    Me.LblGameScoreP.Location = New System.Drawing.Point(74, 148)
    Me.LblGameScoreP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblGameScoreP.Name = "LblGameScoreP"
    Me.LblGameScoreP.Size = New System.Drawing.Size(53, 16)
    Me.LblGameScoreP.TabIndex = 13
    Me.LblGameScoreP.Text = "0"
    Me.LblGameScoreP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblTotalMeldsP
    '
    Me.LblTotalMeldsP.BackColor = System.Drawing.Color.Navy
    Me.LblTotalMeldsP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblTotalMeldsP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblTotalMeldsP.ForeColor = System.Drawing.Color.Yellow
    Me.LblTotalMeldsP.Location = New System.Drawing.Point(74, 123)
    Me.LblTotalMeldsP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblTotalMeldsP.Name = "LblTotalMeldsP"
    Me.LblTotalMeldsP.Size = New System.Drawing.Size(38, 16)
    Me.LblTotalMeldsP.TabIndex = 12
    Me.LblTotalMeldsP.Text = "0"
    Me.LblTotalMeldsP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblTotalTricksP
    '
    Me.LblTotalTricksP.BackColor = System.Drawing.Color.DarkBlue
    Me.LblTotalTricksP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblTotalTricksP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblTotalTricksP.ForeColor = System.Drawing.Color.Yellow
    Me.LblTotalTricksP.Location = New System.Drawing.Point(74, 63)
    Me.LblTotalTricksP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblTotalTricksP.Name = "LblTotalTricksP"
    Me.LblTotalTricksP.Size = New System.Drawing.Size(38, 16)
    Me.LblTotalTricksP.TabIndex = 11
    Me.LblTotalTricksP.Text = "0"
    Me.LblTotalTricksP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblLastTrickP
    '
    Me.LblLastTrickP.BackColor = System.Drawing.Color.Navy
    Me.LblLastTrickP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblLastTrickP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblLastTrickP.ForeColor = System.Drawing.Color.Yellow
    Me.LblLastTrickP.Location = New System.Drawing.Point(74, 35)
    Me.LblLastTrickP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblLastTrickP.Name = "LblLastTrickP"
    Me.LblLastTrickP.Size = New System.Drawing.Size(38, 16)
    Me.LblLastTrickP.TabIndex = 10
    Me.LblLastTrickP.Text = "0"
    Me.LblLastTrickP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label20
    '
    Me.Label20.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.ForeColor = System.Drawing.Color.Black
    Me.Label20.Location = New System.Drawing.Point(12, 145)
    Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(54, 19)
    Me.Label20.TabIndex = 9
    Me.Label20.Text = "Game:"
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.ForeColor = System.Drawing.Color.Black
    Me.Label21.Location = New System.Drawing.Point(12, 123)
    Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(48, 13)
    Me.Label21.TabIndex = 8
    Me.Label21.Text = "Melds:"
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.ForeColor = System.Drawing.Color.Black
    Me.Label22.Location = New System.Drawing.Point(8, 63)
    Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(48, 15)
    Me.Label22.TabIndex = 7
    Me.Label22.Text = "Tricks:"
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.Color.Black
    Me.Label23.Location = New System.Drawing.Point(8, 35)
    Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(69, 15)
    Me.Label23.TabIndex = 6
    Me.Label23.Text = "Last Trick:"
    '
    'LblPScores
    '
    Me.LblPScores.AutoSize = True
    Me.LblPScores.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblPScores.ForeColor = System.Drawing.Color.Black
    Me.LblPScores.Location = New System.Drawing.Point(48, 18)
    Me.LblPScores.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblPScores.Name = "LblPScores"
    Me.LblPScores.Size = New System.Drawing.Size(43, 15)
    Me.LblPScores.TabIndex = 5
    Me.LblPScores.Text = "Player"
    '
    'PictureBox1
    '
    Me.PictureBox1.ErrorImage = Nothing
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(0, 27)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(49, 55)
    Me.PictureBox1.TabIndex = 119
    Me.PictureBox1.TabStop = False
    '
    'MenuStrip1
    '
    Me.MenuStrip1.BackColor = System.Drawing.Color.Gold
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayF2ToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.GameStatisticsToolStripMenuItem, Me.ViewCardsPlayedToolStripMenuItem, Me.AboutToolStripMenuItem})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
    Me.MenuStrip1.TabIndex = 120
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'PlayF2ToolStripMenuItem
    '
    Me.PlayF2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.ExitToolStripMenuItem})
    Me.PlayF2ToolStripMenuItem.Name = "PlayF2ToolStripMenuItem"
    Me.PlayF2ToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
    Me.PlayF2ToolStripMenuItem.Text = "Play -F2"
    '
    'NewGameToolStripMenuItem
    '
    Me.NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
    Me.NewGameToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
    Me.NewGameToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
    Me.NewGameToolStripMenuItem.Text = "New Game"
    '
    'ExitToolStripMenuItem
    '
    Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
    Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
    Me.ExitToolStripMenuItem.Text = "Exit"
    '
    'OptionsToolStripMenuItem
    '
    Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
    Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
    Me.OptionsToolStripMenuItem.Text = "Options"
    '
    'GameStatisticsToolStripMenuItem
    '
    Me.GameStatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowStatisticsToolStripMenuItem, Me.EraseStatisticsToolStripMenuItem})
    Me.GameStatisticsToolStripMenuItem.Name = "GameStatisticsToolStripMenuItem"
    Me.GameStatisticsToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
    Me.GameStatisticsToolStripMenuItem.Text = "Game Statistics"
    '
    'ShowStatisticsToolStripMenuItem
    '
    Me.ShowStatisticsToolStripMenuItem.Name = "ShowStatisticsToolStripMenuItem"
    Me.ShowStatisticsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
    Me.ShowStatisticsToolStripMenuItem.Text = "Show Statistics"
    '
    'EraseStatisticsToolStripMenuItem
    '
    Me.EraseStatisticsToolStripMenuItem.Name = "EraseStatisticsToolStripMenuItem"
    Me.EraseStatisticsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
    Me.EraseStatisticsToolStripMenuItem.Text = "Erase Statistics"
    '
    'ViewCardsPlayedToolStripMenuItem
    '
    Me.ViewCardsPlayedToolStripMenuItem.Name = "ViewCardsPlayedToolStripMenuItem"
    Me.ViewCardsPlayedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
    Me.ViewCardsPlayedToolStripMenuItem.Size = New System.Drawing.Size(138, 20)
    Me.ViewCardsPlayedToolStripMenuItem.Text = "View Cards Played - F3"
    '
    'AboutToolStripMenuItem
    '
    Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
    Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
    Me.AboutToolStripMenuItem.Text = "About"
    '
    'StatusStrip1
    '
    Me.StatusStrip1.BackColor = System.Drawing.Color.Moccasin
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTrumps, Me.ToolStripTarget, Me.ToolStripGenInfo, Me.ToolStripRoundNo, Me.ToolStripTricksPlayed})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 687)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(784, 25)
    Me.StatusStrip1.TabIndex = 121
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'ToolStripTrumps
    '
    Me.ToolStripTrumps.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.ToolStripTrumps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ToolStripTrumps.Image = My.Resources.Resources.NT
    Me.ToolStripTrumps.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ToolStripTrumps.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.ToolStripTrumps.Name = "ToolStripTrumps"
    Me.ToolStripTrumps.Size = New System.Drawing.Size(69, 20)
    Me.ToolStripTrumps.Text = "Trumps"
    Me.ToolStripTrumps.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolStripTrumps.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
    Me.ToolStripTrumps.ToolTipText = "Current trump suit"
    '
    'ToolStripTarget
    '
    Me.ToolStripTarget.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.ToolStripTarget.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ToolStripTarget.Name = "ToolStripTarget"
    Me.ToolStripTarget.Size = New System.Drawing.Size(86, 20)
    Me.ToolStripTarget.Text = "Target Score:"
    Me.ToolStripTarget.ToolTipText = "Target set"
    '
    'ToolStripGenInfo
    '
    Me.ToolStripGenInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.ToolStripGenInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ToolStripGenInfo.Name = "ToolStripGenInfo"
    Me.ToolStripGenInfo.Size = New System.Drawing.Size(127, 20)
    Me.ToolStripGenInfo.Text = "General Information"
    Me.ToolStripGenInfo.ToolTipText = "General information and instructions"
    '
    'ToolStripRoundNo
    '
    Me.ToolStripRoundNo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.ToolStripRoundNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ToolStripRoundNo.Name = "ToolStripRoundNo"
    Me.ToolStripRoundNo.Size = New System.Drawing.Size(69, 20)
    Me.ToolStripRoundNo.Text = "Round No."
    Me.ToolStripRoundNo.ToolTipText = "Round 1 or 2"
    '
    'ToolStripTricksPlayed
    '
    Me.ToolStripTricksPlayed.Name = "ToolStripTricksPlayed"
    Me.ToolStripTricksPlayed.Size = New System.Drawing.Size(41, 20)
    Me.ToolStripTricksPlayed.Text = "Tricks:"
    Me.ToolStripTricksPlayed.ToolTipText = "Number of tricks played in game"
    '
    'Dummy
    '
    Me.Dummy.BackColor = System.Drawing.Color.Transparent
    Me.Dummy.Image = CType(resources.GetObject("Dummy.Image"), System.Drawing.Image)
    Me.Dummy.Location = New System.Drawing.Point(445, 588)
    Me.Dummy.Name = "Dummy"
    Me.Dummy.Size = New System.Drawing.Size(71, 96)
    Me.Dummy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.Dummy.TabIndex = 122
    Me.Dummy.TabStop = False
    Me.Dummy.Visible = False
    '
    'LblWinston
    '
    Me.LblWinston.AutoSize = True
    Me.LblWinston.BackColor = System.Drawing.Color.AliceBlue
    Me.LblWinston.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblWinston.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblWinston.ForeColor = System.Drawing.Color.Black
    Me.LblWinston.Location = New System.Drawing.Point(0, 85)
    Me.LblWinston.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblWinston.Name = "LblWinston"
    Me.LblWinston.Size = New System.Drawing.Size(65, 16)
    Me.LblWinston.TabIndex = 123
    Me.LblWinston.Text = "Winston"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.Color.Gold
    Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Black
    Me.Label9.Location = New System.Drawing.Point(8, 163)
    Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(58, 16)
    Me.Label9.TabIndex = 124
    Me.Label9.Text = "UpCard"
    '
    'LblStock
    '
    Me.LblStock.AutoSize = True
    Me.LblStock.BackColor = System.Drawing.Color.Gold
    Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LblStock.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblStock.ForeColor = System.Drawing.Color.Black
    Me.LblStock.Location = New System.Drawing.Point(0, 411)
    Me.LblStock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblStock.Name = "LblStock"
    Me.LblStock.Size = New System.Drawing.Size(51, 16)
    Me.LblStock.TabIndex = 125
    Me.LblStock.Text = "Stock:"
    '
    'CmdSort
    '
    Me.CmdSort.BackColor = System.Drawing.Color.PaleGreen
    Me.CmdSort.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdSort.Location = New System.Drawing.Point(8, 547)
    Me.CmdSort.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.CmdSort.Name = "CmdSort"
    Me.CmdSort.Size = New System.Drawing.Size(86, 23)
    Me.CmdSort.TabIndex = 126
    Me.CmdSort.Text = "Sort Suits"
    Me.CmdSort.UseVisualStyleBackColor = False
    Me.CmdSort.Visible = False
    '
    'Table
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(784, 712)
    Me.Controls.Add(Me.CmdSort)
    Me.Controls.Add(Me.LblStock)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.LblWinston)
    Me.Controls.Add(Me.Dummy)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.GroupBoxTricks)
    Me.Controls.Add(Me.LblPlayer)
    Me.Controls.Add(Me.MenuStrip1)
    Me.DoubleBuffered = True
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Name = "Table"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "BeziqueVIII"
    Me.GroupBoxTricks.ResumeLayout(false)
    Me.GroupBoxTricks.PerformLayout
    Me.GroupBox1.ResumeLayout(false)
    Me.GroupBox1.PerformLayout
    CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
    Me.MenuStrip1.ResumeLayout(false)
    Me.MenuStrip1.PerformLayout
    Me.StatusStrip1.ResumeLayout(false)
    Me.StatusStrip1.PerformLayout
    CType(Me.Dummy,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents LblPlayer As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTricks As System.Windows.Forms.GroupBox
    Friend WithEvents LblLastMeldW As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblGameScoreW As System.Windows.Forms.Label
    Friend WithEvents LblTotalMeldsW As System.Windows.Forms.Label
    Friend WithEvents LblTotTricksW As System.Windows.Forms.Label
    Friend WithEvents LblLastTrickW As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblLastMeldP As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblGameScoreP As System.Windows.Forms.Label
    Friend WithEvents LblTotalMeldsP As System.Windows.Forms.Label
    Friend WithEvents LblTotalTricksP As System.Windows.Forms.Label
    Friend WithEvents LblLastTrickP As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblPScores As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayF2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewCardsPlayedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripTrumps As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTarget As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripGenInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripRoundNo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTricksPlayed As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Dummy As System.Windows.Forms.PictureBox
    Friend WithEvents LblWinston As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents CmdSort As System.Windows.Forms.Button
    Friend WithEvents ShowStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
