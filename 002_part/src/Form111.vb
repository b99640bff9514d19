Public Class Form111
    Inherits Form
End Class
