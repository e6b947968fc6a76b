Module ModMessagMsgBox
    Public Message As Short
    Public Result As Short
    Public Const TITLE As String = "Thai Dummy"
    Public Const ERRORMSG As String = "Error"
    'NOTE: Although using the Text property (instead of _
    'the Buttons.Add methode) may require more code, _
    'it allows you to do more with the dialog buttons, _
    'such as hide some of them.

    Public Function MBox(ByVal Mtxt As String, ByVal Mbut0 As String, ByVal Mbut1 As String, _
                       ByVal Mbut2 As String, ByVal Micon As Integer, ByVal Mtitle As String) As Integer

        ' Fills FrmMessageBox with the text, the title and the three button captions.
        With FrmMessageBox
            .RTBMessage.Text = Mtxt
            FrmMessageBox.LblTitle.Text = "   " & Mtitle 'space added for _
            'visual effect. When the message box Caption = Titlebar Text _
            'text is not centered within the titlebar
            .BtnOne.Text = Mbut0
            .BtnTwo.Text = Mbut1
            .BtnThree.Text = Mbut2
            ' An empty caption leaves that button's visibility unchanged.
            If (Mbut1 <> "") Then .BtnTwo.Visible = True
            If (Mbut2 <> "") Then .BtnThree.Visible = True
        End With
        'show code modified because message box is actually _
        'a dialog box presented in a form
        FrmMessageBox.ShowDialog() 'FrmMessageBox shows as an message box
        Return Message
    End Function
End Module
