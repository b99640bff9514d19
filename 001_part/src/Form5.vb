Public Class Form5
    Inherits Form
End Class
