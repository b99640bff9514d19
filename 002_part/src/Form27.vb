Public Class Form27
    ''' <summary>
    ''' Drawing surface for the graph: 40 pixels per unit, with the origin at pixel (210, 330), so
    ''' the x axis spans about -5 to 5 and the y axis about -8 to 8.
    ''' </summary>
    Friend img As New Bitmap(420, 660)
    ''' <summary>
    ''' Created once from img, so each curve is drawn on top of earlier ones until memori paints the
    ''' bitmap white again.
    ''' </summary>
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fnt As New Font("ＭＳ　Ｐ明朝", 10)
    Dim mypen1 As New Pen(Color.Black, 1)
    Dim mypen2 As New Pen(Color.Black, 3)

    Dim i As Integer
    Dim kx, ky As Integer
    Dim s As String
    Dim irob As Brush

    ''' <summary>
    ''' Sign flag kept alongside Label9: True goes with "-" and False with an empty label; Button4
    ''' and the "+"/"-" keys in TextBox2 and TextBox3 change both together.
    ''' </summary>
    Dim ta As Boolean

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim a As Single

        ' Only an empty box (a = 1) and a lone "-" (a = -1) are handled here. Any other text goes
        ' to Single.TryParse, and text that is not a number gets the message below.
        If TextBox1.Text = "" Or TextBox1.Text = "-" Then
            If TextBox1.Text = "" Then
                a = 1
            End If
            If TextBox1.Text = "-" Then
                a = -1
            End If
        ElseIf Not Single.TryParse(TextBox1.Text, a) Then
            MessageBox.Show("絶対値が0より大きく11以下の値にして下さい")
            Exit Sub
        End If

        If Math.Abs(a) > 11 Then
            MessageBox.Show("絶対値が0より大きく11以下の値にして下さい")
            Exit Sub
        End If

        kx = 210

        ky = 330

        ' Pixel height of y = a·x² at x = 1, rounded to an integer; for example a = 0.5 gives 20,
        ' so at x = 2 the point sits 4·20 = 80 px (2 units) above the origin.
        Dim xk As Integer = CType(40 * a, Integer)

        ' Thirteen samples from x = -6 to 6. Screen y is ky minus x²·xk because pixel y grows
        ' downward; unary minus binds before "*", so -6 * -6 is 36. The points at x = ±6 fall at
        ' pixels -30 and 450, outside the 420-wide bitmap, and are clipped.
        Dim p1 As New Point(-6 * 40 + kx, ky - -6 * -6 * xk)
        Dim p2 As New Point(-5 * 40 + kx, ky - -5 * -5 * xk)
        Dim p3 As New Point(-4 * 40 + kx, ky - -4 * -4 * xk)
        Dim p4 As New Point(-3 * 40 + kx, ky - -3 * -3 * xk)
        Dim p5 As New Point(-2 * 40 + kx, ky - -2 * -2 * xk)
        Dim p6 As New Point(-1 * 40 + kx, ky - -1 * -1 * xk)
        Dim p7 As New Point(0 * 40 + kx, ky - 0 * 0 * xk)
        Dim p8 As New Point(1 * 40 + kx, ky - 1 * 1 * xk)
        Dim p9 As New Point(2 * 40 + kx, ky - 2 * 2 * xk)
        Dim p10 As New Point(3 * 40 + kx, ky - 3 * 3 * xk)
        Dim p11 As New Point(4 * 40 + kx, ky - 4 * 4 * xk)
        Dim p12 As New Point(5 * 40 + kx, ky - 5 * 5 * xk)
        Dim p13 As New Point(6 * 40 + kx, ky - 6 * 6 * xk)
        Dim pts() As Point = {p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13}
        ' Black is the default; irokime then replaces it with the colour picked in ComboBox1.
        irob = Brushes.Black
        Call irokime()
        Dim mypen3 As New Pen(irob, 3)
        ' A cardinal spline with tension 0.5 smooths the thirteen samples into a parabola.
        g.DrawCurve(mypen3, pts, 0.5)
        mypen3.Dispose()

        ' Reassigning the image makes the picture box show the updated bitmap.
        PictureBox1.Image = img
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call memori()
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Clears the bitmap and redraws the grid and axes. Grid lines start at offset 10, so 210 =
    ''' 5·40 + 10 and 330 = 8·40 + 10 both land on grid lines, and the thick axes line up with them.
    ''' </summary>
    Public Sub memori()

        g.FillRectangle(Brushes.White, 0, 0, 420, 660)
        g.DrawRectangle(mypen2, 0, 0, 419, 659)
        For i = 0 To 10
            g.DrawLine(mypen1, i * 40 + 10, 0, i * 40 + 10, 660)
        Next
        For i = 0 To 16
            g.DrawLine(mypen1, 0, i * 40 + 10, 420, i * 40 + 10)

        Next
        g.DrawLine(mypen2, 210, 0, 210, 660)
        g.DrawLine(mypen2, 0, 330, 420, 330)

        For i = 0 To 10
            s = (i - 5).ToString
            ' Single-character labels get two leading spaces so they line up roughly with
            ' two-character ones such as "-5".
            If s.Length = 1 Then
                s = "  " & s
            End If
            g.DrawString(s, fnt, Brushes.Black, i * 40, 330)
        Next
        For i = 1 To 8
            s = i.ToString
            If s.Length = 1 Then
                s = "  " & s
            End If
            g.DrawString(s, fnt, Brushes.Black, 190, 320 - i * 40)
        Next
        For i = 1 To 8
            s = (i * -1).ToString
            If s.Length = 1 Then
                s = "  " & s
            End If
            g.DrawString(s, fnt, Brushes.Black, 190, 320 + i * 40)
        Next

    End Sub

    ''' <summary>
    ''' Flips the sign that Button3 applies to the fraction, keeping ta and Label9 in step.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If ta = True Then
            Label9.Text = ""
            ta = False
            Exit Sub
        End If
        If ta = False Then
            Label9.Text = "-"
            ta = True
        End If
    End Sub

    Public Sub irokime()

        ' SelectedItem is Nothing when no colour is chosen, and that falls to Case Else (black).
        Dim com As String = ComboBox1.SelectedItem


        Select Case com

            Case "黒"
                irob = Brushes.Black
            Case "青"
                irob = Brushes.Blue
            Case "緑"
                irob = Brushes.Green
            Case "赤"
                irob = Brushes.Red
            Case "紺"
                irob = Brushes.Navy
            Case "紫"
                irob = Brushes.Fuchsia
            Case "桃"
                irob = Brushes.DeepPink
            Case "茶"
                irob = Brushes.SaddleBrown
            Case "橙"
                irob = Brushes.OrangeRed


            Case Else
                irob = Brushes.Black

        End Select

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If TextBox2.Text = "" Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If

        ' Numerator; the KeyPress handler limits typed input to digits.
        Dim i As Integer = CType(TextBox2.Text, Integer)


        If TextBox3.Text = "" Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If

        Dim k As Integer = CType(TextBox3.Text, Integer)

        ' "/" divides in floating point, so a zero denominator gives infinity or, over a zero
        ' numerator, NaN; both stop here.
        If Math.Abs(i / k) > 8 Or k = 0 Then
            MessageBox.Show("分子/分母の絶対値が0より大きく8以下の値にして下さい")
            Exit Sub
        End If

        kx = 210

        ky = 330

        ' The division is done in floating point before rounding: 1/3 gives 40/3 ≈ 13.33, so xk =
        ' 13, and at x = 3 the point is 9·13 = 117 px up, slightly below the exact 120.
        Dim xk As Integer = CType(40 * i / k, Integer)

        If Label9.Text = "" Then
            xk = xk
        End If

        ' The sign comes only from Label9, because the "-" key is not allowed into the numerator
        ' or denominator boxes.
        If Label9.Text = "-" Then
            xk = xk * -1
        End If

        Dim p1 As New Point(-6 * 40 + kx, ky - -6 * -6 * xk)
        Dim p2 As New Point(-5 * 40 + kx, ky - -5 * -5 * xk)
        Dim p3 As New Point(-4 * 40 + kx, ky - -4 * -4 * xk)
        Dim p4 As New Point(-3 * 40 + kx, ky - -3 * -3 * xk)
        Dim p5 As New Point(-2 * 40 + kx, ky - -2 * -2 * xk)
        Dim p6 As New Point(-1 * 40 + kx, ky - -1 * -1 * xk)
        Dim p7 As New Point(0 * 40 + kx, ky - 0 * 0 * xk)
        Dim p8 As New Point(1 * 40 + kx, ky - 1 * 1 * xk)
        Dim p9 As New Point(2 * 40 + kx, ky - 2 * 2 * xk)
        Dim p10 As New Point(3 * 40 + kx, ky - 3 * 3 * xk)
        Dim p11 As New Point(4 * 40 + kx, ky - 4 * 4 * xk)
        Dim p12 As New Point(5 * 40 + kx, ky - 5 * 5 * xk)
        Dim p13 As New Point(6 * 40 + kx, ky - 6 * 6 * xk)
        Dim pts() As Point = {p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13}
        irob = Brushes.Black
        Call irokime()
        Dim mypen3 As New Pen(irob, 3)
        g.DrawCurve(mypen3, pts, 0.5)
        mypen3.Dispose()

        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Draws the empty grid at startup so the axes are visible before any curve, then fills the
    ''' colour list.
    ''' </summary>
    Private Sub Form27_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call memori()
        PictureBox1.Image = img
        ta = True
        With Me.ComboBox1
            .Items.Add("青")
            .Items.Add("緑")
            .Items.Add("赤")
            .Items.Add("紺")
            .Items.Add("紫")
            .Items.Add("桃")
            .Items.Add("茶")
            .Items.Add("橙")
        End With

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Lets only digits, backspace, "-" and "." through; text such as "1-2" can still be typed,
        ' and Single.TryParse in Button1 rejects it.
        If ((e.KeyChar < CChar("0") OrElse "9" < e.KeyChar) AndAlso
            (e.KeyChar <> vbBack) AndAlso (e.KeyChar <> CChar("-"))) AndAlso
            e.KeyChar <> "." Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' e.Handled is set before the sign checks, so "+" and "-" never appear in the box but
        ' still set Label9 and ta.
        If ((e.KeyChar < CChar("0") OrElse "9" < e.KeyChar) AndAlso (e.KeyChar <> vbBack)) Then
            e.Handled = True
        End If
        If e.KeyChar = "+" Then
            Label9.Text = ""
            ta = False
            Exit Sub
        End If
        If e.KeyChar = "-" Then
            Label9.Text = "-"
            ta = True

            Exit Sub
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Same rule as the numerator box: the denominator takes digits only, and "+"/"-" set the
        ' sign instead.
        If ((e.KeyChar < CChar("0") OrElse "9" < e.KeyChar) AndAlso (e.KeyChar <> vbBack)) Then
            e.Handled = True
        End If
        If e.KeyChar = "+" Then
            Label9.Text = ""
            ta = False
            Exit Sub
        End If
        If e.KeyChar = "-" Then
            Label9.Text = "-"
            ta = True
            Exit Sub
        End If
    End Sub
End Class
