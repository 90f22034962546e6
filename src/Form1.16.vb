Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Main grid interaction, Row and Column menus.

    Private Sub sort_list()
    End Sub

End Class
