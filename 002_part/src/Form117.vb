Public Class Form117
    Inherits Form
End Class
