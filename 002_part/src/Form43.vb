Public Class Form43
    Inherits Form
End Class
