''' <summary>
''' The plot window (dframe).
''' </summary>
Friend Class Form2
    Inherits System.Windows.Forms.Form

End Class
