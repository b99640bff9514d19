''' <summary>
''' 解き方 for Form31 (分数の除法): the division becomes a multiplication by the reciprocal, then
''' Form23's steps follow.
''' </summary>
Public Class Form33
    Inherits Form23

    Protected Overrides Function Steps() As String
        If Form31.f1 Is Nothing Then Return ""
        With Form31
            Return "問題　(" & .fugof & .f1 & "/" & .f2 & ") ÷ (" & .fugob & .b1 & "/" & .b2 & ")" & vbLf &
                "逆数　わる数 " & .fugob & .b1 & "/" & .b2 & " の逆数 " & .fugob & .b2 & "/" & .b1 & " をかける" & vbLf &
                "　　　= (" & .fugof & .f1 & "/" & .f2 & ") × (" & .fugob & .b2 & "/" & .b1 & ")" & vbLf &
                Kake(.fugofa, .fugoba, .f1, .f2, .b2, .b1)
        End With
    End Function
End Class
