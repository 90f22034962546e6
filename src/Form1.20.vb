Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Filters and the settings dialogs; Help menu.

    Private Sub proset(ByVal page As Byte, ByVal flag As Boolean)
    End Sub

End Class
