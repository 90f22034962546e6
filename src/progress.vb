''' <summary>
''' The progress window (prog_form) that Form1.set_progress shows during long passes and
''' Form1.progressit moves on.
''' </summary>
Friend Class progress
    Inherits System.Windows.Forms.Form

End Class
