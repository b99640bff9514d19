' Runs a drill of power calculations. Button1_Click picks one of six problem kinds and draws it on
' the shared canvas through rui, kakko1, kakko2 and bunrui1. It stores the expected result as a
' magnitude in kota1, a denominator in kota2 and a sign in kotafu. The learner answers either as a
' number in TextBox5 (uekai = 3) or as a signed fraction, TextBox7 over TextBox6 (uekai = 2), and
' kurikaito checks it, paints the verdict right of x = 310 and updates the counters. monde and
' reportmondai each paste a thumbnail of the problem into canvasall, shown on Form72, at the grid
' slot monsu. Only reportmondai advances monsu, so an unanswered problem's slot is reused by the
' next one unless Button6 was used for it. The han flag lets an answer be submitted only once per
' problem.
Imports System.Drawing.Drawing2D

Public Class Form71
    ''' <summary>
    ''' The two random bases, each 1 to 9. In cases 4 and 5 they become the reduced numerator and
    ''' denominator of a fraction.
    ''' </summary>
    Public fa1 As Integer
    Public ba1 As Integer
    ''' <summary>
    ''' monsu is the 1-based slot in the record grid; monsux is its column and monsuy its row, each
    ''' 15 rows tall.
    ''' </summary>
    Public monsu As Integer
    Public monsux As Integer
    Public monsuy As Integer
    ''' <summary>
    ''' Answer mode: 2 means fraction entry in TextBox7 and TextBox6, 3 means number entry in
    ''' TextBox5. Button1_Click sets 1 only briefly before setting 3.
    ''' </summary>
    Public uekai As Integer
    ''' <summary>
    ''' kotafugo is the sign text shown in Label1; kotafugoa is its value, 1 or -1, which kurikaito
    ''' compares with kotafu.
    ''' </summary>
    Public kotafugo As String
    Public fugof As String
    Public fugob As String
    Public f1 As String
    Public b1 As String
    ''' <summary>
    ''' Signs (1 or -1) of the first and second base. Cases 0, 1 and 5 overwrite them to match what
    ''' is drawn.
    ''' </summary>
    Public fugofa As Integer
    Public fugoba As Integer
    ''' <summary>
    ''' kota1 is the numerator's magnitude and kota2 the denominator (1 for whole results). kotafu
    ''' is the sign, so the expected value is kota1 / kota2 * kotafu.
    ''' </summary>
    Public kota1 As Integer
    Public kota2 As Integer
    Public kotafu As Integer
    Public kotafugoa As Integer
    ''' <summary>
    ''' Sign state of a fraction answer: 1 means no sign, 2 means minus, 3 means plus. kurikaito
    ''' also uses it to choose how the answer is drawn.
    ''' </summary>
    Public fukai As Integer
    ''' <summary>
    ''' Greatest common divisor found by the divisor loops in cases 4 and 5.
    ''' </summary>
    Public yaku As Integer
    ''' <summary>
    ''' Accumulated record sheet. It is sized from Form72.PictureBox1 when this form is created, so
    ''' Form72's default instance is touched at construction.
    ''' </summary>
    Public canvasall As New System.Drawing.Bitmap(Form72.PictureBox1.Width, Form72.PictureBox1.Height)
    ''' <summary>
    ''' True while the record window Form72 is meant to be visible; Button3 toggles it.
    ''' </summary>
    Public kirokuhyouji As Boolean
    ''' <summary>
    ''' True while the current problem still accepts an answer; kurikaito is reached from the Enter
    ''' keys only while it is True.
    ''' </summary>
    Public han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' kaitohan marks that the current problem was answered, and kaisetu that Form73 was opened for
    ''' it. Button1_Click reads both to decide whether to advance monsu.
    ''' </summary>
    Public kaitohan As Boolean
    Public kaisetu As Boolean
    ''' <summary>
    ''' Problem kind, 0 to 5, drawn at random in Button1_Click.
    ''' </summary>
    Public mondaicase As Integer
    ''' <summary>
    ''' sisu1 is the exponent; in case 5, sisu1 belongs to the numerator and sisu2 to the
    ''' denominator.
    ''' </summary>
    Public sisu1 As Integer
    Public sisu2 As Integer
    Public maeato As Integer
    ''' <summary>
    ''' Flipped by each numpad Add press in the fraction boxes, so repeated presses alternate
    ''' between no sign and "+".
    ''' </summary>
    Public kotafugokai As Boolean

    'PictureBoxサイズに合わせてImageオブジェクトを作成する
    Public canvas As New System.Drawing.Bitmap(488, 130)
    '描画するためのGraphicsオブジェクトを取得する
    Public gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas)
    ''' <summary>
    ''' fnt (40 pt) draws the problem text; fnt2 (20 pt) draws the smaller raised exponents.
    ''' </summary>
    Dim fnt As Font = New System.Drawing.Font("ＭＳ　Ｐゴシック", 40)
    Dim fnt2 As Font = New System.Drawing.Font("ＭＳ　Ｐゴシック", 20)

    ''' <summary>
    ''' Switches between number and fraction entry.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        bunseikirikae()
    End Sub

    ''' <summary>
    ''' Cycles the sign of a fraction answer.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        kotafugoatai()
    End Sub

    ''' <summary>
    ''' Sets uekai to 2 just before bunseikirikae adds one, so the form opens in number-entry mode
    ''' (uekai = 3).
    ''' </summary>
    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        fukai = 1
        uekai = 2
        kotafugoa = 1
        Button4.Hide()
        Button1.Text = "問題表示"
        TextBox1.Hide()
        TextBox2.Hide()
        sspeed = 0
        kaitohan = False
        kaisetu = False
        bunseikirikae()
        kotafugokai = False
    End Sub

    ''' <summary>
    ''' Shows or hides Form72. When showing it, the form re-attaches canvasall, because the image
    ''' must be the accumulated sheet and not whatever was assigned last.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not kirokuhyouji Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form72.Hide()
        End If
        If kirokuhyouji Then
            Form72.Show()
            Form72.PictureBox1.Image = canvasall
        End If
    End Sub

    ''' <summary>
    ''' Starts a new problem. It randomizes signs, bases, kind and exponent, draws the problem,
    ''' computes kota1, kota2 and kotafu, resets answer entry to number mode and records the
    ''' unanswered problem into the grid.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' 76 slots fit the record sheet; slot 76 is column ceil(76/15) = 6, row 1. Past that,
        ' Form127 is shown and no problem is made.
        If monsu > 76 Then
            Form127.Show()
            Form127.BringToFront()
            Exit Sub
        End If
        ' If the previous problem was opened in Form73 but never answered, reportmondai did not
        ' advance monsu, so its slot is kept here by advancing now. Otherwise an unanswered slot
        ' is simply overwritten.
        If Not kaitohan And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False

        han = True

        Button2.Show()
        ' Label6 counts problems given; kurikaito divides by it for the percentage in Label10.
        Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString()

        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Button1.Text = "次の問題"
        Button1.Hide()
        ' Closes Form73 so a window opened for the previous problem does not stay up.
        Form73.Close()
        fukai = 1
        uekai = 1
        kotafugo = ""
        kotafugoa = 1
        Dim rnd As New Random()

        PictureBox1.BringToFront()

        ' Clears only the problem area left of x = 310. The verdict and answer are painted at x =
        ' 310 on a copy in kurikaito, never on canvas.
        gg.FillRectangle(Brushes.White, 0, 0, 309, 130)
        Dim rnd12 As Integer
        Dim mozisu As String
        Dim ari1 As Integer
        Dim arima As Integer
        Dim rndf As Integer
        Dim rndb As Integer
        Dim i As Integer
        rnd12 = rnd.Next(0, 2)
        rndf = rnd.Next(0, 2)
        If rndf = 1 Then
            fugof = "+"
            fugofa = 1
        Else
            fugof = "-"
            fugofa = -1
        End If
        rndb = rnd.Next(0, 2)
        If rndb = 1 Then
            fugob = "+"
            fugoba = 1
        Else
            fugob = "-"
            fugoba = -1
        End If
        ' Bases are 1 to 9 because Random.Next excludes its upper bound.
        fa1 = rnd.Next(1, 10)
        f1 = fa1.ToString()
        ba1 = rnd.Next(1, 10)
        b1 = ba1.ToString()

        ' 0: a^n; 1: (-a)^n; 2: a×b^n in either order; 3: a×(-b^n); 4: (±a/b)^n; 5: (-a)^n over
        ' (-b)^m.
        mondaicase = rnd.Next(0, 6)
        Select Case mondaicase
            Case 0
                mozisu = f1
                ari1 = 137
                ' Exponent limits keep results small. A base of 1 or 2 gets 2 to 6, and 3 gets 2
                ' or 3. Next(2, 3) always returns 2, so bases 4 to 9 are squared, and the largest
                ' result is 9^2 = 81.
                Select Case fa1
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 4)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 3)
                    Case 6 To 8
                        sisu1 = 2
                    Case 9
                        sisu1 = rnd.Next(2, 3)
                End Select
                ' rui pastes an opaque white 140-px block at x = 137 with the exponent in it. It
                ' runs before the base digit is drawn so that nothing it covers has been drawn
                ' yet.
                rui(ari1, sisu1)
                gg.DrawString(mozisu, fnt, Brushes.Black, 100, 40)
                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                fugofa = 1
                ' VB's ^ yields a Double, which is converted to Integer here; for example 2 ^ 6
                ' gives 64.
                kota1 = fa1 ^ sisu1
                kota2 = 1
                kotafu = 1
            Case 1
                ' Draws (-a) with its width estimated by dotsu. For "(-3)", dotsu gives 30 + 3×18
                ' + 7 = 91, so the exponent lands at x = 191.
                mozisu = "(-" & fa1 & ")"
                ari1 = 100
                Select Case fa1
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 4)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 3)
                    Case 6 To 8
                        sisu1 = 2
                    Case 9
                        sisu1 = rnd.Next(2, 3)
                End Select
                arima = dotsu(mozisu)
                rui(ari1 + arima, sisu1)
                gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                fugofa = -1
                kota1 = fa1 ^ sisu1
                kota2 = 1
                ' The sign follows the parity of the exponent: (-3)^3 gives kotafu = -1 and the
                ' expected value -27.
                kotafu = (-1) ^ sisu1
            ' Product of a and b where only b carries the exponent. Which factor is written first
            ' is chosen at random and kept in maeato.
            Case 2
                ari1 = 50
                Select Case ba1
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 4)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 3)
                    Case 6 To 8
                        sisu1 = 2
                    Case 9
                        sisu1 = rnd.Next(2, 3)
                End Select
                ' Order 1 writes a×b and puts the exponent after the whole string, right above b.
                If rnd.Next(0, 2) < 1 Then
                    maeato = 1
                    If fugofa = -1 Then
                        If fugoba = -1 Then
                            mozisu = "(-" + f1 + ")" + "×" + "(-" + b1 + ")"
                        Else
                            mozisu = "(-" + f1 + ")" + "×" + b1
                        End If
                    Else
                        If fugoba = -1 Then
                            mozisu = f1 + "×" + "(-" + b1 + ")"
                        Else
                            mozisu = f1 + "×" + b1
                        End If
                    End If
                    ' For "(-2)×(-3)", dotsu counts 2 digits, 1 ×, and 6 of - ( ), giving 60 + 31
                    ' + 108 + 7 = 206, so the exponent goes at x = 256.
                    arima = dotsu(mozisu)
                    rui(ari1 + arima, sisu1)
                    gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                Else
                    ' Order 2 draws b with its exponent first, then "×a" after a 15-px gap left
                    ' for the exponent.
                    maeato = 2

                    If fugofa = -1 Then
                        If fugoba = -1 Then
                            mozisu = "(-" + b1 + ")"
                            gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                            arima = dotsu(mozisu)
                            rui(ari1 + arima, sisu1)
                            mozisu = "×" + "(-" + f1 + ")"
                        Else
                            mozisu = b1
                            gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                            arima = dotsu(mozisu)
                            rui(ari1 + arima, sisu1)
                            mozisu = "×" + "(-" + f1 + ")"
                        End If
                        ari1 = ari1 + arima + 15
                        gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                    Else
                        If fugoba = -1 Then
                            mozisu = "(-" + b1 + ")"
                            gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                            arima = dotsu(mozisu)
                            rui(ari1 + arima, sisu1)
                            mozisu = "×" + f1
                        Else
                            mozisu = b1
                            gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                            arima = dotsu(mozisu)
                            rui(ari1 + arima, sisu1)
                            mozisu = "×" + f1
                        End If
                        ari1 = ari1 + arima + 15
                        gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                    End If
                End If
                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                ' ^ binds tighter than *, so this is fa1 × (ba1^sisu1), and the sign is
                ' (fugoba^sisu1) × fugofa. Example: a = -2, b = -3, n = 3 gives 2×27 = 54 with
                ' sign (-1)×(-1) = 1.
                kota1 = fa1 * ba1 ^ sisu1
                kota2 = 1
                kotafu = fugoba ^ sisu1 * fugofa
            ' The minus sits inside the parentheses with the exponent on the digit only, as in
            ' (-3²). The result is therefore always the opposite sign of the first factor,
            ' whatever the exponent's parity.
            Case 3
                ari1 = 50
                Select Case ba1
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 4)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 3)
                    Case 6 To 8
                        sisu1 = 2
                    Case 9
                        sisu1 = rnd.Next(2, 3)
                End Select
                If rnd.Next(0, 2) < 1 Then
                    maeato = 1
                    If fugofa = -1 Then
                        ' The closing parenthesis is left off here and drawn after the exponent at
                        ' 293, so the exponent sits inside the brackets.
                        mozisu = "(-" + f1 + ")" + "×" + "(-" + b1
                    Else
                        mozisu = f1 + "×" + "(-" + b1
                    End If
                    gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                    arima = dotsu(mozisu)
                    rui(ari1 + arima, sisu1)
                    ' Example: 2×(-3²) gives kota1 = 18 and kotafu = -1, so the expected value is
                    ' -18.
                    mozisu = ")"
                    gg.DrawString(mozisu, fnt, Brushes.Black, ari1 + arima + 15, 40)
                Else
                    maeato = 2
                    mozisu = "(-" + b1
                    gg.DrawString(mozisu, fnt, Brushes.Black, ari1, 40)
                    arima = dotsu(mozisu)
                    rui(ari1 + arima, sisu1)
                    If fugofa = -1 Then
                        mozisu = ")×(-" & fa1 & ")"
                        gg.DrawString(mozisu, fnt, Brushes.Black, ari1 + arima + 15, 40)
                    Else
                        mozisu = ")×" & fa1
                        gg.DrawString(mozisu, fnt, Brushes.Black, ari1 + arima + 15, 40)
                    End If
                End If
                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                kota1 = fa1 * ba1 ^ sisu1
                kota2 = 1
                kotafu = fugofa * -1
            Case 4
                ari1 = 100
                ' Keeps the two values distinct. A pair 9, 9 becomes 10, which wraps to 1, giving
                ' 1 and 9.
                If fa1 = ba1 Then
                    fa1 = fa1 + 1
                End If
                If fa1 = 10 Then
                    fa1 = 1
                End If
                yaku = 1
                ' Both values are 1 to 9, so the largest i from 1 to 10 that divides both is their
                ' gcd. For example, 6 and 4 give 2, which reduces the fraction to 3/2.
                For i = 1 To 10
                    If fa1 Mod i = 0 And ba1 Mod i = 0 Then
                        yaku = i
                    End If
                Next i
                fa1 = fa1 / yaku
                ba1 = ba1 / yaku
                ' A denominator of 1 is swapped to the numerator so the problem stays a true
                ' fraction: 6 and 3 reduce to 2/1 and become 1/2.
                If ba1 = 1 Then
                    i = fa1
                    fa1 = ba1
                    ba1 = i
                End If

                ' The exponent range depends on the larger value: 3 allows 2 to 4, and 4 to 9
                ' allow 2 or 3. So kota2 is at most 9^3 = 729.
                If fa1 > ba1 Then
                    i = fa1
                Else
                    i = ba1
                End If
                Select Case i
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 5)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 4)
                    Case 6 To 8
                        sisu1 = rnd.Next(2, 4)
                    Case 9
                        sisu1 = rnd.Next(2, 4)
                End Select

                ' kakko2 draws the fraction with a minus inside the brackets; kakko1 draws it
                ' without.
                If fugofa = -1 Then
                    kakko2(ari1, fa1, ba1, sisu1)
                Else
                    kakko1(ari1, fa1, ba1, sisu1)
                End If

                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                kota1 = fa1 ^ sisu1
                kota2 = ba1 ^ sisu1

                ' Divides out any common factor of the two powers up to 1000, which covers the 729
                ' bound.
                yaku = 1
                For i = 1 To 1000
                    If kota1 Mod i = 0 And kota2 Mod i = 0 Then
                        yaku = i
                    End If
                Next i
                kota1 = kota1 / yaku
                kota2 = kota2 / yaku

                ' The sign flips only for a negative base with an odd exponent.
                kotafu = fugofa ^ sisu1
            ' Numerator and denominator are each written as (-x) with their own exponent. The
            ' normalization repeats case 4, and f1 and b1 are refreshed to the reduced values.
            Case 5
                ari1 = 100
                If fa1 = ba1 Then
                    fa1 = fa1 + 1
                End If
                If fa1 = 10 Then
                    fa1 = 1
                End If
                yaku = 1
                For i = 1 To 10
                    If fa1 Mod i = 0 And ba1 Mod i = 0 Then
                        yaku = i
                    End If
                Next i
                fa1 = fa1 / yaku
                ba1 = ba1 / yaku
                If ba1 = 1 Then
                    i = fa1
                    fa1 = ba1
                    ba1 = i
                End If
                f1 = fa1.ToString()
                b1 = ba1.ToString()
                If fa1 < ba1 Then
                    i = ba1
                Else
                    i = fa1
                End If
                ' Both bases are drawn negative here, whatever signs were rolled earlier.
                fugoba = -1
                fugofa = -1
                ' Each exponent is chosen from its own base, using the same ranges as case 4.
                Select Case fa1
                    Case 1 To 2
                        sisu1 = rnd.Next(2, 7)
                    Case 3
                        sisu1 = rnd.Next(2, 5)
                    Case 4 To 5
                        sisu1 = rnd.Next(2, 4)
                    Case 6 To 8
                        sisu1 = rnd.Next(2, 4)
                    Case 9
                        sisu1 = rnd.Next(2, 4)
                End Select
                Select Case ba1
                    Case 1 To 2
                        sisu2 = rnd.Next(2, 7)
                    Case 3
                        sisu2 = rnd.Next(2, 5)
                    Case 4 To 5
                        sisu2 = rnd.Next(2, 4)
                    Case 6 To 8
                        sisu2 = rnd.Next(2, 4)
                    Case 9
                        sisu2 = rnd.Next(2, 4)
                End Select
                bunrui1(ari1, fa1, ba1, sisu1, sisu2)

                gg.DrawString("=", fnt, Brushes.Black, 270, 40)
                PictureBox1.Image = canvas
                kota1 = fa1 ^ sisu1
                kota2 = ba1 ^ sisu2
                ' Example: (-2)^3 over (-3)^2 gives 8 over 9 with sign (-1)^(3+2) = -1.
                kotafu = (-1) ^ (sisu1 + sisu2)
        End Select
        ' The hidden TextBox1 and TextBox2 receive the signed numerator and the denominator of the
        ' expected result.
        TextBox1.Text = (kota1 * kotafu)
        TextBox2.Text = kota2
        ' Resets answer entry to number mode directly, matching what bunseikirikae would show for
        ' uekai = 3, and clears the sign in Label1.
        uekai = 3
        fukai = 1
        Label1.Text = ""
        PictureBox2.BringToFront()
        TextBox5.BringToFront()
        TextBox5.Focus()
        Button4.Hide()
        Button5.Text = "分数"
        TextBox5.Focus()
        ' monde copies the just-drawn, unanswered problem into slot monsu. kurikaito later
        ' overwrites that slot with the answered image through reportmondai.
        kaitomae()
        monde()
        Me.BringToFront()
        If Not kaitohan And kaisetu Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' Accepts only digits and Backspace. The numpad + - * / keys handled in KeyDown are therefore
    ''' never typed into the box.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Local canvas and gg shadow the fields of the same names, so this and the three panels below
    ''' draw a fresh bitmap for PictureBox3 only and leave the problem canvas untouched.
    ''' </summary>
    Sub kaitomae()
        Dim canvas As New System.Drawing.Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas)
        Dim drawFont As New System.Drawing.Font("Arial", 20)
        gg.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        gg.DrawString("答えを入れ", drawFont, Brushes.SlateGray, 13, 25)
        gg.DrawString("解答クリック", drawFont, Brushes.DimGray, 10, 65)
        gg.Dispose()
        drawFont.Dispose()
        PictureBox3.Image = canvas
    End Sub

    ''' <summary>
    ''' Panel shown on a correct answer.
    ''' </summary>
    Sub kaitogosei()
        Dim canvas As New System.Drawing.Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas)
        Dim drawFont2 As New System.Drawing.Font("Arial", 40, FontStyle.Bold)
        gg.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        gg.DrawString("正解", drawFont2, Brushes.Violet, 16, 36)
        gg.Dispose()
        drawFont2.Dispose()
        PictureBox3.Image = canvas
    End Sub

    ''' <summary>
    ''' Panel shown on a wrong answer.
    ''' </summary>
    Sub kaitogomati()
        Dim canvas As New System.Drawing.Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas)
        Dim drawFont2 As New System.Drawing.Font("Arial", 30)
        gg.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        gg.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        gg.DrawString("間違い", drawFont2, Brushes.Gray, 16, 39)
        gg.Dispose()
        drawFont2.Dispose()
        PictureBox3.Image = canvas
    End Sub

    ''' <summary>
    ''' Panel shown after Button6, prompting for the next problem.
    ''' </summary>
    Sub tokikata()
        Dim canvas As New System.Drawing.Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas)
        Dim drawFont As New System.Drawing.Font("Arial", 20)
        gg.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        gg.DrawString("次の問題を", drawFont, Brushes.SlateGray, 13, 25)
        gg.DrawString("　クリック", drawFont, Brushes.DimGray, 20, 65)
        gg.Dispose()
        drawFont.Dispose()
        PictureBox3.Image = canvas
    End Sub

    ''' <summary>
    ''' Copies the current PictureBox1 image into canvasall as a 110×30 thumbnail at slot monsu,
    ''' without advancing monsu.
    ''' </summary>
    Sub monde()
        If kirokuhyouji Then
            Form72.Show()
        End If
        ' Slots fill down 15 rows, then move one column right. monsu = 16 gives row 1, column 2,
        ' at (150, 0); monsu = 15 gives row 15, column 1, at (0, 420).
        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If
        monsux = Math.Ceiling(monsu / 15)
        Dim canvas As New System.Drawing.Bitmap(PictureBox1.Image)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvasall)
        gg.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' The image Form72 shows is first copied into a separate bitmap, then drawn back scaled to
        ' the PictureBox size before the new thumbnail is added. It is Nothing until the first
        ' record.
        If Form72.PictureBox1.Image IsNot Nothing Then
            Dim canvasall2 As New System.Drawing.Bitmap(Form72.PictureBox1.Image)
            gg.DrawImage(canvasall2, 0, 0, Form72.PictureBox1.Width, Form72.PictureBox1.Height)
            canvasall2.Dispose()
        End If

        ' Each slot is 150 px wide and 30 px tall; the 488×130 problem image is squeezed into
        ' 110×30 inside it.
        gg.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        gg.Dispose()
        canvas.Dispose()

        Form72.PictureBox1.Image = canvasall
    End Sub

    ''' <summary>
    ''' Same recording as monde, but called after an answer with the marked image, and then moves
    ''' monsu to the next slot.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji Then
            Form72.Show()
        End If
        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If
        monsux = Math.Ceiling(monsu / 15)
        Dim canvas As New System.Drawing.Bitmap(PictureBox1.Image)
        Dim gg As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvasall)
        gg.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Form72.PictureBox1.Image IsNot Nothing Then
            Dim canvasall2 As New System.Drawing.Bitmap(Form72.PictureBox1.Image)
            gg.DrawImage(canvasall2, 0, 0, Form72.PictureBox1.Width, Form72.PictureBox1.Height)
            canvasall2.Dispose()
        End If
        gg.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        gg.Dispose()
        canvas.Dispose()
        Form72.PictureBox1.Image = canvasall
        monsu = monsu + 1
    End Sub

    ''' <summary>
    ''' Clears han before checking, so the Enter keys cannot check the same problem again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        han = False
        kurikaito()

    End Sub

    ''' <summary>
    ''' Ends the problem without an answer and opens Form73.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        han = False
        Button2.Hide()
        tokikata()
        ' Before any problem has been drawn there is nothing to show, so Form73 is not opened and
        ' kaisetu stays False.
        If PictureBox1.Image Is Nothing Then
            Exit Sub
        End If
        Form73.Show()
        ' Tells the next Button1_Click to advance monsu, since reportmondai never ran for this
        ' problem.
        kaisetu = True
        Form73.Focus()
    End Sub

    ''' <summary>
    ''' Checks the answer in the current mode. It paints a verdict background, the panel and the
    ''' typed answer onto a copy of the problem image, updates the counters and records the result.
    ''' </summary>
    Sub kurikaito()

        Button2.Hide()
        Button1.Show()
        Dim canvas2 As New System.Drawing.Bitmap(PictureBox1.Image)
        Dim gg2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(canvas2)
        Dim myPen As New Pen(Color.Black, 5)
        Dim drawFont5 As New System.Drawing.Font("Arial", 40)
        ' Expected value as a Single, used only for the number-mode comparison.
        Dim answer As Single = kota1 / kota2 * kotafu

        If uekai = 2 Then
            ' An empty box restores Button2 and han, so the check can be retried without counting.
            If TextBox6.Text = "" Or TextBox7.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' A fraction is correct only when the sign, numerator and denominator equal kotafu,
            ' kota1 and kota2, with the text converted for numeric comparison. A denominator of 1
            ' is always marked wrong, and an unreduced 2/16 for 1/8 also fails.
            If kotafu = kotafugoa And kota1 = TextBox7.Text And kota2 = TextBox6.Text And TextBox6.Text <> 1 Then
                ' Verdict color fills the answer area from x = 310: light cyan for correct, yellow
                ' for wrong.
                gg2.FillRectangle(Brushes.LightCyan, 310, 0, 365, 130)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString()
            Else
                gg2.FillRectangle(Brushes.Yellow, 310, 0, 365, 130)
                kaitogomati()
                ' Label13 counts wrong answers. With CheckBox1 checked, Form73 opens by itself
                ' after a miss.
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString()
                If CheckBox1.Checked Then
                    Form73.Show()
                    Form73.Focus()
                End If
            End If
        End If

        ' Number mode compares text. The answer -8 matches "-8", and 1/8 matches "0.125", but
        ' "-8.0" or "+8" do not.
        If uekai = 3 Then
            If TextBox5.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            If answer.ToString() = TextBox5.Text Then
                gg2.FillRectangle(Brushes.LightCyan, 310, 0, 365, 130)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString()
            Else
                gg2.FillRectangle(Brushes.Yellow, 310, 0, 365, 130)
                kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString()
                If CheckBox1.Checked Then
                    Form73.Show()
                    Form73.Focus()
                End If
            End If
        End If

        ' Percentage of problems answered correctly, using float division: 3 correct of 4 given
        ' shows 75.
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString()
        If uekai = 3 Then
            gg2.DrawString(TextBox5.Text, drawFont5, Brushes.Black, 310, 40)
        End If
        ' The fraction bar grows 25 px per digit of the longer part, and each part is offset by
        ' (47 + 25·max) / (its length + 1). For 8/27 the bar runs 330 to 407, the numerator starts
        ' at 346.5 and the denominator at about 330.3.
        If uekai = 2 And fukai = 1 Then
            Dim pc As Integer
            Dim bc As Integer
            pc = TextBox7.TextLength
            bc = TextBox6.TextLength
            gg2.DrawLine(myPen, 330, 69, 357 + 25 * Math.Max(pc, bc), 69)
            gg2.DrawString(TextBox7.Text, drawFont5, Brushes.Black, 298 + (47 + 25 * Math.Max(pc, bc)) / (pc + 1), 10)
            gg2.DrawString(TextBox6.Text, drawFont5, Brushes.Black, 298 + (47 + 25 * Math.Max(pc, bc)) / (bc + 1), 69)

        End If
        ' With a minus or plus sign, the sign is drawn at x = 310 and the whole fraction shifts 25
        ' px right.
        If uekai = 2 And fukai = 2 Then
            Dim pc As Integer
            Dim bc As Integer
            pc = TextBox7.TextLength
            bc = TextBox6.TextLength
            gg2.DrawString("-", drawFont5, Brushes.Black, 310, 40)
            gg2.DrawLine(myPen, 355, 69, 382 + 25 * Math.Max(pc, bc), 69)
            gg2.DrawString(TextBox7.Text, drawFont5, Brushes.Black, 323 + (47 + 25 * Math.Max(pc, bc)) / (pc + 1), 10)
            gg2.DrawString(TextBox6.Text, drawFont5, Brushes.Black, 323 + (47 + 25 * Math.Max(pc, bc)) / (bc + 1), 69)

        End If
        If uekai = 2 And fukai = 3 Then
            Dim pc As Integer
            Dim bc As Integer
            pc = TextBox7.TextLength
            bc = TextBox6.TextLength
            gg2.DrawString("+", drawFont5, Brushes.Black, 310, 40)
            gg2.DrawLine(myPen, 355, 69, 382 + 25 * Math.Max(pc, bc), 69)
            gg2.DrawString(TextBox7.Text, drawFont5, Brushes.Black, 323 + (47 + 25 * Math.Max(pc, bc)) / (pc + 1), 10)
            gg2.DrawString(TextBox6.Text, drawFont5, Brushes.Black, 323 + (47 + 25 * Math.Max(pc, bc)) / (bc + 1), 69)

        End If
        ' Only the display gets the marked copy; the canvas field keeps the bare problem, and
        ' Button1_Click redraws it anyway.
        PictureBox1.Image = canvas2
        PictureBox1.BringToFront()
        gg2.Dispose()
        myPen.Dispose()
        drawFont5.Dispose()
        ' kaitohan must be set before reportmondai advances monsu, so the next Button1_Click does
        ' not advance it again.
        kaitohan = True
        reportmondai()
    End Sub

    ''' <summary>
    ''' Enter checks the answer only while han is True; otherwise it moves focus to Button1 for the
    ''' next problem.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
        End If
        ' Numpad Divide switches to fraction entry and puts the cursor in the denominator box.
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Numpad keys in the denominator box: Enter checks, Divide switches mode, Multiply jumps to
    ''' the numerator, and Add or Subtract set the sign.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox7.Focus()
        End If
        ' Add alternates through kotafugokai. Because it starts False, the first press clears the
        ' sign and the next press sets "+", fukai 3.
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai Then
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
        ' Subtract always sets a minus sign, fukai 2, without touching kotafugokai.
        If e.KeyCode = Keys.Subtract Then
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as TextBox6, except that Multiply jumps to the denominator box.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not han Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
        End If
        If e.KeyCode = Keys.Multiply Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Add Then
            uekai = 2
            If kotafugokai Then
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
    ''' Cycles fukai 1 → 2 → 3 → 1, meaning no sign, minus, plus, and sets the matching text and
    ''' value.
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
    ''' Toggles uekai between 2 and 3; any value above 3 wraps to 2. Each mode brings its own entry
    ''' boxes to the front and relabels Button5.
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
            TextBox6.Focus()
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
    ''' Number entry also accepts '-' and '.', so negative and decimal answers such as -0.125 can be
    ''' typed.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso
                e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes the default instances of the related forms.
    ''' </summary>
    Private Sub Form71_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form72.Close()
        Form73.Close()
        Form34.Close()
        Form25.Close()
        Form35.Close()
        Form66.Close()
        Form65.Close()
        Form64.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking the panel shows help for the keyboard shortcuts handled in the KeyDown
    ''' events.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" + vbLf + vbLf +
        "　分数と整数の切替えは，「/」でも切替えができます。" + vbLf + vbLf +
        "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" + vbLf + vbLf +
        "　分数の符号の切替えは，「+-」でもできます。",
"入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Enter on Button1 calls kurikaito directly, without the han check used by the text boxes.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kurikaito()
        End If
    End Sub

    ''' <summary>
    ''' Counts occurrences by how much shorter the string gets after removing them: "(-2)×(-3)" with
    ''' "-" gives 9 - 7 = 2. This equals the count only for a one-character ssc, and an empty ssc
    ''' makes String.Replace throw.
    ''' </summary>
    Function countchar(ByVal ss As String, ByVal ssc As String) As Integer
        Dim sss As String
        Dim ii As Integer
        sss = ss.Replace(ssc, "")
        ii = ss.Length() - sss.Length()
        Return ii

    End Function

    ''' <summary>
    ''' Estimates the drawn width in pixels of a problem string at the 40-pt font. Callers add it to
    ''' the start x to place the exponent right after the text.
    ''' </summary>
    Function dotsu(ByVal sss As String) As Integer
        Dim dot As Integer
        Dim kaketa As Integer
        Dim waritu As Integer
        Dim tasu As Integer
        Dim numk As Integer
        kaketa = countchar(sss, "×")
        waritu = countchar(sss, "÷")
        tasu = countchar(sss, "＋")
        numk = kaketa + waritu + tasu
        Dim hugo As Integer
        Dim leftk As Integer
        Dim rightk As Integer
        Dim numh As Integer
        hugo = countchar(sss, "-")
        leftk = countchar(sss, "(")
        rightk = countchar(sss, ")")
        numh = hugo + leftk + rightk
        Dim space As Integer
        Dim numsp As Integer
        space = countchar(sss, " ")
        numsp = space
        Dim aki As Integer
        Dim numaki As Integer
        aki = countchar(sss, "　")
        numaki = aki
        Dim mozisu As Integer
        Dim mozi As Integer
        mozisu = sss.Length()
        mozi = mozisu - numk - numh - numsp - numaki
        ' Weights: 31 px per ×, ÷ or full-width plus; 18 per -, ( or ); 15 per half-width space;
        ' 40 per full-width space; 30 for any other character; plus 7 px.
        dot = mozi * 30 + numk * 31 + numh * 18 + numsp * 15 + numaki * 40 + 7
        Return dot
    End Function

    ''' <summary>
    ''' Draws a fraction in tall brackets with an optional exponent and pastes it at x = iti on the
    ''' shared canvas. Returns an estimated right edge of 90, or 95 when an exponent is drawn.
    ''' </summary>
    Function kakko1(iti As Integer, unum As Integer, snum As Integer, sisu As Integer) As Integer
        Dim myPen As New Pen(Color.Black, 4)
        Dim kakkoc As New Bitmap(140, 100)
        Dim kakko As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(kakkoc)
        Dim maed1 As New Bitmap(140, 200)
        Dim maed2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(maed1)
        kakko.FillRectangle(Brushes.White, 0, 0, 140, 100)
        Dim kakkomozi As String
        kakkomozi = "(　 )"
        kakko.DrawString(kakkomozi, fnt, Brushes.Black, 0, 0)

        ' Drawing the 140×100 bracket image into 140×200 stretches it to twice the height, so the
        ' brackets span both numerator and denominator.
        maed2.InterpolationMode = InterpolationMode.HighQualityBicubic
        maed2.DrawImage(kakkoc, 0, 0, 140, 200)
        maed2.DrawLine(myPen, 30, 69, 80, 69)
        maed2.DrawString(unum, fnt, Brushes.Black, 31, 13)
        maed2.DrawString(snum, fnt, Brushes.Black, 31, 66)
        Dim bar As Integer
        If sisu < 2 Then
            bar = 90
        Else
            maed2.DrawString(sisu, fnt2, Brushes.Black, 92, 10)
            bar = 95
        End If
        ' Pasted at its natural size on the shared gg. Only the top 130 rows of the 200-px block
        ' land on the 130-px canvas, and its white background covers whatever was under it.
        Dim maed1c = New Bitmap(maed1)
        gg.DrawImage(maed1c, iti, 0)
        PictureBox1.Image = canvas
        Return bar
    End Function

    ''' <summary>
    ''' Same as kakko1, but with a minus inside the brackets and the fraction moved 18 px right.
    ''' Returns 106, or 111 with an exponent.
    ''' </summary>
    Function kakko2(iti As Integer, unum As Integer, snum As Integer, sisu As Integer) As Integer
        Dim myPen As New Pen(Color.Black, 4)
        Dim kakkoc As New Bitmap(140, 100)
        Dim kakko As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(kakkoc)
        Dim maed1 As New Bitmap(140, 200)
        Dim maed2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(maed1)
        kakko.FillRectangle(Brushes.White, 0, 0, 140, 100)
        Dim kakkomozi As String
        kakkomozi = "(     )"
        kakko.DrawString(kakkomozi, fnt, Brushes.Black, 0, 0)

        maed2.DrawImage(kakkoc, 0, 0, 140, 200)
        ' The minus is placed at the height of the fraction bar, between the bracket and the
        ' fraction.
        maed2.DrawString("-", fnt, Brushes.Black, 15, 40)
        maed2.DrawLine(myPen, 48, 69, 98, 69)
        maed2.DrawString(unum, fnt, Brushes.Black, 49, 13)
        maed2.DrawString(snum, fnt, Brushes.Black, 49, 66)

        Dim bar As Integer
        If sisu < 2 Then
            bar = 106
        Else
            maed2.DrawString(sisu, fnt2, Brushes.Black, 108, 10)
            bar = 111
        End If

        Dim maed1c = New Bitmap(maed1)
        gg.DrawImage(maed1c, iti, 0)
        PictureBox1.Image = canvas
        Return bar
    End Function

    ''' <summary>
    ''' Draws unum over "(-snum)" with the exponent beside the denominator, and pastes it at x =
    ''' iti. Returns 110, or 112 with an exponent.
    ''' </summary>
    Function bunrui2(iti As Integer, unum As Integer, snum As Integer, sisu As Integer) As Integer
        Dim myPen As New Pen(Color.Black, 4)
        Dim maed1 As New Bitmap(140, 200)
        Dim maed2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(maed1)
        maed2.FillRectangle(Brushes.White, 0, 0, 140, 200)
        maed2.DrawLine(myPen, 10, 69, 116, 69)
        maed2.DrawString(unum, fnt, Brushes.Black, 37, 13)
        maed2.DrawString("(-" + snum.ToString() + ")", fnt, Brushes.Black, 0, 66)

        Dim bar As Integer
        If sisu < 2 Then
            bar = 110
        Else
            maed2.DrawString(sisu, fnt2, Brushes.Black, 90, 70)
            bar = 112
        End If

        Dim maed1c = New Bitmap(maed1)
        gg.DrawImage(maed1c, iti, 0)
        PictureBox1.Image = canvas
        Return bar
    End Function

    ''' <summary>
    ''' Draws "(-unum)" over "(-snum)" with sisu1 beside the top and sisu2 beside the bottom.
    ''' Returns 112 in every case.
    ''' </summary>
    Function bunrui1(iti As Integer, unum As Integer, snum As Integer, sisu1 As Integer, sisu2 As Integer) As Integer
        Dim myPen As New Pen(Color.Black, 4)
        Dim maed1 As New Bitmap(140, 200)
        Dim maed2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(maed1)
        maed2.FillRectangle(Brushes.White, 0, 0, 140, 200)
        maed2.DrawLine(myPen, 10, 69, 116, 69)
        maed2.DrawString("(-" + unum.ToString() + ")", fnt, Brushes.Black, 0, 3)
        maed2.DrawString("(-" + snum.ToString() + ")", fnt, Brushes.Black, 0, 66)

        Dim bar As Integer
        If sisu1 < 2 Then
            bar = 112
        Else
            maed2.DrawString(sisu1, fnt2, Brushes.Black, 90, 5)
            bar = 112
        End If

        If sisu2 < 2 Then
            bar = 112
        Else
            maed2.DrawString(sisu2, fnt2, Brushes.Black, 90, 70)
            bar = 112
        End If
        Dim maed1c = New Bitmap(maed1)
        gg.DrawImage(maed1c, iti, 0)
        PictureBox1.Image = canvas
        Return bar
    End Function

    ''' <summary>
    ''' Pastes a white 140×200 block at x = iti holding only the exponent in 20 pt near its top
    ''' left. Returns 0 for exponents below 2 and 15 otherwise, matching the gap case 2 leaves after
    ''' it.
    ''' </summary>
    Function rui(iti As Integer, sisu As Integer) As Integer
        Dim maed1 As New Bitmap(140, 200)
        Dim maed2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(maed1)
        maed2.FillRectangle(Brushes.White, 0, 0, 140, 200)

        Dim bar As Integer
        If sisu < 2 Then
            bar = 0
        Else
            maed2.DrawString(sisu, fnt2, Brushes.Black, 0, 37)
            bar = 15
        End If

        Dim maed1c = New Bitmap(maed1)
        gg.DrawImage(maed1c, iti, 0)
        PictureBox1.Image = canvas
        Return bar

    End Function

End Class
