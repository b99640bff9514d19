Public Class Form113
    Inherits Form
End Class
