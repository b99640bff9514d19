Public Class Form114
    Inherits Form
End Class
