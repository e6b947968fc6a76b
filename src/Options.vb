''' <summary>
''' Each choice goes into My.Settings at once and is saved. The speed buttons carry their pause in
''' Tag (Fast 50, Medium 250, Slow 500 ms), which DelayMS takes too. OK (its DialogResult) closes the
''' dialog.
''' </summary>
Public Class Options

    Private Sub Sound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAllSounds.CheckedChanged, RadioButtonNoSound.CheckedChanged
        My.Settings.Sound = RadioButtonAllSounds.Checked
        My.Settings.Save()
    End Sub

    Private Sub Animation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobuttonAniOn.CheckedChanged, RadioButtonAniOff.CheckedChanged
        My.Settings.Animation = RadiobuttonAniOn.Checked
        My.Settings.Save()
    End Sub

    Private Sub Speed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFast.CheckedChanged, RadioButtonMedium.CheckedChanged, RadioButtonSlow.CheckedChanged
        If Not sender.Checked Then Exit Sub
        My.Settings.Speed = sender.Tag
        DelayMS = My.Settings.Speed
        My.Settings.Save()
    End Sub
End Class
