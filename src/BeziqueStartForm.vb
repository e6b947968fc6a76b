''' <summary>
''' Start menu that routes its buttons to other forms: starting a game hides this form and shows
''' Table modally, options open modally, help opens without blocking, and exit ends the application.
''' </summary>
Public Class BeziqueStartForm


    Private Sub HelpBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Help1.ShowDialog()

    End Sub

    Private Sub NewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGame.Click
        Using New Table()
            Me.Hide()
            ' ShowDialog blocks until Table closes, and nothing here shows this form again
            ' afterwards.
            Table.ShowDialog()
            Table.BringToFront()
        End Using

    End Sub

    Private Sub EBOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBOptions.Click
        Options.ShowDialog()
    End Sub

    Private Sub EBExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBExit.Click
        Application.Exit()
    End Sub

    Private Sub NewGame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewGame.KeyDown
        ' Only Enter starts a game from the keyboard; other keys fall through.
        If e.KeyCode = Keys.Enter Then
            Using New Table()
                Me.Hide()
                Table.ShowDialog()
                Table.BringToFront()

            End Using
        End If

    End Sub

    Private Sub EBHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBHelp.Click
        Help1.Show()
    End Sub
End Class
