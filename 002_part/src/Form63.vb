''' <summary>
''' 解き方 of Form61 (整数の除法2): the division written as the fraction dividend/divisor and
''' reduced by the greatest common factor yaku.
''' </summary>
Public Class Form63
    Inherits Form13

    Protected Overrides Function Steps() As String
        ' fugof is set by the first problem; before it there are no steps.
        If Form61.fugof Is Nothing Then Return ""
        Dim d = Form61
        Return "問題　(" & d.fugof & d.f1 & ")÷(" & d.fugob & d.b1 & ")=" & vbLf & "符号　" & d.fugof & " と " & d.fugob & " は" & Fugo(d.fugof = d.fugob) & vbLf &
            "わられる数を分子，わる数を分母にした分数にする" & vbLf & "　" & d.f1 & "÷" & d.b1 & " = " & d.f1 & "/" & d.b1 & vbLf &
            Yakubun(d.kotafu, d.f1, d.b1)
    End Function
End Class
