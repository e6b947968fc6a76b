''' <summary>
''' The message box that MBox fills. A click on a button leaves its number in Message (0, 1 or 2)
''' for MBox's callers and closes the box.
''' </summary>
Public Class FrmMessageBox

    Private Sub BtnOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOne.Click, BtnTwo.Click, BtnThree.Click
        Message = Array.IndexOf({BtnOne, BtnTwo, BtnThree}, sender)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The second and third buttons start hidden again, so MBox shows only those it gives a caption.
    ''' </summary>
    Private Sub FrmMessageBox_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        BtnTwo.Visible = False
        BtnThree.Visible = False
    End Sub
End Class
