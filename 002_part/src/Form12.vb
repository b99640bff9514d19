''' <summary>
''' Record sheet: the drill draws every problem into PictureBox1. One sheet serves every drill.
''' </summary>
Public Class Form12
End Class
Public Class Form22 : Inherits Form12 : End Class
Public Class Form32 : Inherits Form12 : End Class
Public Class Form42 : Inherits Form12 : End Class
Public Class Form52 : Inherits Form12 : End Class
Public Class Form62 : Inherits Form12 : End Class
Public Class Form72 : Inherits Form12 : End Class
