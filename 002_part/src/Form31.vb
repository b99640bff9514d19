' Runs a drill of signed fraction division. Each press of Button1 draws a random problem of the
' form (±a/b) ÷ (±c/d) as a picture and computes its reduced answer. The learner types the answer
' either as a signed fraction or into a single number box. monde copies a thumbnail of the new
' problem into the shared record bitmap canvasall, which Form32 shows. kurikaito grades the entry,
' stamps the answer onto the picture, updates the count labels and calls reportmondai, which
' redraws that thumbnail and advances monsu. The fields uekai (input mode), fukai and kotafugoa
' (chosen sign), han (Enter may grade) and kaitohan/kaisetu (graded, or explanation opened) carry
' state between the key handlers, the buttons and these methods.
Imports System.Drawing.Drawing2D

Public Class Form31
    ''' <summary>
    ''' monsu is the 1-based slot of the current problem in the record grid, and monsux and monsuy
    ''' are its column and row. uekai is the answer input mode: 2 for fraction entry, 3 for the
    ''' single number box.
    ''' </summary>
    Public fa1, fa2, ba1, ba2, monsu, monsux, monsuy, uekai As Integer
    ''' <summary>
    ''' fugof and fugob are the signs of the first and second fraction, and f1/f2 and b1/b2 are
    ''' their numerators and denominators as drawn. kotafugo is the sign the learner picked for a
    ''' fraction answer.
    ''' </summary>
    Public kotafugo, fugo, fugof, fugob, f1, f2, b1, b2 As String
    ''' <summary>
    ''' fugofa and fugoba hold those signs as +1 or -1. kota1 and kota2 are the reduced answer's
    ''' numerator magnitude and denominator, and kotafu is its sign. kotafugoa is the sign of the
    ''' learner's entry, and fukai is the shown sign choice: 1 none, 2 minus, 3 plus.
    ''' </summary>
    Public fugofa, fugoba, kota1, kota2, kotafu, kotafugoa, fukai As Integer
    ''' <summary>
    ''' Record image of all problems, sized from Form32's picture box when this form is constructed.
    ''' monde and reportmondai draw into it, and Form32 displays it.
    ''' </summary>
    Public canvasall As Bitmap = New Bitmap(Form32.PictureBox1.Width, Form32.PictureBox1.Height)
    ''' <summary>
    ''' kirokuhyouji tells whether the record form is shown. han is True only while Enter in an
    ''' answer box may grade the current problem.
    ''' </summary>
    Public kirokuhyouji, han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan is set once the current problem is graded, and kaisetu once its explanation form is
    ''' opened. Button1_Click reads both to decide whether to skip a record slot. kotafugokai
    ''' decides what the Add key sets next.
    ''' </summary>
    Public kaitohan, kaisetu, kotafugokai As Boolean

    ''' <summary>
    ''' Opens the explanation form. Grading is disarmed and the grade button hidden, so only moving
    ''' on remains. kaisetu is set so the next problem takes a fresh record slot.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        han = False
        Button2.Hide()
        Call tokikata()
        If PictureBox1.Image Is Nothing Then Exit Sub
        Form33.Show()
        kaisetu = True
        Form33.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call bunseikirikae()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call kotafugoatai()
    End Sub


    ''' <summary>
    ''' Initial state: record shown, first slot, no sign chosen. TextBox1 and TextBox2 stay hidden
    ''' and only hold the computed answer.
    ''' </summary>
    Private Sub Form31_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    ''' Toggles the record form. When it becomes visible it is handed canvasall again, because the
    ''' bitmap keeps being drawn while the form is hidden.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form32.Hide()
        End If
        If kirokuhyouji Then
            Form32.Show()
            Form32.PictureBox1.Image = canvasall
        End If
    End Sub

    ''' <summary>
    ''' Grade button. han is cleared first so a later Enter in an answer box does not grade the same
    ''' problem again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        Call kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Past problem 76 no new problem is made and Form123 is shown instead.
        If monsu > 76 Then
            Form123.Show()
            Form123.BringToFront()
            Exit Sub
        End If

        ' The explanation was opened without grading, so reportmondai never ran for this problem.
        ' monsu is advanced here, otherwise the next thumbnail would overwrite the one monde drew.
        If kaitohan = False And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False

        han = True
        Button2.Show()

        ' Label6 counts problems shown and is the denominator of kurikaito's percentage.
        Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Button1.Text = "次の問題"
        Button1.Hide()
        Form33.Close()

        fukai = 1

        kotafugo = ""
        kotafugoa = 1
        PictureBox1.BringToFront()
        uekai = 1
        ' A template with two empty parentheses is drawn at 400x100 and then stretched to 300x200.
        ' The '=', the fraction bars, the division sign and the numbers are then drawn at fixed
        ' positions on top.
        Dim bmp0 As New Bitmap(400, 100)
        Dim g0 As Graphics = Graphics.FromImage(bmp0)
        g0.FillRectangle(Brushes.White, 0, 5, 400, 114)
        Dim font0 As New Font("ＭＳ　Ｐゴシック", 40)
        Dim fu0 As String = "(　  　)　 (　  　)"
        g0.DrawString(fu0, font0, Brushes.Black, 0, 0)

        g0.Dispose()
        PictureBox1.Image = bmp0
        Dim sbmp0 As Bitmap = New Bitmap(PictureBox1.Image)
        Dim dbmp0 As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim dg0 As Graphics = Graphics.FromImage(dbmp0)
        dg0.InterpolationMode = InterpolationMode.HighQualityBicubic
        dg0.DrawImage(sbmp0, 0, 0, 300, 200)
        dg0.DrawString("=", font0, Brushes.Black, 265, 40)
        Dim aka0 As New Pen(Color.Black, 5.0F)
        dg0.DrawLine(aka0, 55, 69, 105, 69)
        dg0.DrawLine(aka0, 205, 69, 255, 69)


        Dim rnd As System.Random = New System.Random()
        Dim faran As Integer = rnd.Next(0, 2)
        fugo = "÷"
        dg0.DrawString(fugo, font0, Brushes.Black, 113, 40)
        ' Each fraction's sign is picked independently with equal chance. The minus glyph is drawn
        ' 6 pixels further right than the plus.
        Dim fran As Integer = rnd.Next(0, 2)
        If fran = 1 Then
            fugof = "+"
            fugofa = 1
            dg0.DrawString(fugof, font0, Brushes.Black, 10, 40)
        Else
            fugof = "-"
            fugofa = -1
            dg0.DrawString(fugof, font0, Brushes.Black, 16, 40)
        End If
        Dim bran As Integer = rnd.Next(0, 2)
        If bran = 1 Then
            fugob = "+"
            fugoba = 1
            dg0.DrawString(fugob, font0, Brushes.Black, 161, 40)
        Else
            fugob = "-"
            fugoba = -1
            dg0.DrawString(fugob, font0, Brushes.Black, 167, 40)
        End If

        '符号のついた分数の除法
        Dim bunsi As Integer = rnd.Next(1, 11)
        ' The numerator is 1 to 10 and the denominator 2 to 10. The loop keeps the largest divisor
        ' up to 9 that both share, which reduces the fraction.
        Dim bunbo As Integer = rnd.Next(2, 11)

        Dim a As Integer = 1
        For i = 1 To 9
            If bunsi Mod i = 0 And bunbo Mod i = 0 Then a = i
        Next
        bunsi = bunsi / a
        bunbo = bunbo / a
        ' A fraction that reduces to a whole number is replaced by one just below it. For example,
        ' 6/3 reduces to 2/1 and becomes (2*3-1)/3 = 5/3. The pair 10/10 reduces only by 5, to
        ' 2/2, and becomes 9/10.
        If bunsi Mod bunbo = 0 Then
            bunsi = bunsi * a - 1
            bunbo = bunbo * a
        End If

        f1 = bunsi.ToString
        f2 = bunbo.ToString

        ba1 = rnd.Next(1, 11)
        ba2 = rnd.Next(2, 11)

        a = 1
        For i = 1 To 9
            If ba1 Mod i = 0 And ba2 Mod i = 0 Then a = i
        Next
        ba1 = ba1 / a
        ba2 = ba2 / a
        If ba1 Mod ba2 = 0 Then
            ba1 = ba1 * a - 1
            ba2 = ba2 * a
        End If

        b1 = ba1.ToString
        b2 = ba2.ToString


        ' A two-digit 10 starts 16 pixels further left so it stays centred over the fraction bar.
        If bunsi = 10 Then
            dg0.DrawString(f1, font0, Brushes.Black, 39, 15)
        Else
            dg0.DrawString(f1, font0, Brushes.Black, 55, 15)
        End If
        If ba1 = 10 Then
            dg0.DrawString(b1, font0, Brushes.Black, 190, 15)
        Else
            dg0.DrawString(b1, font0, Brushes.Black, 206, 15)
        End If
        If bunbo = 10 Then
            dg0.DrawString(f2, font0, Brushes.Black, 39, 65)
        Else
            dg0.DrawString(f2, font0, Brushes.Black, 55, 65)
        End If
        If ba2 = 10 Then
            dg0.DrawString(b2, font0, Brushes.Black, 190, 65)
        Else
            dg0.DrawString(b2, font0, Brushes.Black, 206, 65)
        End If

        PictureBox1.Image = dbmp0
        dg0.Dispose()
        font0.Dispose()
        aka0.Dispose()
        sbmp0.Dispose()

        ' The first sign goes onto its numerator and the second onto its denominator, since that
        ' denominator becomes a numerator after taking the reciprocal. For example, -3/4 ÷ +2/5
        ' gives kota1 = -3*5 = -15 and kota2 = 4*2 = 8.
        bunsi = bunsi * fugofa
        ba2 = ba2 * fugoba
        '分数の除法は逆数をかける
        kota2 = bunbo * ba1
        kota1 = bunsi * ba2

        ' All parts are at most 10, so both products stay within 100 and the divisor search up to
        ' 100 finds their greatest common divisor. Mod of a negative value is still 0 when the
        ' divisor fits. -15 and 8 share only 1, so the answer stays -15/8.
        a = 1
        For i = 1 To 100
            If kota1 Mod i = 0 And kota2 Mod i = 0 Then a = i
        Next
        kota1 = kota1 / a
        kota2 = kota2 / a

        ' The sign is split off so kota1 keeps only the magnitude. Every numerator stays at least
        ' 1, so kota1 is never 0.
        If kota1 >= 0 Then
            kotafu = 1
        ElseIf kota1 < 0 Then
            kotafu = -1
        End If
        kota1 = Math.Abs(kota1)

        ' The hidden boxes keep the signed answer: -15 and 8 in the example.
        TextBox1.Text = (kota1 * kotafu)
        TextBox2.Text = kota2

        ' A new problem always starts in fraction mode with no sign shown, and the fraction
        ' controls are brought to the front.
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
        ' kaitomae shows the answer prompt, and monde records the unanswered problem in its slot
        ' before any grading.
        Call kaitomae()
        Call monde()
        Me.BringToFront()
        If kaitohan = False And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' Fraction boxes accept only digits and Backspace. The '+', '-', '*' and '/' characters are
    ''' never inserted, so those keys act only as the KeyDown commands.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
            AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
            AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Status panel shown before answering: asks for the answer and a click on the grade button.
    ''' </summary>
    Sub kaitomae()
        Dim bmp9 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g9 As Graphics = Graphics.FromImage(bmp9)
        Dim font9 As New Font("Arial", 20)

        g9.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g9.DrawString("答えを入れ", font9, Brushes.SlateGray, 13, 25)
        g9.DrawString("解答クリック", font9, Brushes.DimGray, 10, 65)
        g9.Dispose()
        font9.Dispose()
        PictureBox3.Image = bmp9
    End Sub
    ''' <summary>
    ''' Status panel for a correct answer.
    ''' </summary>
    Sub kaitogosei()
        Dim bmp9 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g9 As Graphics = Graphics.FromImage(bmp9)
        Dim font9 As New Font("Arial", 40, FontStyle.Bold)

        g9.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g9.DrawString("正解", font9, Brushes.Violet, 16, 36)
        g9.Dispose()
        font9.Dispose()
        PictureBox3.Image = bmp9
    End Sub
    ''' <summary>
    ''' Status panel for a wrong answer.
    ''' </summary>
    Sub kaitogomati()
        Dim bmp9 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g9 As Graphics = Graphics.FromImage(bmp9)
        Dim font9 As New Font("Arial", 30)

        g9.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g9.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g9.DrawString("間違い", font9, Brushes.Gray, 16, 39)
        g9.Dispose()
        font9.Dispose()
        PictureBox3.Image = bmp9
    End Sub
    ''' <summary>
    ''' Status panel that prompts for the next problem.
    ''' </summary>
    Sub tokikata()
        Dim bmp9 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g9 As Graphics = Graphics.FromImage(bmp9)
        Dim font9 As New Font("Arial", 20)

        g9.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g9.DrawString("次の問題を", font9, Brushes.SlateGray, 13, 25)
        g9.DrawString("　クリック", font9, Brushes.DimGray, 20, 65)
        g9.Dispose()
        font9.Dispose()
        PictureBox3.Image = bmp9
    End Sub

    ''' <summary>
    ''' Places a thumbnail of the current picture into canvasall, after first drawing Form32's
    ''' current image back over it. Slots fill 15 rows of 30 pixels per column, and columns are 150
    ''' pixels apart. For example, monsu 16 gives row 1, column 2, at (150, 0), while monsu 15 gives
    ''' row 15, column 1, at (0, 420).
    ''' </summary>
    Sub monde()
        If kirokuhyouji = True Then Form32.Show()
        monsuy = monsu Mod 15
        If monsuy = 0 Then monsuy = 15
        monsux = Math.Ceiling(monsu / 15)
        Dim sbmp10 As Bitmap = New Bitmap(PictureBox1.Image)
        Dim g10 As Graphics = Graphics.FromImage(canvasall)
        g10.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Form32.PictureBox1.Image IsNot Nothing Then
            Dim sbmp8 As Bitmap = New Bitmap(Form32.PictureBox1.Image)
            g10.DrawImage(sbmp8, 0, 0, Form32.PictureBox1.Width, Form32.PictureBox1.Height)
            sbmp8.Dispose()
        End If
        g10.DrawImage(sbmp10, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        g10.Dispose()
        sbmp10.Dispose()

        Form32.PictureBox1.Image = canvasall


    End Sub
    ''' <summary>
    ''' Uses the same placement as monde but runs after grading, so the graded picture replaces the
    ''' thumbnail in the same slot. Only then does monsu move to the next slot.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji = True Then Form32.Show()
        monsuy = monsu Mod 15
        If monsuy = 0 Then monsuy = 15
        monsux = Math.Ceiling(monsu / 15)
        Dim sbmp10 As Bitmap = New Bitmap(PictureBox1.Image)
        Dim g10 As Graphics = Graphics.FromImage(canvasall)
        g10.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Form32.PictureBox1.Image IsNot Nothing Then
            Dim sbmp8 As Bitmap = New Bitmap(Form32.PictureBox1.Image)
            g10.DrawImage(sbmp8, 0, 0, Form32.PictureBox1.Width, Form32.PictureBox1.Height)
            sbmp8.Dispose()
        End If
        g10.DrawImage(sbmp10, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        g10.Dispose()
        sbmp10.Dispose()

        Form32.PictureBox1.Image = canvasall

        monsu = monsu + 1
    End Sub

    ''' <summary>
    ''' Grades the entry against kota1, kota2 and kotafu. It paints the answer area of a copy of the
    ''' problem light cyan when correct or yellow when wrong, draws the learner's answer there, and
    ''' passes the picture to reportmondai.
    ''' </summary>
    Sub kurikaito()

        Button2.Hide()
        Button1.Show()
        Dim sbmp As Bitmap = New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(sbmp)
        Dim aka As New Pen(Color.Black, 5.0F)

        Dim font2 As New Font("Arial", 40)

        ' Decimal value used in number mode; -15/8 gives -1.875.
        Dim answer As Single = kota1 / kota2 * kotafu
        If uekai = 2 Then
            ' An empty box cancels grading. The grade button returns and han is set again so Enter
            ' can retry.
            If TextBox6.Text = "" Or TextBox7.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If

            ' A fraction counts only when sign, numerator and denominator all match the reduced
            ' answer and the denominator is not 1. A whole-number answer must therefore go in the
            ' number box. No sign counts as positive, because kotafugoa is 1 for both none and
            ' plus.
            If kotafu = kotafugoa And kota1 = CDbl(TextBox7.Text) And kota2 = CDbl(TextBox6.Text) And CDbl(TextBox6.Text) <> 1 Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                Call kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                Call kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString

                ' With CheckBox1 checked, a wrong answer opens the explanation form at once.
                If CheckBox1.Checked Then
                    Form33.Show()
                    Form33.Focus()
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


            ' The typed text must equal the Single's ToString exactly, so -15/8 is accepted only
            ' as -1.875 and 2/1 only as 2.
            If answer.ToString = TextBox5.Text Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                Call kaitogosei()
                Button1.Focus()

                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                Call kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString

                If CheckBox1.Checked Then
                    Form33.Show()
                    Form33.Focus()
                End If
            End If
        End If
        ' Percentage of correct answers over problems shown; 3 correct of 4 gives 75.
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString


        If uekai = 3 Then

            g.DrawString(TextBox5.Text, font2, Brushes.Black, 310, 40)

        End If
        If uekai = 2 And fukai = 1 Then
            ' The bar grows 25 pixels per digit of the longer entry, and each number is offset by
            ' the span divided by its digit count plus one. For 15 over 8 the span is 47+50 = 97,
            ' so the numerator starts near 298+97/3 ≈ 330 and the denominator at 298+97/2 = 346.5.
            Dim taka1, taka2 As Integer
            taka1 = TextBox7.TextLength
            taka2 = TextBox6.TextLength
            g.DrawLine(aka, 330, 69, 357 + 25 * Math.Max(taka1, taka2), 69)
            g.DrawString(TextBox7.Text, font2, Brushes.Black, 298 + (47 + 25 * Math.Max(taka1, taka2)) / (taka1 + 1), 10)
            g.DrawString(TextBox6.Text, font2, Brushes.Black, 298 + (47 + 25 * Math.Max(taka1, taka2)) / (taka2 + 1), 69)
        End If
        ' With a sign chosen, the sign is drawn at 310 and the whole fraction shifts 25 pixels
        ' right.
        If uekai = 2 And fukai = 2 Then
            Dim taka1, taka2 As Integer
            taka1 = TextBox7.TextLength
            taka2 = TextBox6.TextLength
            g.DrawString("-", font2, Brushes.Black, 310, 40)
            g.DrawLine(aka, 355, 69, 382 + 25 * Math.Max(taka1, taka2), 69)
            g.DrawString(TextBox7.Text, font2, Brushes.Black, 323 + (47 + 25 * Math.Max(taka1, taka2)) / (taka1 + 1), 10)
            g.DrawString(TextBox6.Text, font2, Brushes.Black, 323 + (47 + 25 * Math.Max(taka1, taka2)) / (taka2 + 1), 69)
        End If
        If uekai = 2 And fukai = 3 Then
            Dim taka1, taka2 As Integer
            taka1 = TextBox7.TextLength
            taka2 = TextBox6.TextLength
            g.DrawString("+", font2, Brushes.Black, 310, 40)
            g.DrawLine(aka, 355, 69, 382 + 25 * Math.Max(taka1, taka2), 69)
            g.DrawString(TextBox7.Text, font2, Brushes.Black, 323 + (47 + 25 * Math.Max(taka1, taka2)) / (taka1 + 1), 10)
            g.DrawString(TextBox6.Text, font2, Brushes.Black, 323 + (47 + 25 * Math.Max(taka1, taka2)) / (taka2 + 1), 69)
        End If

        PictureBox1.Image = sbmp
        PictureBox1.BringToFront()
        g.Dispose()
        aka.Dispose()
        font2.Dispose()
        ' Marks the problem graded so Button1_Click does not advance monsu a second time.
        kaitohan = True
        Call reportmondai()


    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' han lets Enter grade only once per problem. It is cleared before grading and set
            ' again by an empty answer, so any later Enter only moves focus to Button1.
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            Call kurikaito()
        End If

        ' Numpad '/' switches from number mode back to fraction mode and puts the cursor in the
        ' denominator box.
        If e.KeyCode = Keys.Divide Then
            Call bunseikirikae()
            TextBox6.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Numpad keys act as commands in the denominator box. '/' switches mode, '*' moves to the
    ''' numerator, '+' toggles between no sign and plus, and '-' selects minus.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            Call kurikaito()
        End If

        If e.KeyCode = Keys.Divide Then
            Call bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If
        ' The Add key alternates according to kotafugokai, which starts False and is not reset
        ' between problems. The first press ever therefore clears the sign, and the next one sets
        ' plus.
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
    ''' Same commands in the numerator box, except that '*' moves to the denominator.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            Call kurikaito()
        End If

        If e.KeyCode = Keys.Divide Then
            Call bunseikirikae()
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
    ''' Button4 cycles the sign none → minus → plus → none, with kotafugoa +1 for both none and
    ''' plus. It then returns the cursor to the denominator box.
    ''' </summary>
    Sub kotafugoatai()
        fukai = fukai + 1
        If fukai > 3 Then
            fukai = 1
        End If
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
    ''' Alternates uekai between 2 (fraction) and 3 (number box); the 1 set on load also steps to 2.
    ''' The sign button is hidden in number mode, where a '-' is typed instead.
    ''' </summary>
    Sub bunseikirikae()


        uekai = uekai + 1
        If uekai > 3 Then
            uekai = 2
        End If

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
    ''' The number box also accepts '-' and '.', so negative and decimal answers can be typed.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress

        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
            AndAlso (e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c) _
            AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Closing the drill also closes its companion forms.
    ''' </summary>
    Private Sub Form31_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form32.Close()
        Form33.Close()
        Form34.Close()
        Form35.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking the status panel shows help on the keyboard shortcuts.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" & vbLf & vbLf & "　分数と整数の切替えは，「/」でも切替えができます。" & vbLf & vbLf & "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & vbLf & vbLf & "　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Enter on the focused Button1 runs kurikaito directly.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call kurikaito()
        End If

    End Sub
End Class
