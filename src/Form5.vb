''' <summary>
''' Input dialog around the text box ib_tb: OK closes and leaves the typed text in place, while
''' Cancel first replaces that text with ibr, so any code reading ib_tb after closing sees ibr
''' instead of the entry.
''' </summary>
Friend Class Form5
    Inherits System.Windows.Forms.Form


    Private Sub ib_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_ok.Click
        Me.Close()
    End Sub

    Private Sub ib_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_c.Click
        ib_tb.Visible = False
        ib_tb.Text = ibr
        Me.Close()
    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ib_tb.Visible = True
    End Sub

    Private Sub Form5_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ib_tb.Refresh()
    End Sub
End Class
