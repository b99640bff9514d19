Public Class Form115
    Inherits Form
End Class
