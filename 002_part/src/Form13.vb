''' <summary>
''' 解き方: the steps to the answer of the problem now on the drill, in Label1. The drill closes
''' this window at each new problem, so Load always reads the current one. The other drills'
''' 解き方 windows inherit this one and give their own Steps.
''' </summary>
Public Class Form13
    Private Sub Form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Steps()
    End Sub

    Protected Overridable Function Steps() As String
        If Form11.s = "" Then Return ""
        Return Form11.s & vbLf & vbLf &
            "1. 符号: " & Form11.fugof & " と " & Form11.fugob & " は " & Fugo(Form11.fugofa = Form11.fugoba) & vbLf &
            "2. 絶対値: " & Form11.f1 & "×" & Form11.b1 & "=" & Math.Abs(Form11.kota1) & vbLf &
            "3. 答え: " & Form11.s & Form11.kota1
    End Function

    ''' <summary>
    ''' The sign rule of × and ÷: same signs give ＋, different signs give －.
    ''' </summary>
    Protected Shared Function Fugo(onaji As Boolean) As String
        Return If(onaji, "同じ符号なので 答えは ＋", "ちがう符号なので 答えは －")
    End Function

    ''' <summary>
    ''' n/m reduced by their greatest common factor, and the answer with sign fu (a whole number
    ''' when the denominator reduces to 1).
    ''' </summary>
    Protected Shared Function Yakubun(fu As Integer, n As Integer, m As Integer) As String
        Dim g = Gcd(n, m)
        Return If(g = 1, "分子と分母の最大公約数は 1 なので，約分できない", "分子と分母を最大公約数 " & g & " でわる（約分）" & vbLf & "　" & n & "/" & m & " = " & n \ g & "/" & m \ g) & vbLf &
            "答え　" & If(fu < 0, "-", "") & n \ g & If(m = g, "", "/" & m \ g)
    End Function

    ''' <summary>
    ''' Greatest common factor of two whole numbers, signs ignored.
    ''' </summary>
    Protected Shared Function Gcd(a As Integer, b As Integer) As Integer
        a = Math.Abs(a)
        b = Math.Abs(b)
        Do While b <> 0
            Dim r As Integer = a Mod b
            a = b
            b = r
        Loop
        Return a
    End Function
End Class
