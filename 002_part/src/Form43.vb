''' <summary>
''' 解き方 of Form41 (integer ÷): the dividend is divisor × quotient, so the quotient is found
''' from the multiplication.
''' </summary>
Public Class Form43
    Inherits Form13

    Protected Overrides Function Steps() As String
        If Form41.s = "" Then Return ""
        Dim wararu As Integer = Form41.fugofa * CInt(Form41.f1) * Form41.ba1
        Return Form41.s & vbLf & vbLf &
            "1. 符号: わられる数 " & If(wararu > 0, "+", "-") & " と わる数 " & Form41.fugof & " は" & vbLf &
            "   " & Fugo(Math.Sign(wararu) = Form41.fugofa) & vbLf &
            "2. 絶対値: わる数×商=わられる数 なので" & vbLf &
            "   " & Form41.f1 & "×□=" & Math.Abs(wararu) & " の □ は " & Math.Abs(wararu) & "÷" & Form41.f1 & "=" & Math.Abs(Form41.ba1) & vbLf &
            "3. 答え: " & Form41.s & Form41.kota1
    End Function
End Class
