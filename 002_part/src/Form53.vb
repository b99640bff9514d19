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
        s = "問題　" & s & vbLf & Fugou(d.fugof, d.fugob) & vbLf & "整数は分母が1の分数にする" & vbLf & "　" & n & " = " & n & "/1" & vbLf
        If d.fugo = "÷" Then
            s = s & "わる数の逆数をかける" & vbLf & "　" & a & "/" & b & "÷" & c & "/" & e & " = " & a & "/" & b & "×" & e & "/" & c & vbLf
            Dim t = c : c = e : e = t
        End If
        Return s & "分子どうし，分母どうしをかける" & vbLf & "　" & a & "/" & b & "×" & c & "/" & e & " = (" & a & "×" & c & ")/(" & b & "×" & e & ") = " & a * c & "/" & b * e & vbLf & Yakubun(d.kotafu, a * c, b * e)
    End Function

    ''' <summary>
    ''' The sign of a product or quotient: same signs ＋, different signs －.
    ''' </summary>
    Friend Shared Function Fugou(f As String, b As String) As String
        Return "符号　" & f & " と " & b & If(f = b, " は同じ符号なので，答えは ＋", " はちがう符号なので，答えは －")
    End Function

    ''' <summary>
    ''' n/m reduced by their greatest common factor, and the answer with sign fu (a whole number
    ''' when the denominator reduces to 1).
    ''' </summary>
    Friend Shared Function Yakubun(fu As Integer, n As Integer, m As Integer) As String
        Dim g = Gcd(n, m)
        Return If(g = 1, "分子と分母の最大公約数は 1 なので，約分できない", "分子と分母を最大公約数 " & g & " でわる（約分）" & vbLf & "　" & n & "/" & m & " = " & n \ g & "/" & m \ g) & vbLf &
            "答え　" & If(fu < 0, "-", "") & n \ g & If(m = g, "", "/" & m \ g)
    End Function
End Class
