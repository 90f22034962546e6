Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Edit tab, tab switching and error navigation.

    Private Sub sement(ByVal tabidx As Byte)
    End Sub

    Private Sub act_details()
    End Sub

    Private Sub act_edit()
    End Sub

    Private Sub act_error()
    End Sub

    Private Sub act_preview()
    End Sub

    Private Sub chk_edit_err()
    End Sub

    Private Sub ret_edit()
    End Sub

    Private Sub update_pat()
    End Sub

    Private Sub update_rpa()
    End Sub

    Friend Function calc_meana2(ByVal dia As String, ByVal stems As String, ByVal dtype As String) As Single
        Return 0
    End Function

    Private Function getad(ByVal row As Byte, ByVal idx As Integer) As String
        Return ""
    End Function

    Private Sub do_nrb()
    End Sub

    Private Sub do_commander()
    End Sub

    Private Sub show_error(ByVal start_row As Integer, ByVal notify As Boolean)
    End Sub

End Class
