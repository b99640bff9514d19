Public Class Form33
    Inherits Form
End Class
