Public Class Form105
    Inherits Form
End Class
