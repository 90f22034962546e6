Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Export, Messages, Analysis and Job Details tabs.

    Private Sub act_exp()
    End Sub

    Private Sub act_sys()
    End Sub

    Private Sub act_ana()
    End Sub

    Private Sub act_surv()
    End Sub

    Private Sub save_arbf(ByVal mode As Byte)
    End Sub

    Private Function get_summary() As String
        Return ""
    End Function

    Friend Sub clr_allfk()
    End Sub

End Class
