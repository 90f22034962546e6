Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Plotting to the CAD host.

    Private Sub select_runna(ByVal mode As Byte)
    End Sub

    Private Sub twanki(ByVal rowtxt As String, ByVal row As Integer)
    End Sub

End Class
