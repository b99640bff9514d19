Public Class Form28
    Inherits Form
End Class
