Public Class Form101
    Inherits Form
End Class
