Public Class Form106
    Inherits Form
End Class
