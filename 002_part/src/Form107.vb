Public Class Form107
    Inherits Form
End Class
