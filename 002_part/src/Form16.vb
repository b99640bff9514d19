''' <summary>
''' Animates a product of signed integers as a car on an east–west number line, with a as the speed
''' in km/h and b as the number of hours. It draws hour 0 first, then each hour up to b, typing the
''' car's position for each. It ends with the full product and the bare sign rule. Button1 stays
''' disabled throughout, because Wait pumps messages and a second click could otherwise start
''' another run on top of this one.
''' </summary>
Public Class Form16

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" OrElse TextBox2.Text = "" OrElse TextBox3.Text = "" Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If
        Button1.Text = "説明中"
        Button1.BackColor = Color.Yellow
        Button1.Enabled = False
        Label6.Text = ""
        Label7.Text = ""
        Label9.Text = ""

        Dim a, b, h, i As Integer
        a = TextBox1.Text
        b = TextBox2.Text
        ' ti is the per-character delay used by hyouji; the pause between hours is ten times it.
        ti = TextBox3.Text
        ' Pixels an hour: the number line holds |b| hours each side of 0.
        Dim px As Double = 330 / Math.Max(Math.Abs(b), 1)

        zu(0, a, b, px)
        ' When b is 0 the loop does not run, so only the hour-0 frame is drawn.
        For i = 1 To Math.Abs(b)
            ' The hours take the sign of b: b = -3 gives h = -1, -2, -3, which is the car's past.
            h = i * Math.Sign(b)
            zu(h, a, b, px)
            Label6.Text = ""
            hyouji("時速" & fu(a) & "kmで" & fu(h) & "時間：" & fu(a * h) & "kmの地点", Label6)
            Wait(ti * 10)
        Next

        hyouji("(" & fu(a) & ")×(" & fu(b) & ")＝" & fu(a * b), Label7)
        ' A zero factor has no sign, so the sign rule line is replaced.
        If a * b = 0 Then
            hyouji("０との積は０", Label9)
        Else
            hyouji("（" & fs(a) & "）×（" & fs(b) & "）＝（" & fs(a * b) & "）", Label9)
        End If

        Button1.Text = "説明終了"
        Button1.BackColor = Color.Red
        Button1.Enabled = True
    End Sub

    ' Draws the east-west number line with 0 in the middle and the car h hours from now.
    Sub zu(h As Integer, a As Integer, b As Integer, px As Double)
        Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim ft As New Font("ＭＳ　Ｐゴシック", 9.0F)
        Dim n As Integer = Math.Max(Math.Abs(b), 1)
        Dim k As Integer
        ' Only the sign of a matters here, because px scales hours: a = 40, b = -3 gives px = 110,
        ' and h = -2 puts the car at x = 145, 80 km west.
        Dim x As Integer = 365 + Math.Sign(a) * h * px

        g.DrawLine(New Pen(Color.Black, 2), 20, 100, 710, 100)
        g.DrawString("西（－）", ft, Brushes.Blue, 10, 120)
        g.DrawString("東（＋）", ft, Brushes.Red, 670, 120)
        For k = -n To n
            g.DrawLine(Pens.Black, CInt(365 + k * px), 94, CInt(365 + k * px), 106)
            ' At most about 12 captions, so that they don't overlap.
            If k Mod ((n + 5) \ 6) = 0 Then g.DrawString(fu(k * Math.Abs(a)), ft, Brushes.Black, CInt(355 + k * px), 108)
        Next
        g.DrawLine(New Pen(Color.Red, 4), 365, 100, x, 100)
        g.FillRectangle(Brushes.Blue, x - 15, 70, 30, 14)
        g.FillEllipse(Brushes.Black, x - 12, 82, 8, 8)
        g.FillEllipse(Brushes.Black, x + 4, 82, 8, 8)
        g.DrawString(fu(a * h) & "km", ft, Brushes.Black, x - 15, 52)
        PictureBox1.Image = bmp
    End Sub

    Function fs(x As Integer) As String
        ' Zero gets "＋" here, which is why fu treats 0 on its own.
        Return IIf(x < 0, "－", "＋")
    End Function

    ' The number with its sign: (＋40), (－3); 0 has none.
    Function fu(x As Integer) As String
        Return IIf(x = 0, "0", fs(x) & Math.Abs(x))
    End Function

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress
        ' Unlike the other boxes, this filter also lets through + and - so that signed numbers can
        ' be typed.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub
End Class
