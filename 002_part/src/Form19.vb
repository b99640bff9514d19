Public Class Form19
    Inherits Form
End Class
