''' <summary>
''' Shows uniformly accelerated motion from rest. For t = 1 to 6 it shades the triangle under v =
''' a×t on a shared canvas and types the speed and the distance, which is the triangle's area. Each
''' distance is also added to a running list in Label7. The closing text states that distance grows
''' with the square of time. The bitmap is drawn on in place and reused, so each triangle covers the
''' previous one.
''' </summary>
Public Class Form19
    ''' <summary>
    ''' The canvas persists between clicks, so Clear at the start of each run is what removes the
    ''' previous run's triangles.
    ''' </summary>
    Public canvas As New Bitmap(440, 430)
    Public gg As Graphics = Graphics.FromImage(canvas)

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" OrElse TextBox2.Text = "" Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If
        Button1.Text = "説明中"
        Button1.BackColor = Color.Yellow
        Button1.Enabled = False
        Label7.Text = ""
        Label8.Text = ""

        Dim a, t As Integer
        a = TextBox1.Text
        ti = TextBox2.Text
        gg.Clear(Color.White)
        keisen(a)

        For t = 1 To 6
            ' The triangle under v = a×t from 0 to t seconds: its area is the distance.
            gg.FillPolygon(Brushes.Yellow, {New Point(50, 400), New Point(50 + 60 * t, 400), New Point(50 + 60 * t, 400 - 60 * t)})
            ' The grid is redrawn after each fill so its lines and the red line lie on top of the
            ' yellow triangle.
            keisen(a)
            Label5.Text = ""
            Label6.Text = ""
            hyouji(t & "秒後の速さは " & a & "×" & t & "＝" & a * t & "m/秒", Label5)
            ' The / operator yields a Double, so odd products keep their half: a = 3, t = 1 gives
            ' ½×1×3＝1.5m.
            hyouji("距離＝面積＝½×" & t & "×" & a * t & "＝" & a * t * t / 2 & "m", Label6)
            hyouji(t & "秒で" & a * t * t / 2 & "m" & vbLf, Label7)
            Wait(ti * 10)
        Next

        hyouji("距離は時間の2乗に比例する。" & vbLf & "時間をx，距離をyとすると" & vbLf & "　y＝½×" & a & "×x²（放物線）", Label8)

        Button1.Text = "説明終了"
        Button1.BackColor = Color.Red
        Button1.Enabled = True
    End Sub

    ' Draws the grid (60 px a second, 60 px a speed of a m/s), the axes and the line v = a×t.
    Sub keisen(a As Integer)
        Dim k As Integer
        Dim ft As New Font("ＭＳ　Ｐ明朝", 9.0F)

        For k = 0 To 6
            gg.DrawLine(Pens.Gray, 50 + 60 * k, 40, 50 + 60 * k, 400)
            gg.DrawLine(Pens.Gray, 50, 400 - 60 * k, 410, 400 - 60 * k)
            gg.DrawString(k, ft, Brushes.Black, 46 + 60 * k, 405)
            gg.DrawString(a * k, ft, Brushes.Black, 20, 394 - 60 * k)
        Next
        gg.DrawLine(New Pen(Color.Black, 3), 50, 20, 50, 400)
        gg.DrawLine(New Pen(Color.Black, 3), 50, 400, 425, 400)
        gg.DrawString("速さ（m/秒）", ft, Brushes.Black, 55, 15)
        gg.DrawString("時間（秒）", ft, Brushes.Black, 378, 383)
        ' The red line always runs 60 px up for every 60 px across; only the a×k captions change
        ' with a, so the same line stands for v = a×t for any a.
        gg.DrawLine(New Pen(Color.Red, 2), 50, 400, 410, 40)
        PictureBox1.Image = canvas
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        ' Only digits and Backspace are accepted, so a can never be negative.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
