Public Class Form112
    Inherits Form
End Class
