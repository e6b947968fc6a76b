''' <summary>
''' Dismisses the events list window when its button is clicked.
''' </summary>
Public Class EventsList

    Private Sub BtnEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEvents.Click
        Me.Close()
    End Sub
End Class
