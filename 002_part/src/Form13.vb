Public Class Form13
    Inherits Form
End Class
