Public Class Form116
    Inherits Form
End Class
