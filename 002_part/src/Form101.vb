''' <summary>
''' Preview that the menu shows while the pointer is over a button: its title and label name the
''' lesson the button opens. The other previews inherit it and set only their title.
''' </summary>
Public Class Form101
    ''' <summary>
    ''' The menu keeps the focus while the preview is shown.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Placed right of the menu, so it never covers the menu's buttons.
    ''' </summary>
    Private Sub Form101_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Label1.Text = Text
        Location = New Point(Form1.Right, Form1.Top)
    End Sub
End Class
Public Class Form102 : Inherits Form101
    Sub New()
        Text = "符号のついた分数の乗法"
    End Sub
End Class
Public Class Form103 : Inherits Form101
    Sub New()
        Text = "符号のついた分数の除法"
    End Sub
End Class
Public Class Form104 : Inherits Form101
    Sub New()
        Text = "符号のついた整数の除法"
    End Sub
End Class
Public Class Form105 : Inherits Form101
    Sub New()
        Text = "符号のついた分数と整数の乗法と除法"
    End Sub
End Class
Public Class Form106 : Inherits Form101
    Sub New()
        Text = "符号のついた分数と除法2"
    End Sub
End Class
Public Class Form107 : Inherits Form101
    Sub New()
        Text = "累乗"
    End Sub
End Class
Public Class Form111 : Inherits Form101
    Sub New()
        Text = "車と乗法"
    End Sub
End Class
Public Class Form112 : Inherits Form101
    Sub New()
        Text = "距離と時間"
    End Sub
End Class
Public Class Form113 : Inherits Form101
    Sub New()
        Text = "速さと時間"
    End Sub
End Class
Public Class Form114 : Inherits Form101
    Sub New()
        Text = "等加速度運動"
    End Sub
End Class
Public Class Form115 : Inherits Form101
    Sub New()
        Text = "放物線の形"
    End Sub
End Class
Public Class Form116 : Inherits Form101
    Sub New()
        Text = "放物線の開き"
    End Sub
End Class
Public Class Form117 : Inherits Form101
    Sub New()
        Text = "放物線グラフ"
    End Sub
End Class
Public Class Form118 : Inherits Form101
    Sub New()
        Text = "分数乗法図解"
    End Sub
End Class
Public Class Form3 : Inherits Form101
    Sub New()
        Text = "素数"
    End Sub
End Class
Public Class Form4 : Inherits Form101
    Sub New()
        Text = "グラフ"
    End Sub
End Class
