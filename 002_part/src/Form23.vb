''' <summary>
''' 解き方 for Form21 (分数の乗法). Form33 inherits it and gives the division its own first steps.
''' </summary>
Public Class Form23
    Inherits Form13

    Protected Overrides Function Steps() As String
        If Form21.f1 Is Nothing Then Return ""
        With Form21
            Return "問題　(" & .fugof & .f1 & "/" & .f2 & ") × (" & .fugob & .b1 & "/" & .b2 & ")" & vbLf & Kake(.fugofa, .fugoba, .f1, .f2, .b1, .b2)
        End With
    End Function

    ''' <summary>
    ''' Steps of (s1 n1/d1) × (s2 n2/d2): the sign, numerators and denominators multiplied, the
    ''' reduction by their greatest common factor, and the answer as the drill grades it.
    ''' </summary>
    Protected Function Kake(s1 As Integer, s2 As Integer, n1 As Integer, d1 As Integer, n2 As Integer, d2 As Integer) As String
        Dim fu As String = If(s1 = s2, "", "-")
        Return "符号　" & Fugo(s1 = s2) & vbLf &
            "　　　分子どうし，分母どうしをかける" & vbLf &
            "　　　= " & fu & "(" & n1 & "×" & n2 & ")/(" & d1 & "×" & d2 & ")" & vbLf &
            "　　　= " & fu & n1 * n2 & "/" & d1 * d2 & vbLf &
            Yakubun(s1 * s2, n1 * n2, d1 * d2)
    End Function
End Class
