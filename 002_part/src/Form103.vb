Public Class Form103
    Inherits Form
End Class
