<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.GroupBoxSound = New System.Windows.Forms.GroupBox()
        Me.RadioButtonAllSounds = New System.Windows.Forms.RadioButton()
        Me.RadioButtonNoSound = New System.Windows.Forms.RadioButton()
        Me.GroupBoxAnimation = New System.Windows.Forms.GroupBox()
        Me.RadiobuttonAniOn = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAniOff = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSpeed = New System.Windows.Forms.GroupBox()
        Me.RadioButtonFast = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMedium = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSlow = New System.Windows.Forms.RadioButton()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.GroupBoxSound.SuspendLayout()
        Me.GroupBoxAnimation.SuspendLayout()
        Me.GroupBoxSpeed.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxSound
        '
        Me.GroupBoxSound.Controls.Add(Me.RadioButtonNoSound)
        Me.GroupBoxSound.Controls.Add(Me.RadioButtonAllSounds)
        Me.GroupBoxSound.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSound.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxSound.Name = "GroupBoxSound"
        Me.GroupBoxSound.Size = New System.Drawing.Size(200, 76)
        Me.GroupBoxSound.TabIndex = 0
        Me.GroupBoxSound.TabStop = False
        Me.GroupBoxSound.Text = "Sounds"
        '
        'RadioButtonAllSounds
        '
        Me.RadioButtonAllSounds.Location = New System.Drawing.Point(16, 22)
        Me.RadioButtonAllSounds.Name = "RadioButtonAllSounds"
        Me.RadioButtonAllSounds.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonAllSounds.TabIndex = 0
        Me.RadioButtonAllSounds.Text = "All sounds"
        '
        'RadioButtonNoSound
        '
        Me.RadioButtonNoSound.Location = New System.Drawing.Point(16, 48)
        Me.RadioButtonNoSound.Name = "RadioButtonNoSound"
        Me.RadioButtonNoSound.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonNoSound.TabIndex = 1
        Me.RadioButtonNoSound.Text = "No sound"
        '
        'GroupBoxAnimation
        '
        Me.GroupBoxAnimation.Controls.Add(Me.RadioButtonAniOff)
        Me.GroupBoxAnimation.Controls.Add(Me.RadiobuttonAniOn)
        Me.GroupBoxAnimation.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAnimation.Location = New System.Drawing.Point(12, 98)
        Me.GroupBoxAnimation.Name = "GroupBoxAnimation"
        Me.GroupBoxAnimation.Size = New System.Drawing.Size(200, 76)
        Me.GroupBoxAnimation.TabIndex = 1
        Me.GroupBoxAnimation.TabStop = False
        Me.GroupBoxAnimation.Text = "Animation"
        '
        'RadiobuttonAniOn
        '
        Me.RadiobuttonAniOn.Location = New System.Drawing.Point(16, 22)
        Me.RadiobuttonAniOn.Name = "RadiobuttonAniOn"
        Me.RadiobuttonAniOn.Size = New System.Drawing.Size(170, 22)
        Me.RadiobuttonAniOn.TabIndex = 0
        Me.RadiobuttonAniOn.Text = "On"
        '
        'RadioButtonAniOff
        '
        Me.RadioButtonAniOff.Location = New System.Drawing.Point(16, 48)
        Me.RadioButtonAniOff.Name = "RadioButtonAniOff"
        Me.RadioButtonAniOff.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonAniOff.TabIndex = 1
        Me.RadioButtonAniOff.Text = "Off"
        '
        'GroupBoxSpeed
        '
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonSlow)
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonMedium)
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonFast)
        Me.GroupBoxSpeed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSpeed.Location = New System.Drawing.Point(12, 184)
        Me.GroupBoxSpeed.Name = "GroupBoxSpeed"
        Me.GroupBoxSpeed.Size = New System.Drawing.Size(200, 102)
        Me.GroupBoxSpeed.TabIndex = 2
        Me.GroupBoxSpeed.TabStop = False
        Me.GroupBoxSpeed.Text = "Speed"
        '
        'RadioButtonFast
        '
        Me.RadioButtonFast.Location = New System.Drawing.Point(16, 22)
        Me.RadioButtonFast.Name = "RadioButtonFast"
        Me.RadioButtonFast.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonFast.TabIndex = 0
        Me.RadioButtonFast.Tag = 50
        Me.RadioButtonFast.Text = "Fast"
        '
        'RadioButtonMedium
        '
        Me.RadioButtonMedium.Location = New System.Drawing.Point(16, 48)
        Me.RadioButtonMedium.Name = "RadioButtonMedium"
        Me.RadioButtonMedium.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonMedium.TabIndex = 1
        Me.RadioButtonMedium.Tag = 250
        Me.RadioButtonMedium.Text = "Medium"
        '
        'RadioButtonSlow
        '
        Me.RadioButtonSlow.Location = New System.Drawing.Point(16, 74)
        Me.RadioButtonSlow.Name = "RadioButtonSlow"
        Me.RadioButtonSlow.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonSlow.TabIndex = 2
        Me.RadioButtonSlow.Tag = 500
        Me.RadioButtonSlow.Text = "Slow"
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.Location = New System.Drawing.Point(72, 296)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 26)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Text = "OK"
        '
        'Options
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Goldenrod
        Me.CancelButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(224, 334)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBoxSpeed)
        Me.Controls.Add(Me.GroupBoxAnimation)
        Me.Controls.Add(Me.GroupBoxSound)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.GroupBoxSound.ResumeLayout(False)
        Me.GroupBoxAnimation.ResumeLayout(False)
        Me.GroupBoxSpeed.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxSound As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAllSounds As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNoSound As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxAnimation As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobuttonAniOn As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAniOff As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonFast As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMedium As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSlow As System.Windows.Forms.RadioButton
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
