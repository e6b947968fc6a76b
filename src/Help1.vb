''' <summary>
''' Has no code of its own; the start screen's help button shows it beside that screen.
''' </summary>
Public Class Help1

End Class
