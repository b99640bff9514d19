''' <summary>
''' Windows that the drills only ever close, never show.
''' </summary>
Public Class Form14 : Inherits Form : End Class
''' <summary>
''' Each of these classes only inherits Form14 and adds no member of its own.
''' </summary>
Public Class Form15 : Inherits Form14 : End Class
Public Class Form24 : Inherits Form14 : End Class
Public Class Form34 : Inherits Form14 : End Class
Public Class Form35 : Inherits Form14 : End Class
Public Class Form44 : Inherits Form14 : End Class
Public Class Form45 : Inherits Form14 : End Class
Public Class Form46 : Inherits Form14 : End Class
Public Class Form64 : Inherits Form14 : End Class
Public Class Form65 : Inherits Form14 : End Class
Public Class Form66 : Inherits Form14 : End Class
