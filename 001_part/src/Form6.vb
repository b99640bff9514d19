Public Class Form6
    Inherits Form
End Class
