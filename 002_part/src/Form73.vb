Public Class Form73
    Inherits Form
End Class
