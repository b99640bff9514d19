''' <summary>
''' Decides whether the typed whole number is prime by trial division. For a composite it shows the
''' smallest factor found and the quotient beside it.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim n As Integer
        Dim i As Integer
        If TextBox1.Text = "" Then
            MessageBox.Show("整数を入力してください。")
            Exit Sub
        End If
        n = TextBox1.Text
        If n < 2 Then '0と1は素数ではない
            Label2.Text = n & " は素数ではありません"
            Exit Sub
        End If
        i = 2
        ' Checking up to i*i <= n is enough, because a composite n has a factor no larger than its
        ' square root: 91 stops at i = 7 and shows 91 = 7 × 13.
        Do While i * i <= n
            If n Mod i = 0 Then '一番小さい素因数で割り切れた
                Label2.Text = n & " は素数ではありません　" & n & " = " & i & " × " & n \ i
                Exit Sub
            End If
            i += 1
        Loop
        Label2.Text = n & " は素数です"
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        '数字のみ入力可能
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
