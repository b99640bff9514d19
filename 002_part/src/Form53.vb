''' <summary>
''' 解き方 of Form51 (分数と整数): the integer written as n/1, a division turned into
''' multiplication by the reciprocal, the product reduced by its greatest common factor.
''' </summary>
Public Class Form53
    Inherits Form13

    Protected Overrides Function Steps() As String
        ' fugo is set by the first problem; before it there are no steps.
        If Form51.fugo Is Nothing Then Return ""
        Dim d = Form51
        ' a/b is the left operand and c/e the right one. In types 2 and 3 the integer is on the
        ' left, and only those types read b2 (f2 is stale there, b2 in types 0 and 1).
        Dim a, b, c, e, s As String
        If d.toki < 2 Then
            a = d.f1 : b = d.f2 : c = d.b1 : e = "1"
            s = "(" & d.fugof & d.f1 & "/" & d.f2 & ")" & d.fugo & "(" & d.fugob & d.b1 & ")="
        Else
            a = d.f1 : b = "1" : c = d.b1 : e = d.b2
            s = "(" & d.fugof & d.f1 & ")" & d.fugo & "(" & d.fugob & d.b1 & "/" & d.b2 & ")="
        End If
        Dim n As String = If(d.toki < 2, c, a)
        s = "問題　" & s & vbLf & "符号　" & d.fugof & " と " & d.fugob & " は" & Fugo(d.fugof = d.fugob) & vbLf & "整数は分母が1の分数にする" & vbLf & "　" & n & " = " & n & "/1" & vbLf
        If d.fugo = "÷" Then
            s = s & "わる数の逆数をかける" & vbLf & "　" & a & "/" & b & "÷" & c & "/" & e & " = " & a & "/" & b & "×" & e & "/" & c & vbLf
            Dim t = c : c = e : e = t
        End If
        Return s & "分子どうし，分母どうしをかける" & vbLf & "　" & a & "/" & b & "×" & c & "/" & e & " = (" & a & "×" & c & ")/(" & b & "×" & e & ") = " & a * c & "/" & b * e & vbLf & Yakubun(d.kotafu, a * c, b * e)
    End Function
End Class
