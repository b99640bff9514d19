Public Class Form102
    Inherits Form
End Class
