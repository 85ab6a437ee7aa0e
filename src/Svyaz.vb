' The second "Связь" menu item opens the same window as the first.
Public Class Svyaz
    Inherits Help1
End Class
