Public Class Form104
    Inherits Form
End Class
