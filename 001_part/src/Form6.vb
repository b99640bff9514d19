''' <summary>
''' Runs the sieve of Eratosthenes over 2..n. It then counts the primes in blocks of 100 starting at
''' 1, lists one line per block in TextBox2 and adds the total at the end.
''' </summary>
Public Class Form6

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim n As Integer
        Dim i As Integer
        Dim j As Integer
        Dim kosu As Integer
        Dim goukei As Integer
        Dim kekka As String = ""
        If TextBox1.Text = "" Then
            MessageBox.Show("上限の数を入力してください。")
            Exit Sub
        End If
        n = TextBox1.Text
        Dim sosu(n) As Boolean '素数ならTrue（エラトステネスのふるい）
        For i = 2 To n
            sosu(i) = True
        Next
        For i = 2 To n
            If sosu(i) Then
                For j = i * 2 To n Step i
                    sosu(j) = False
                Next
            End If
        Next
        ' Blocks begin at 1, 101, 201 and so on, and the last block is cut at n: n = 250 gives
        ' 1～100：25, 101～200：21, 201～250：7 and 合計：53.
        For i = 1 To n Step 100 '100ずつ区切って数える
            kosu = 0
            For j = i To Math.Min(i + 99, n)
                If sosu(j) Then kosu += 1
            Next
            kekka += i & "～" & Math.Min(i + 99, n) & "：" & kosu & vbCrLf
            goukei += kosu
        Next
        TextBox2.Text = kekka & "合計：" & goukei
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        '数字のみ入力可能
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
