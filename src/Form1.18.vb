Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Marking and Modify tabs.

    Private Sub act_mark()
    End Sub

    Private Sub act_mod()
    End Sub

    Private Sub do_mark_count_message()
    End Sub

    Private Sub nuk(ByVal title As String, ByVal desc As String)
    End Sub

End Class
