<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EventsList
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
        Me.RTBEvents = New System.Windows.Forms.RichTextBox
        Me.BtnEvents = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RTBEvents
        '
        Me.RTBEvents.BackColor = System.Drawing.Color.LightGray
        Me.RTBEvents.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBEvents.Location = New System.Drawing.Point(0, 0)
        Me.RTBEvents.Name = "RTBEvents"
        Me.RTBEvents.Size = New System.Drawing.Size(375, 492)
        Me.RTBEvents.TabIndex = 0
        Me.RTBEvents.Text = ""
        '
        'BtnEvents
        '
        Me.BtnEvents.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.BtnEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEvents.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEvents.Location = New System.Drawing.Point(139, 498)
        Me.BtnEvents.Name = "BtnEvents"
        Me.BtnEvents.Size = New System.Drawing.Size(75, 23)
        Me.BtnEvents.TabIndex = 1
        Me.BtnEvents.Text = "Close Me"
        Me.BtnEvents.UseVisualStyleBackColor = False
        '
        'EventsList
        '
        Me.AcceptButton = Me.BtnEvents
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(375, 522)
        Me.Controls.Add(Me.BtnEvents)
        Me.Controls.Add(Me.RTBEvents)
        Me.Name = "EventsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EventsList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTBEvents As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnEvents As System.Windows.Forms.Button
End Class
