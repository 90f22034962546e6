Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): File menu.

End Class
