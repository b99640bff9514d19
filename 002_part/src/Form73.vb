''' <summary>
''' 解き方 of Form71 (powers), for each of its six problem kinds (mondaicase 0..5).
''' </summary>
Public Class Form73
    Inherits Form13

    ''' <summary>
    ''' The sign step counts the minus factors in minus and decides ＋ or － by parity. The magnitude
    ''' step writes each power out as repeated multiplication, and the answer step joins kotafu,
    ''' kota1 and kota2.
    ''' </summary>
    Protected Overrides Function Steps() As String
        Dim f = Form71
        ' While sisu1 is 0 no problem has been set, so no steps are returned.
        If f.sisu1 = 0 Then Return ""
        Dim a As String = If(f.fugofa = -1, "(-" & f.fa1 & ")", f.fa1.ToString())
        Dim b As String = If(f.fugoba = -1, "(-" & f.ba1 & ")", f.ba1.ToString())
        Dim m As String = Kata(f.sisu1)
        Dim mondai, zettai, tuika As String
        Dim minus As Integer
        tuika = ""
        Select Case f.mondaicase
            Case 0, 1
                mondai = a & m
                ' In case 1, every one of the sisu1 factors is counted as a minus; in case 0, none
                ' is.
                minus = If(f.mondaicase = 1, f.sisu1, 0)
                zettai = Kake(f.fa1, f.sisu1) & "=" & f.kota1
                If f.mondaicase = 1 Then tuika = "※ -" & f.fa1 & m & " は " & f.fa1 & m & " に － をつけた数で " & -f.kota1 & vbLf
            Case 2, 3
                ' The ^ operator yields a Double, which is stored as an Integer.
                Dim bb As Integer = f.ba1 ^ f.sisu1
                If f.mondaicase = 2 Then
                    mondai = If(f.maeato = 1, a & "×" & b & m, b & m & "×" & a)
                    ' Each factor of a negative b counts, plus one if a is negative: (-3)×(-2)²
                    ' gives 2 + 1 = 3 minus signs, which is odd, so the answer is －.
                    minus = If(f.fugoba = -1, f.sisu1, 0) + If(f.fugofa = -1, 1, 0)
                Else
                    mondai = If(f.maeato = 1, a & "×(-" & f.ba1 & m & ")", "(-" & f.ba1 & m & ")×" & a)
                    ' The leading minus of -b^n counts once, however large the exponent.
                    minus = 1 + If(f.fugofa = -1, 1, 0)
                    tuika = "※ -" & f.ba1 & m & " は " & f.ba1 & m & " に － をつけた数で" & vbLf &
                        "   (-" & f.ba1 & ")" & m & "=" & (-f.ba1) ^ f.sisu1 & " とはちがう" & vbLf
                End If
                zettai = Kake(f.ba1, f.sisu1) & "=" & bb & "、" & f.fa1 & "×" & bb & "=" & f.kota1
            Case 4
                mondai = "(" & If(f.fugofa = -1, "-", "") & f.fa1 & "/" & f.ba1 & ")" & m
                minus = If(f.fugofa = -1, f.sisu1, 0)
                zettai = "(" & Kake(f.fa1, f.sisu1) & ")/(" & Kake(f.ba1, f.sisu1) & ")=" & f.kota1 & "/" & f.kota2
            Case Else
                mondai = "(-" & f.fa1 & ")" & m & "/(-" & f.ba1 & ")" & Kata(f.sisu2)
                ' Both powers' minus signs count: (-2)³/(-3)² gives 3 + 2 = 5, which is odd, so
                ' the answer is －.
                minus = f.sisu1 + f.sisu2
                zettai = "(" & Kake(f.fa1, f.sisu1) & ")/(" & Kake(f.ba1, f.sisu2) & ")=" & f.kota1 & "/" & f.kota2
        End Select
        ' The denominator is left out when kota2 is 1, matching how the answer is written.
        Dim kotae As String = (f.kotafu * f.kota1) & If(f.kota2 = 1, "", "/" & f.kota2)
        Return mondai & "=" & vbLf & vbLf &
            If(minus = 0, "1. 符号: － がないので 答えは ＋", "1. 符号: － が " & minus & " 個かけられる" & vbLf &
            "   " & If(minus Mod 2 = 0, "偶数個なので 答えは ＋", "奇数個なので 答えは －")) & vbLf & tuika &
            "2. 絶対値: " & zettai & vbLf &
            "3. 答え: " & mondai & "=" & kotae
    End Function

    ''' <summary>
    ''' The exponent as a superscript digit: 3 gives "³".
    ''' </summary>
    Private Shared Function Kata(n As Integer) As String
        ' n must be 0 to 9, because a larger n makes Substring throw.
        Return "⁰¹²³⁴⁵⁶⁷⁸⁹".Substring(n, 1)
    End Function

    ''' <summary>
    ''' The power written out as repeated multiplication: 2 and 3 give "2×2×2".
    ''' </summary>
    Private Shared Function Kake(x As Integer, n As Integer) As String
        ' n = 1 gives the number alone, with no ×, and n = 0 gives an empty string.
        Return String.Join("×", Enumerable.Repeat(x.ToString(), n))
    End Function
End Class
