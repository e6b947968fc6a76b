<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMessageBox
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
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.RTBMessage = New System.Windows.Forms.RichTextBox()
        Me.BtnOne = New System.Windows.Forms.Button()
        Me.BtnTwo = New System.Windows.Forms.Button()
        Me.BtnThree = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.Maroon
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.PeachPuff
        Me.LblTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(380, 24)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RTBMessage
        '
        Me.RTBMessage.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.RTBMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBMessage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBMessage.Location = New System.Drawing.Point(12, 34)
        Me.RTBMessage.Name = "RTBMessage"
        Me.RTBMessage.ReadOnly = True
        Me.RTBMessage.Size = New System.Drawing.Size(356, 110)
        Me.RTBMessage.TabIndex = 1
        Me.RTBMessage.TabStop = False
        Me.RTBMessage.Text = ""
        '
        'BtnOne
        '
        Me.BtnOne.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOne.Location = New System.Drawing.Point(28, 154)
        Me.BtnOne.Name = "BtnOne"
        Me.BtnOne.Size = New System.Drawing.Size(100, 26)
        Me.BtnOne.TabIndex = 2
        '
        'BtnTwo
        '
        Me.BtnTwo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTwo.Location = New System.Drawing.Point(140, 154)
        Me.BtnTwo.Name = "BtnTwo"
        Me.BtnTwo.Size = New System.Drawing.Size(100, 26)
        Me.BtnTwo.TabIndex = 3
        Me.BtnTwo.Visible = False
        '
        'BtnThree
        '
        Me.BtnThree.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnThree.Location = New System.Drawing.Point(252, 154)
        Me.BtnThree.Name = "BtnThree"
        Me.BtnThree.Size = New System.Drawing.Size(100, 26)
        Me.BtnThree.TabIndex = 4
        Me.BtnThree.Visible = False
        '
        'FrmMessageBox
        '
        Me.AcceptButton = Me.BtnOne
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(380, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnThree)
        Me.Controls.Add(Me.BtnTwo)
        Me.Controls.Add(Me.BtnOne)
        Me.Controls.Add(Me.RTBMessage)
        Me.Controls.Add(Me.LblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmMessageBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents RTBMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnOne As System.Windows.Forms.Button
    Friend WithEvents BtnTwo As System.Windows.Forms.Button
    Friend WithEvents BtnThree As System.Windows.Forms.Button
End Class
