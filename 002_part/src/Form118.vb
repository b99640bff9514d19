Public Class Form118
    Inherits Form
End Class
