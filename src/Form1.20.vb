Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' Not working yet (placeholders): Filters and the settings dialogs; Help menu.

End Class
