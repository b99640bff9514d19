Public Class Form63
    Inherits Form
End Class
