' Runs a drill in multiplying two signed fractions. Button1_Click draws a random problem into
' PictureBox1, works out the reduced product into kota1, kota2 and kotafu, and stamps the problem
' into the record grid canvasall shown on Form22 through monde. The learner answers either as a
' fraction (TextBox7 over TextBox6, with a sign chosen through fukai) or as a decimal in TextBox5;
' uekai selects which. kurikaito grades the answer, draws it onto the problem image, updates the
' counters and calls reportmondai, which overwrites the same grid cell and advances monsu. The han
' flag makes Enter grade a problem only once, while kaitohan and kaisetu let a problem skipped
' through Button6 still advance monsu.
Imports System.Drawing.Drawing2D
Public Class Form21
    ''' <summary>
    ''' monsu is the 1-based number of the current problem and picks its record cell. ba1 and ba2
    ''' are the second fraction's numerator and denominator. uekai is the answer mode: 2 for
    ''' fraction, 3 for integer or decimal, and 1 only before the first problem.
    ''' </summary>
    Public fa1, fa2, ba1, ba2, monsu, monsux, monsuy, uekai As Integer
    Public kotafugo, fugo, fugof, fugob, f1, f2, b1, b2 As String
    ''' <summary>
    ''' kota1 and kota2 end up as the reduced numerator (unsigned) and denominator of the product,
    ''' and kotafu holds its sign. kotafugoa and fukai hold the sign the learner picked: fukai 1 is
    ''' none, 2 is minus and 3 is plus.
    ''' </summary>
    Public fugofa, fugoba, kota1, kota2, kotafu, kotafugoa, fukai As Integer
    ''' <summary>
    ''' Created from Form22's picture box size when this form is built. Form22 displays this same
    ''' Bitmap object, and monde and reportmondai draw into it.
    ''' </summary>
    Public canvasall As New Bitmap(Form22.PictureBox1.Width, Form22.PictureBox1.Height)
    ''' <summary>
    ''' han is True while a problem waits for an answer, so Enter in a text box grades it only once.
    ''' </summary>
    Public kirokuhyouji, han As Boolean
    Public sspeed As Integer
    Public kaitohan As Boolean 'キャンセルボタン使用時にmonsu=monsu+1阻止する。
    Public kaisetu As Boolean '説明ウインドウ表示の有無
    ''' <summary>
    ''' Makes each keypad plus press alternate between showing "+" and showing no sign.
    ''' </summary>
    Public kotafugokai As Boolean

    ''' <summary>
    ''' Gives up on the current problem and shows Form23. Stops before that if no problem has been
    ''' drawn yet. kaisetu is set so that the next Button1_Click still advances monsu, because
    ''' reportmondai never ran for an unanswered problem.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Button1.Show()
        han = False
        Button2.Hide()
        tokikata()
        If PictureBox1.Image Is Nothing Then Exit Sub
        Form23.Show()
        kaisetu = True
        Form23.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        bunseikirikae()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        kotafugoatai()
    End Sub

    ''' <summary>
    ''' Starts at problem 1 in fraction entry with no sign. TextBox1 and TextBox2 stay hidden and
    ''' only hold the expected answer.
    ''' </summary>
    Private Sub Form21_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        fukai = 1
        uekai = 1
        kotafugoa = 1
        Button4.Hide()
        Button1.Text = "問題表示"
        TextBox1.Hide()
        TextBox2.Hide()
        sspeed = 0
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' When the record is shown again, canvasall is reattached so Form22 shows the current grid.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form22.Hide()
        End If

        If kirokuhyouji = True Then
            Form22.Show()
            Form22.PictureBox1.Image = canvasall
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Once monsu passes 76, no new problem is drawn and Form122 is brought up instead.
        If monsu > 76 Then
            Form122.Show()
            Form122.BringToFront()
            Exit Sub
        End If

        ' Counts a problem skipped through Button6 without an answer. kurikaito sets kaitohan, and
        ' its reportmondai has already advanced monsu, so only the unanswered case adds one here.
        If kaitohan = False And kaisetu = True Then monsu += 1
        kaitohan = False
        kaisetu = False

        han = True
        Button2.Show()
        ' Label6 counts problems shown and is the divisor of the rate in kurikaito.
        Label6.Text = (Int32.Parse(Label6.Text) + 1).ToString
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Button1.Text = "次の問題"
        Button1.Hide()
        Form23.Close()
        fukai = 1
        kotafugo = ""
        kotafugoa = 1
        PictureBox1.BringToFront()

        uekai = 1
        ' The bracket template is drawn at 400×100 and then stretched to 300×200 in bmp2, where
        ' the signs, bars, digits and "=" go at fixed pixel positions.
        Dim Bmapa As New Bitmap(400, 100)
        Dim Graphicsa As Graphics = Graphics.FromImage(Bmapa)
        Graphicsa.FillRectangle(Brushes.White, 0, 5, 400, 114)
        Dim Fonta As New Font("ＭＳ　Ｐゴシック", 40)
        Dim Stra As String = "(　  　)　 (　  　)"
        Graphicsa.DrawString(Stra, Fonta, Brushes.Black, 0, 0)
        Graphicsa.Dispose()
        PictureBox1.Image = Bmapa
        Dim bmp As New Bitmap(PictureBox1.Image)
        Dim bmp2 As New Bitmap(PictureBox1.Width, PictureBox1.Height)

        Dim g2 As Graphics = Graphics.FromImage(bmp2)
        g2.InterpolationMode = InterpolationMode.HighQualityBicubic
        g2.DrawImage(bmp, 0, 0, 300, 200)
        g2.DrawString("=", Fonta, Brushes.Black, 265, 40)
        Dim penb As New Pen(Color.Black, 5)
        g2.DrawLine(penb, 55, 69, 105, 69)
        g2.DrawLine(penb, 205, 69, 255, 69)

        Dim rnd As New Random()
        Dim kake As Integer = rnd.Next(0, 2)
        fugo = "×"
        g2.DrawString(fugo, Fonta, Brushes.Black, 113, 40)


        Dim fugo1 As Integer = rnd.Next(0, 2)

        If fugo1 = 1 Then
            fugof = "+"
            fugofa = 1
            g2.DrawString(fugof, Fonta, Brushes.Black, 10, 40)
        Else
            fugof = "-"
            fugofa = -1
            g2.DrawString(fugof, Fonta, Brushes.Black, 16, 40)
        End If
        Dim fugo2 As Integer = rnd.Next(0, 2)

        If fugo2 = 1 Then
            fugob = "+"
            fugoba = 1
            g2.DrawString(fugob, Fonta, Brushes.Black, 161, 40)
        Else
            fugob = "-"
            fugoba = -1
            g2.DrawString(fugob, Fonta, Brushes.Black, 167, 40)
        End If

        ' Numerators run 1..10 and denominators 2..10. The loop keeps the largest common divisor
        ' up to 9, which covers every pair except 10/10; for that pair it finds 5 and gives 2/2,
        ' which the check below turns into 9/10.
        Dim bunsi As Integer = rnd.Next(1, 11)
        Dim bunbo As Integer = rnd.Next(2, 11)
        Dim yaku As Integer = 1
        Dim a As Integer = 1
        Do
            If bunsi Mod a = 0 And bunbo Mod a = 0 Then
                yaku = a
            End If
            a += 1
        Loop Until a > 9

        ' Integer /= divides as Double and converts back, which is exact here because yaku divides
        ' both values.
        bunsi /= yaku
        bunbo /= yaku

        ' A fraction that reduces to a whole number is replaced by its original numerator minus
        ' one over its original denominator, for example 6/3 → 2/1 → 5/3. The denominator divides
        ' the old numerator, so the new pair shares no factor, and the fraction stays reduced and
        ' not whole.
        If bunsi Mod bunbo = 0 Then
            bunsi = bunsi * yaku - 1
            bunbo = bunbo * yaku
        End If

        f1 = bunsi.ToString
        f2 = bunbo.ToString
        ' The second fraction is made the same way.
        ba1 = rnd.Next(1, 11)
        ba2 = rnd.Next(2, 11)
        yaku = 1
        a = 1

        Do
            If ba1 Mod a = 0 And ba2 Mod a = 0 Then
                yaku = a
            End If
            a += 1
        Loop Until a > 9

        ba1 /= yaku
        ba2 /= yaku

        If ba1 Mod ba2 = 0 Then
            ba1 = ba1 * yaku - 1
            ba2 = ba2 * yaku
        End If
        b1 = ba1.ToString
        b2 = ba2.ToString

        ' A two-digit 10 is drawn 16 pixels further left to stay over the bar. No other value can
        ' have two digits.
        If bunsi = 10 Then
            g2.DrawString(f1, Fonta, Brushes.Black, 39, 15)
        Else
            g2.DrawString(f1, Fonta, Brushes.Black, 55, 15)
        End If

        If ba1 = 10 Then
            g2.DrawString(b1, Fonta, Brushes.Black, 190, 15)
        Else
            g2.DrawString(b1, Fonta, Brushes.Black, 206, 15)
        End If

        If bunbo = 10 Then
            g2.DrawString(f2, Fonta, Brushes.Black, 39, 65)
        Else
            g2.DrawString(f2, Fonta, Brushes.Black, 55, 65)
        End If

        If ba2 = 10 Then
            g2.DrawString(b2, Fonta, Brushes.Black, 190, 65)
        Else
            g2.DrawString(b2, Fonta, Brushes.Black, 206, 65)
        End If

        PictureBox1.Image = bmp2
        g2.Dispose()
        Fonta.Dispose()
        penb.Dispose()
        bmp.Dispose()
        ' The drawn signs are applied here, so the product numerator carries the sign. For
        ' example, −3/4 × +2/5 gives kota1 = −6 and kota2 = 20.
        bunsi = bunsi * fugofa
        ba1 = ba1 * fugoba
        kota2 = bunbo * ba2
        kota1 = bunsi * ba1
        yaku = 1
        a = 1
        ' Both denominators are at most 10, so |kota1| and kota2 are at most 100, and divisors up
        ' to 100 give the full gcd. VB's Mod on a negative keeps the dividend's sign, so a zero
        ' remainder still means divisible. The example reduces by 2 to −3/10, leaving kota1 = 3
        ' and kotafu = −1.
        Do
            If kota1 Mod a = 0 And kota2 Mod a = 0 Then
                yaku = a
            End If
            a += 1
        Loop Until a > 100

        kota1 /= yaku
        kota2 /= yaku
        If kota1 >= 0 Then
            kotafu = 1
        ElseIf kota1 < 0 Then
            kotafu = -1
        End If
        kota1 = Math.Abs(kota1)
        ' Holds the signed expected answer, −3 and 10 in the example.
        TextBox1.Text = (kota1 * kotafu)
        TextBox2.Text = kota2
        ' Each new problem starts in fraction mode with no sign chosen.
        uekai = 2
        fukai = 1
        Label1.Text = ""
        PictureBox2.BringToFront()
        Label1.BringToFront()
        Label2.BringToFront()
        TextBox6.BringToFront()
        TextBox7.BringToFront()
        Button4.Show()
        Button5.Text = "整数"
        TextBox6.Focus()
        ' monde stamps the bare problem into its record cell; reportmondai later overwrites that
        ' cell with the graded version.
        kaitomae()
        monde()
        Me.BringToFront()

        If kaitohan = False And kaisetu = True Then monsu += 1
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' The fraction boxes take only digits and Backspace, so the keypad sign, "*" and "/" keys work
    ''' as commands in KeyDown without inserting text.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' PictureBox3 shows one of four fixed status panels; each builds a new bitmap and replaces the
    ''' image. This one asks for an answer and a click on the answer button.
    ''' </summary>
    Sub kaitomae()
        Dim bmp As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(bmp)
        Dim font As New Font("Arial", 20)

        g3.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g3.DrawString("答えを入れ", font, Brushes.SlateGray, 13, 25)
        g3.DrawString("解答クリック", font, Brushes.DimGray, 10, 65)

        g3.Dispose()
        font.Dispose()

        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Panel shown after a correct answer.
    ''' </summary>
    Sub kaitogosei()
        Dim bmp As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(bmp)
        Dim font As New Font("Arial", 40, FontStyle.Bold)
        g3.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g3.DrawString("正解", font, Brushes.Violet, 16, 36)
        g3.Dispose()
        font.Dispose()
        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Panel shown after a wrong answer.
    ''' </summary>
    Sub kaitogomati()
        Dim bmp As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(bmp)
        Dim font As New Font("Arial", 30)
        g3.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g3.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g3.DrawString("間違い", font, Brushes.Gray, 16, 39)
        g3.Dispose()
        font.Dispose()
        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Panel shown after giving up, asking for a click on the next problem.
    ''' </summary>
    Sub tokikata()
        Dim bmp As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(bmp)
        Dim font As New Font("Arial", 20)

        g3.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g3.DrawString("次の問題を", font, Brushes.SlateGray, 13, 25)
        g3.DrawString("　クリック", font, Brushes.DimGray, 20, 65)

        g3.Dispose()
        font.Dispose()

        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Places problem monsu in a grid of 15 rows of 30 px per column, with columns 150 px apart and
    ''' each image shrunk to 110×30. For example, monsu 15 goes to row 15, column 1 (y 420), and
    ''' monsu 16 goes to row 1, column 2 (x 150, y 0).
    ''' </summary>
    Sub monde()
        If kirokuhyouji = True Then Form22.Show()
        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If
        monsux = Math.Ceiling(monsu / 15)

        ' Form22 shows canvasall itself, so its current image is copied into a separate Bitmap and
        ' redrawn before the new cell is added.
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Form22.PictureBox1.Image IsNot Nothing Then
            Dim canvas2 As New Bitmap(Form22.PictureBox1.Image)
            g.DrawImage(canvas2, 0, 0 _
                , Form22.PictureBox1.Width, Form22.PictureBox1.Height)
            canvas2.Dispose()
        End If
        g.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form22.PictureBox1.Image = canvasall
    End Sub

    ''' <summary>
    ''' Same drawing as monde, but with the graded image. It lands in the same cell because monsu
    ''' has not changed since monde; afterwards monsu moves on to the next cell.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji = True Then Form22.Show()
        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If
        monsux = Math.Ceiling(monsu / 15)

        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Form22.PictureBox1.Image IsNot Nothing Then
            Dim canvas2 As New Bitmap(Form22.PictureBox1.Image)
            g.DrawImage(canvas2, 0, 0 _
                , Form22.PictureBox1.Width, Form22.PictureBox1.Height)
            canvas2.Dispose()
        End If
        g.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form22.PictureBox1.Image = canvasall
        monsu += 1
    End Sub

    ''' <summary>
    ''' Returns at once if no problem has been drawn yet.
    ''' </summary>
    Sub kurikaito()
        If PictureBox1.Image Is Nothing Then Exit Sub
        Button2.Hide()
        Button1.Show()
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvas)

        Dim pen1 As New Pen(Color.Black, 5)
        Dim Fonta As New Font("Arial", 40)
        Dim kotae As Single
        ' The answer as a Single, used only in integer mode; −3/10 gives −0.3.
        kotae = kota1 / kota2 * kotafu

        If uekai = 2 Then
            ' Empty input leaves the problem pending: Button2 comes back and han returns to True,
            ' so Enter can grade again.
            If TextBox6.Text = "" Or TextBox7.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' The fraction must match the reduced answer exactly in numerator, denominator and
            ' sign, and no sign and "+" both count as positive. A denominator of 1 is never
            ' correct here, so a whole-number product such as 3/2 × 2/3 must be entered in the
            ' integer box.
            If kotafu = kotafugoa And kota1 = TextBox7.Text And kota2 = TextBox6.Text And TextBox6.Text <> 1 Then
                ' The tint covers the answer area to the right of "=".
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Int32.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                kaitogomati()
                Label13.Text = (Int32.Parse(Label13.Text) + 1).ToString
                If CheckBox1.Checked = True Then
                    Form23.Show()
                    Form23.Focus()
                End If
            End If
        End If

        If uekai = 3 Then
            If TextBox5.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' Compared as text against Single.ToString under the current culture. The entry must
            ' match that string exactly: 3/2 needs "1.5", and "1.50" is marked wrong.
            If kotae.ToString = TextBox5.Text Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Int32.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                kaitogomati()
                Label13.Text = (Int32.Parse(Label13.Text) + 1).ToString
                If CheckBox1.Checked = True Then
                    Form23.Show()
                    Form23.Focus()
                End If
            End If
        End If

        ' The rate is correct × 100 / problems shown, computed as a Double. Two correct out of
        ' three shows 66.6666666666667.
        Label10.Text = (Int32.Parse(Label8.Text) * 100 / Int32.Parse(Label6.Text)).ToString
        If uekai = 3 Then
            g.DrawString(TextBox5.Text, Fonta, Brushes.Black, 310, 40)
        End If

        ' The typed fraction is drawn after "=". The bar is 27 px plus 25 px per digit of the
        ' longer part, and each part's offset is that length divided by its digit count plus one.
        ' For 3 over 10 (m = 1, n = 2), the bar runs from 330 to 407, the numerator sits at 346.5
        ' and the denominator at about 330.3.
        If uekai = 2 And fukai = 1 Then
            Dim m As Integer = TextBox7.TextLength
            Dim n As Integer = TextBox6.TextLength

            g.DrawLine(pen1, 330, 69, 357 + 25 * Math.Max(m, n), 69)

            g.DrawString(TextBox7.Text, Fonta, Brushes.Black, 298 + (47 + 25 * Math.Max(m, n)) / (m + 1), 10)
            g.DrawString(TextBox6.Text, Fonta, Brushes.Black, 298 + (47 + 25 * Math.Max(m, n)) / (n + 1), 69)

        End If
        ' With a sign chosen, the sign sits at 310 and the whole fraction shifts 25 px right.
        If uekai = 2 And fukai = 2 Then
            Dim m As Integer = TextBox7.TextLength
            Dim n As Integer = TextBox6.TextLength
            g.DrawString("-", Fonta, Brushes.Black, 310, 40)

            g.DrawLine(pen1, 355, 69, 382 + 25 * Math.Max(m, n), 69)

            g.DrawString(TextBox7.Text, Fonta, Brushes.Black, 323 + (47 + 25 * Math.Max(m, n)) / (m + 1), 10)
            g.DrawString(TextBox6.Text, Fonta, Brushes.Black, 323 + (47 + 25 * Math.Max(m, n)) / (n + 1), 69)
        End If

        If uekai = 2 And fukai = 3 Then
            Dim m As Integer = TextBox7.TextLength
            Dim n As Integer = TextBox6.TextLength
            g.DrawString("+", Fonta, Brushes.Black, 310, 40)
            g.DrawLine(pen1, 355, 69, 382 + 25 * Math.Max(m, n), 69)
            g.DrawString(TextBox7.Text, Fonta, Brushes.Black, 323 + (47 + 25 * Math.Max(m, n)) / (m + 1), 10)
            g.DrawString(TextBox6.Text, Fonta, Brushes.Black, 323 + (47 + 25 * Math.Max(m, n)) / (n + 1), 69)
        End If

        PictureBox1.Image = canvas
        PictureBox1.BringToFront()
        g.Dispose()
        pen1.Dispose()
        Fonta.Dispose()
        ' Marks the problem as answered, so a later Button6 followed by Button1_Click does not
        ' advance monsu a second time.
        kaitohan = True

        reportmondai()

    End Sub

    ''' <summary>
    ''' Enter grades only while han is True and clears han first; otherwise it moves focus to
    ''' Button1 to go on. Keypad "/" switches to fraction mode and moves to the denominator box.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = True Then
                han = False
                kurikaito()
            Else
                Button1.Focus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keypad "*" jumps to the numerator box, "+" alternates between no sign and "+", and "−" sets
    ''' minus. These match kotafugoatai's states: fukai 1, 3 and 2.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = True Then
                han = False
                kurikaito()
            Else
                Button1.Focus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If

        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai = True Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If

    End Sub

    ''' <summary>
    ''' Same key handling as TextBox6, with "*" going back to the denominator box.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = True Then
                han = False
                kurikaito()
            Else
                Button1.Focus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai = True Then
                kotafugo = "+"
                kotafugoa = 1
                fukai = 3
                Label1.Text = kotafugo
                kotafugokai = False
            Else
                kotafugo = ""
                kotafugoa = 1
                fukai = 1
                Label1.Text = kotafugo
                kotafugokai = True
            End If
        End If

        If e.KeyCode = Keys.Subtract Then
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If
    End Sub

    ''' <summary>
    ''' Button4 cycles the sign from none to "−" to "+" and back to none (fukai 1 → 2 → 3 → 1),
    ''' keeping kotafugoa at the matching factor.
    ''' </summary>
    Sub kotafugoatai()
        fukai += 1
        If fukai > 3 Then fukai = 1
        If fukai = 1 Then
            kotafugo = ""
            kotafugoa = 1
        End If
        If fukai = 2 Then
            kotafugo = "-"
            kotafugoa = -1
        End If
        If fukai = 3 Then
            kotafugo = "+"
            kotafugoa = 1
        End If
        TextBox6.Focus()
        Label1.Text = kotafugo
    End Sub

    ''' <summary>
    ''' Switches uekai between 2 and 3; from the starting value 1 it goes to 2. Button5's caption
    ''' names the mode it will switch to next.
    ''' </summary>
    Sub bunseikirikae()
        uekai += 1
        If uekai > 3 Then uekai = 2
        If uekai = 2 Then
            PictureBox2.BringToFront()
            Label1.BringToFront()
            Label2.BringToFront()
            TextBox6.BringToFront()
            TextBox7.BringToFront()
            Button4.Show()
            Button5.Text = "整数"
        End If
        If uekai = 3 Then
            PictureBox2.BringToFront()
            TextBox5.BringToFront()
            Button4.Hide()
            Button5.Text = "分数"
            TextBox5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The decimal box also accepts "-" and "."; their position within the entry is not checked.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes the helper forms.
    ''' </summary>
    Private Sub Form21_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form22.Close()
        Form23.Close()
        Form24.Close()
        Form25.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking the status panel lists the keyboard shortcuts.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" & vbLf & vbLf & "　" + "分数と整数の切替えは，「/」でも切替えができます。" & vbLf & vbLf &
                       "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & vbLf & vbLf &
                       "　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kurikaito()
        End If
    End Sub
End Class
