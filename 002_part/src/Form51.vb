''' <summary>
''' Runs a drill of signed fraction multiplication and division. Each Button1 click picks one of
''' four problem shapes at random, draws it into PictureBox1, and stores the reduced answer in
''' kota1, kota2 and kotafu. The user answers either as a fraction (TextBox7 over TextBox6, with a
''' sign from Button4 or the keypad keys) or as an integer or decimal in TextBox5, switching between
''' the two through bunseikirikae. kurikaito grades the answer, updates the counters in Label6,
''' Label8, Label13 and Label10, draws the typed answer beside the problem and sets a status picture
''' in PictureBox3. monde and reportmondai paste thumbnails of each problem, first unanswered and
''' then answered, into the shared canvasall bitmap shown on Form52, in a 15-row grid indexed by
''' monsu; the flags han, kaitohan and kaisetu let monsu advance once per problem whether it was
''' graded or skipped after Button6.
''' </summary>
Public Class Form51
    ''' <summary>
    ''' fa1, fa2 and ba1, ba2 hold the numerators and denominators, or integer values, of the two
    ''' operands; monsu is the 1-based record index, monsux and monsuy its grid column and row;
    ''' uekai is the answer mode, 2 for a fraction and 3 for TextBox5.
    ''' </summary>
    Public fa1, fa2, ba1, ba2, monsu, monsux, monsuy, uekai As Integer
    ''' <summary>
    ''' fugof and fugob are the operand signs as text, fugo the operator, f1, f2, b1 and b2 the
    ''' unsigned digits as drawn, and kotafugo the sign the user chose, shown in Label1.
    ''' </summary>
    Public kotafugo, fugo, fugof, fugob, f1, f2, b1, b2 As String
    ''' <summary>
    ''' fugofa, fugoba and kotafugoa are the matching +1/-1 factors; kota1 and kota2 are the reduced
    ''' answer's absolute numerator and its denominator, with kotafu as its sign; fukai is 1 for no
    ''' sign, 2 for minus and 3 for plus.
    ''' </summary>
    Public fugofa, fugoba, kota1, kota2, kotafu, kotafugoa, fukai As Integer
    ''' <summary>
    ''' Record sheet that every problem thumbnail is drawn into; it is sized from Form52's picture
    ''' box, so building this form also creates Form52's default instance.
    ''' </summary>
    Public canvasall As New Bitmap(Form52.PictureBox1.Width, Form52.PictureBox1.Height)
    Public kirokuhyouji As Boolean
    ''' <summary>
    ''' True while a problem is waiting for an answer; the Enter handlers grade only in this state
    ''' and otherwise move focus to Button1.
    ''' </summary>
    Public han As Boolean
    Public sspeed As Integer
    ''' <summary>
    ''' Set by kurikaito after grading; together with kaisetu, which Button6 sets when it opens
    ''' Form53, it tells Button1 whether a skipped problem still needs monsu advanced.
    ''' </summary>
    Public kaitohan As Boolean
    Public kaisetu As Boolean
    ''' <summary>
    ''' Which of the four problem shapes, 0 to 3, is on screen.
    ''' </summary>
    Public toki As Integer
    ''' <summary>
    ''' Alternates the keypad Add key between a plus sign and no sign.
    ''' </summary>
    Public kotafugokai As Boolean

    ''' <summary>
    ''' Abandons the current problem: Button1 comes back, Enter stops grading, and Form53 opens only
    ''' if a problem was drawn, with kaisetu marking that reportmondai never advanced monsu for it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        han = False
        Button2.Hide()
        tokikata()
        If PictureBox1.Image Is Nothing Then
        Else
            Form53.Show()
            kaisetu = True
            Form53.Focus()
        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        bunseikirikae()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        kotafugoatai()
    End Sub

    ''' <summary>
    ''' uekai, fukai and kotafugoa start at 1 and are moved into their working ranges by Button1 and
    ''' bunseikirikae; TextBox1 and TextBox2 stay hidden because they receive the expected answer.
    ''' </summary>
    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    ''' When the record is shown again, the picture box is handed canvasall so thumbnails drawn
    ''' while Form52 was hidden appear.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form52.Hide()
        End If
        If kirokuhyouji = True Then
            Form52.Show()
            Form52.PictureBox1.Image = canvasall
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Once monsu exceeds 76, no new problem is made and Form125 comes up instead; record 76
        ' itself lands in column 6, row 1 (76 Mod 15 = 1, 76/15 rounded up = 6).
        If monsu > 76 Then
            Form125.Show()
            Form125.BringToFront()

        Else
            ' A problem left unanswered after Button6 opened Form53 never reached reportmondai, so
            ' monsu is advanced here and the next thumbnail goes to a fresh cell instead of
            ' overwriting it.
            If (kaitohan = False) And (kaisetu = True) Then
                monsu = monsu + 1
            End If
            kaitohan = False
            kaisetu = False
            han = True
            Button2.Show()
            ' Label6 counts problems shown and is the divisor of the percentage in kurikaito.
            Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            Button1.Text = "次の問題"
            Button1.Hide()
            Form53.Close()

            fukai = 1
            kotafugo = ""
            kotafugoa = 1

            Dim r1 As New Random()

            PictureBox1.BringToFront()
            uekai = 1

            ' This 400x100 bitmap holds only the parentheses; it is stretched to 300x200 on a
            ' PictureBox1-sized canvas, and every other part is drawn in that canvas's
            ' coordinates.
            Dim bmp As Bitmap = New Bitmap(400, 100)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.FillRectangle(Brushes.White, 0, 5, 400, 114)

            Dim f As New Font("ＭＳ　Ｐゴシック", 40)
            ' The result is 0 to 3: 0 is fraction times integer, 1 fraction divided by integer, 2
            ' integer divided by fraction, 3 integer times fraction.
            Select Case r1.Next(0, 4)
                Case 0
                    toki = 0
                    Dim hat As String = "(　  　)"
                    g.DrawString(hat, f, Brushes.Black, 0, 0)

                    g.Dispose()
                    PictureBox1.Image = bmp
                    Dim bmp1 As New Bitmap(PictureBox1.Image)
                    Dim bmp3 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
                    Dim g3 As Graphics = Graphics.FromImage(bmp3)
                    g3.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g3.DrawImage(bmp1, 0, 0, 300, 200)

                    Dim p3 As New Pen(Color.Black, 5)
                    ' Fraction bar of the first operand, between the numerator drawn at y 15 and
                    ' the denominator at y 65.
                    g3.DrawLine(p3, 55, 64 + 5, 55 + 50, 64 + 5)

                    Dim a2 As Integer = r1.Next(0, 2)
                    Dim a3 As Integer = r1.Next(0, 2)

                    If a3 = 1 Then
                        fugof = "+"
                        fugofa = 1
                        g3.DrawString(fugof, f, Brushes.Black, 10, 40)
                    Else
                        fugof = "-"
                        fugofa = -1
                        g3.DrawString(fugof, f, Brushes.Black, 16, 40)
                    End If
                    Dim a5 As Integer = r1.Next(0, 2)
                    If a5 = 1 Then
                        fugob = "+"
                        fugoba = 1
                    Else
                        fugob = "-"
                        fugoba = -1
                    End If

                    ' fa1 is 1 to 10 and fa2 is 2 to 10, since Random.Next excludes its upper
                    ' bound.
                    fa1 = r1.Next(1, 11)
                    fa2 = r1.Next(2, 11)

                    ' Takes the largest common divisor from 1 to 9 and reduces by it; 10 is never
                    ' tried, so 10/10 reduces by 5 to 2/2.
                    Dim g1 As Integer = 1
                    For gg As Integer = 1 To 9
                        If fa1 Mod gg = 0 And fa2 Mod gg = 0 Then
                            g1 = gg
                        End If
                    Next

                    fa1 = fa1 / g1
                    fa2 = fa2 / g1

                    ' A reduced fraction that is a whole number is replaced by
                    ' (numerator*g1-1)/(denominator*g1), which is not whole; e.g. 6/3 gives g1 =
                    ' 3, then 2/1, then 5/3, and 10/10 becomes 2/2 and then 9/10.
                    If fa1 Mod fa2 = 0 Then
                        fa1 = fa1 * g1 - 1

                        fa2 = fa2 * g1
                    End If

                    f1 = fa1.ToString
                    f2 = fa2.ToString

                    ba1 = r1.Next(1, 11)
                    b1 = ba1.ToString

                    ' The two-digit 10 starts 16 pixels further left so it stays over the bar.
                    If fa1 = 10 Then
                        g3.DrawString(f1, f, Brushes.Black, 34 + 5, 10 + 5)
                    Else
                        g3.DrawString(f1, f, Brushes.Black, 50 + 5, 10 + 5)
                    End If

                    fugo = "×"
                    Dim h As String = fugo + "(" + fugob + b1 + ")="
                    g3.DrawString(h, f, Brushes.Black, 108 + 5, 40)

                    If fa2 = 10 Then
                        g3.DrawString(f2, f, Brushes.Black, 34 + 5, 60 + 5)
                    Else
                        g3.DrawString(f2, f, Brushes.Black, 50 + 5, 60 + 5)
                    End If
                    PictureBox1.Image = bmp3
                    g3.Dispose()
                    p3.Dispose()
                    bmp1.Dispose()

                    ' Signs are folded into the operands only after drawing, so f1, f2 and b1 keep
                    ' the unsigned digits shown on screen.
                    fa1 = fa1 * fugofa
                    ba1 = ba1 * fugoba

                    ' For a fraction times an integer, the answer is fa1*ba1 over fa2, reduced by
                    ' the largest common divisor up to 100; Mod keeps the dividend's sign, so a
                    ' negative numerator tests the same way. E.g. -3/4 times (+6) is -18/4,
                    ' divisor 2, giving -9/2.
                    kota2 = fa2
                    kota1 = fa1 * ba1

                    g1 = 1
                    For qq As Integer = 1 To 100
                        If kota1 Mod qq = 0 And kota2 Mod qq = 0 Then
                            g1 = qq
                        End If
                    Next
                    kota1 = kota1 / g1
                    kota2 = kota2 / g1

                    ' The sign goes into kotafu and kota1 becomes non-negative, because kurikaito
                    ' checks the typed digits and the chosen sign separately.
                    If kota1 >= 0 Then
                        kotafu = 1
                    ElseIf kota1 < 0 Then
                        kotafu = -1
                    End If

                    kota1 = Math.Abs(kota1)

                    ' The hidden boxes receive the signed numerator and the denominator, e.g. "-9"
                    ' and "2".
                    TextBox1.Text = CStr(kota1 * kotafu)
                    TextBox2.Text = CStr(kota2)

                    ' Every new problem starts in fraction entry with no sign, and kurikaito reads
                    ' this through uekai and fukai.
                    uekai = 2
                    fukai = 1

                    Label1.Text = ""

                    ' Puts PictureBox2 and the fraction inputs above TextBox5, the same layering
                    ' bunseikirikae uses for uekai 2.
                    PictureBox2.BringToFront()
                    Label1.BringToFront()
                    Label2.BringToFront()
                    TextBox6.BringToFront()
                    TextBox7.BringToFront()

                    Button4.Show()
                    Button5.Text = "整数"
                    TextBox6.Focus()

                Case 1
                    ' Fraction divided by an integer: drawn like the multiplication case but with
                    ' the division sign.
                    toki = 1

                    Dim hat As String = "(　  　)"
                    g.DrawString(hat, f, Brushes.Black, 0, 0)

                    g.Dispose()
                    PictureBox1.Image = bmp
                    Dim bmp11 As New Bitmap(PictureBox1.Image)
                    Dim bmp31 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
                    Dim g31 As Graphics = Graphics.FromImage(bmp31)
                    g31.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g31.DrawImage(bmp11, 0, 0, 300, 200)

                    Dim p31 As New Pen(Color.Black, 5)
                    g31.DrawLine(p31, 55, 64 + 5, 55 + 50, 64 + 5)

                    Dim a21 As Integer = r1.Next(0, 2)
                    Dim a31 As Integer = r1.Next(0, 2)

                    If a31 = 1 Then
                        fugof = "+"
                        fugofa = 1
                        g31.DrawString(fugof, f, Brushes.Black, 10, 40)
                    Else
                        fugof = "-"
                        fugofa = -1
                        g31.DrawString(fugof, f, Brushes.Black, 16, 40)

                    End If
                    Dim a51 As Integer = r1.Next(0, 2)
                    If a51 = 1 Then
                        fugob = "+"
                        fugoba = 1
                    Else
                        fugob = "-"
                        fugoba = -1
                    End If

                    fa1 = r1.Next(1, 11)
                    fa2 = r1.Next(2, 11)

                    Dim g21 As Integer = 1
                    For gg As Integer = 1 To 9
                        If fa1 Mod gg = 0 And fa2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next

                    fa1 = fa1 / g21
                    fa2 = fa2 / g21

                    If fa1 Mod fa2 = 0 Then
                        fa1 = fa1 * g21 - 1
                        fa2 = fa2 * g21
                    End If

                    f1 = fa1.ToString
                    f2 = fa2.ToString


                    ba1 = r1.Next(1, 11)
                    b1 = ba1.ToString

                    If fa1 = 10 Then
                        g31.DrawString(f1, f, Brushes.Black, 34 + 5, 10 + 5)
                    Else
                        g31.DrawString(f1, f, Brushes.Black, 50 + 5, 10 + 5)
                    End If

                    fugo = "÷"
                    Dim h As String = fugo + "(" + fugob + b1 + ")="
                    g31.DrawString(h, f, Brushes.Black, 108 + 5, 40)

                    If fa2 = 10 Then
                        g31.DrawString(f2, f, Brushes.Black, 34 + 5, 60 + 5)
                    Else
                        g31.DrawString(f2, f, Brushes.Black, 50 + 5, 60 + 5)
                    End If
                    PictureBox1.Image = bmp31
                    g31.Dispose()
                    p31.Dispose()
                    bmp11.Dispose()

                    ' Dividing by the integer multiplies the denominator, giving fa1*fugofa*fugoba
                    ' over fa2*ba1; e.g. +3/4 divided by (-6) is -3/24, reduced by 3 to -1/8.
                    fa1 = fa1 * fugofa
                    ba1 = ba1

                    kota2 = fa2 * ba1

                    kota1 = fa1 * fugoba

                    g21 = 1
                    For gg = 1 To 100
                        If kota1 Mod gg = 0 And kota2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next
                    kota1 = kota1 / g21
                    kota2 = kota2 / g21

                    If kota1 >= 0 Then
                        kotafu = 1
                    ElseIf kota1 < 0 Then
                        kotafu = -1
                    End If
                    kota1 = Math.Abs(kota1)


                    TextBox1.Text = CStr(kota1 * kotafu)
                    TextBox2.Text = CStr(kota2)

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


                Case 2
                    ' Integer divided by fraction: the padded string moves the parentheses right
                    ' to enclose the second operand's fraction, and "=" is drawn after it.
                    toki = 2

                    Dim hat As String = "               (　  　)"
                    g.DrawString(hat, f, Brushes.Black, 0, 0)


                    g.Dispose()
                    PictureBox1.Image = bmp
                    Dim bmp11 As New Bitmap(PictureBox1.Image)
                    Dim bmp31 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
                    Dim g31 As Graphics = Graphics.FromImage(bmp31)
                    g31.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g31.DrawImage(bmp11, 0, 0, 300, 200)

                    g31.DrawString("=", f, Brushes.Black, 270, 40)

                    Dim p31 As New Pen(Color.Black, 5)
                    g31.DrawLine(p31, 210, 64 + 5, 210 + 50, 64 + 5)

                    Dim a21 As Integer = r1.Next(0, 2)
                    Dim a31 As Integer = r1.Next(0, 2)

                    If a31 = 1 Then
                        fugof = "+"
                        fugofa = 1
                    Else
                        fugof = "-"
                        fugofa = -1

                    End If
                    Dim a51 As Integer = r1.Next(0, 2)
                    If a51 = 1 Then
                        fugob = "+"
                        fugoba = 1
                        ' In this layout the second operand's sign is drawn in front of its
                        ' fraction, while the first sign goes inside the bracketed integer text.
                        g31.DrawString(fugob, f, Brushes.Black, 160 + 6, 40)
                    Else
                        fugob = "-"
                        fugoba = -1
                        g31.DrawString(fugob, f, Brushes.Black, 160 + 12, 40)
                    End If
                    ' The integer operand fa1 is 1 to 10, and ba1/ba2 is generated, reduced and
                    ' adjusted exactly as fa1/fa2 are in the first two cases.
                    fa1 = r1.Next(1, 11)
                    f1 = fa1.ToString
                    ba1 = r1.Next(1, 11)
                    ba2 = r1.Next(2, 11)

                    Dim g21 As Integer = 1
                    For gg = 1 To 9
                        If ba1 Mod gg = 0 And ba2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next

                    ba1 = ba1 / g21
                    ba2 = ba2 / g21
                    If ba1 Mod ba2 = 0 Then
                        ba1 = ba1 * g21 - 1
                        ba2 = ba2 * g21
                    End If

                    b1 = ba1.ToString
                    b2 = ba2.ToString

                    If ba1 = 10 Then
                        g31.DrawString(b1, f, Brushes.Black, 180 + 15, 10 + 5)
                    Else
                        g31.DrawString(b1, f, Brushes.Black, 180 + 31, 10 + 5)
                    End If
                    fugo = "÷"
                    Dim yy As String = "(" + fugof + f1 + ")÷"
                    ' The bracketed text starts 30 pixels further left for a two-digit 10 and 13
                    ' pixels further right when it carries a minus sign.
                    If fugof = "+" Then
                        If fa1 = 10 Then
                            g31.DrawString(yy, f, Brushes.Black, 0, 40)
                        Else
                            g31.DrawString(yy, f, Brushes.Black, 30, 40)
                        End If
                    Else
                        If fa1 = 10 Then
                            g31.DrawString(yy, f, Brushes.Black, 0 + 13, 40)
                        Else
                            g31.DrawString(yy, f, Brushes.Black, 30 + 13, 40)
                        End If

                    End If

                    If ba2 = 10 Then
                        g31.DrawString(b2, f, Brushes.Black, 180 + 15, 60 + 5)
                    Else
                        g31.DrawString(b2, f, Brushes.Black, 180 + 31, 60 + 5)
                    End If

                    PictureBox1.Image = bmp31
                    g31.Dispose()
                    p31.Dispose()
                    bmp11.Dispose()

                    fa1 = fa1 * fugofa
                    ba1 = ba1


                    ' Dividing by ba1/ba2 multiplies by ba2/ba1, giving fa1*fugofa*ba2*fugoba over
                    ' ba1; e.g. (-4) divided by (+2/3) is -12/2, reduced to -6/1, a whole answer
                    ' that has to be entered in TextBox5.
                    kota2 = ba1
                    kota1 = fa1 * ba2 * fugoba

                    g21 = 1
                    For gg = 1 To 100
                        If kota1 Mod gg = 0 And kota2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next
                    kota1 = kota1 / g21
                    kota2 = kota2 / g21

                    If kota1 >= 0 Then
                        kotafu = 1
                    ElseIf kota1 < 0 Then
                        kotafu = -1
                    End If
                    kota1 = Math.Abs(kota1)


                    TextBox1.Text = CStr(kota1 * kotafu)
                    TextBox2.Text = CStr(kota2)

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
                Case 3
                    ' Integer times fraction, laid out like the integer division case.
                    toki = 3

                    Dim hat As String = "               (　  　)"
                    g.DrawString(hat, f, Brushes.Black, 0, 0)

                    g.Dispose()
                    PictureBox1.Image = bmp
                    Dim bmp11 As New Bitmap(PictureBox1.Image)
                    Dim bmp31 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
                    Dim g31 As Graphics = Graphics.FromImage(bmp31)
                    g31.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g31.DrawImage(bmp11, 0, 0, 300, 200)

                    g31.DrawString("=", f, Brushes.Black, 270, 40)

                    Dim p31 As New Pen(Color.Black, 5)
                    g31.DrawLine(p31, 210, 64 + 5, 210 + 50, 64 + 5)

                    Dim a21 As Integer = r1.Next(0, 2)
                    Dim a31 As Integer = r1.Next(0, 2)

                    If a31 = 1 Then
                        fugof = "+"

                        fugofa = 1
                    Else
                        fugof = "-"
                        fugofa = -1

                    End If
                    Dim a51 As Integer = r1.Next(0, 2)

                    If a51 = 1 Then
                        fugob = "+"
                        fugoba = 1
                        g31.DrawString(fugob, f, Brushes.Black, 160 + 6, 40)
                    Else
                        fugob = "-"
                        fugoba = -1
                        g31.DrawString(fugob, f, Brushes.Black, 160 + 12, 40)
                    End If
                    fa1 = r1.Next(1, 11)
                    f1 = fa1.ToString
                    ba1 = r1.Next(1, 11)
                    ba2 = r1.Next(2, 11)

                    Dim g21 As Integer = 1
                    For gg = 1 To 9
                        If ba1 Mod gg = 0 And ba2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next

                    ba1 = ba1 / g21
                    ba2 = ba2 / g21
                    If ba1 Mod ba2 = 0 Then
                        ba1 = ba1 * g21 - 1
                        ba2 = ba2 * g21
                    End If

                    b1 = ba1.ToString
                    b2 = ba2.ToString

                    If ba1 = 10 Then
                        g31.DrawString(b1, f, Brushes.Black, 180 + 15, 10 + 5)
                    Else
                        g31.DrawString(b1, f, Brushes.Black, 180 + 31, 10 + 5)
                    End If
                    fugo = "×"
                    Dim yy As String = "(" + fugof + f1 + ")×"
                    If fugof = "+" Then
                        If fa1 = 10 Then
                            g31.DrawString(yy, f, Brushes.Black, 0, 40)
                        Else
                            g31.DrawString(yy, f, Brushes.Black, 30, 40)
                        End If
                    Else
                        If fa1 = 10 Then
                            g31.DrawString(yy, f, Brushes.Black, 0 + 13, 40)
                        Else
                            g31.DrawString(yy, f, Brushes.Black, 30 + 13, 40)
                        End If

                    End If

                    If ba2 = 10 Then
                        g31.DrawString(b2, f, Brushes.Black, 180 + 15, 60 + 5)
                    Else
                        g31.DrawString(b2, f, Brushes.Black, 180 + 31, 60 + 5)
                    End If

                    PictureBox1.Image = bmp31
                    g31.Dispose()
                    p31.Dispose()
                    bmp11.Dispose()

                    fa1 = fa1 * fugofa
                    ba1 = ba1 * fugoba

                    ' The answer is fa1*ba1 with both signs applied, over ba2; e.g. (+3) times
                    ' (-5/6) is -15/6, reduced by 3 to -5/2.
                    kota2 = ba2
                    kota1 = fa1 * ba1

                    g21 = 1
                    For gg = 1 To 100
                        If kota1 Mod gg = 0 And kota2 Mod gg = 0 Then
                            g21 = gg
                        End If
                    Next

                    kota1 = kota1 / g21
                    kota2 = kota2 / g21

                    If kota1 >= 0 Then
                        kotafu = 1
                    ElseIf kota1 < 0 Then
                        kotafu = -1
                    End If
                    kota1 = Math.Abs(kota1)

                    TextBox1.Text = CStr(kota1 * kotafu)
                    TextBox2.Text = CStr(kota2)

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
            End Select
            f.Dispose()
            ' monde pastes the unanswered problem at monsu without advancing it, so reportmondai
            ' later overwrites the same cell with the answered picture.
            kaitomae()
            monde()
            Me.BringToFront()
            If (kaitohan = False) And (kaisetu = True) Then
                monsu = monsu + 1
            End If
            kaitohan = False
            kaisetu = False
        End If
    End Sub

    ''' <summary>
    ''' Keeping non-digits out of the denominator box also stops the keypad characters used as
    ''' shortcuts in KeyDown from being typed into it.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        Dim keysEn = e

        '0～9 以外が入力されていた時の処理
        If (keysEn.KeyChar < "0"c OrElse "9"c < keysEn.KeyChar) AndAlso
           keysEn.KeyChar <> ControlChars.Back Then
            keysEn.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter for the numerator box.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        Dim keysEn = e

        '0～9 以外が入力されていた時の処理
        If (keysEn.KeyChar < "0"c OrElse "9"c < keysEn.KeyChar) AndAlso
           keysEn.KeyChar <> ControlChars.Back Then
            keysEn.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Paints the prompt shown while an answer is awaited; kaitogosei, kaitogomati and tokikata
    ''' below follow the same pattern for the correct, wrong and next-problem states.
    ''' </summary>
    Public Sub kaitomae()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As New Font("Arial", 20)

        g.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g.DrawString("答えを入れ", f, Brushes.SlateGray, 13, 25)
        g.DrawString("解答クリック", f, Brushes.DimGray, 10, 25 + 40)

        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Status picture for a correct answer, set by kurikaito.
    ''' </summary>
    Public Sub kaitogosei()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As New Font("Arial", 40, FontStyle.Bold)
        g.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g.DrawString("正解", f, Brushes.Violet, 16, 36)

        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub
    ''' <summary>
    ''' The yellow ellipse plus the inset rectangle form the background of the wrong-answer picture.
    ''' </summary>
    Public Sub kaitogomati()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As New Font("Arial", 30)
        g.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g.DrawString("間違い", f, Brushes.Gray, 16, 39)

        g.Dispose()
        f.Dispose()
        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Status picture set by Button6 when the problem is abandoned.
    ''' </summary>
    Public Sub tokikata()
        Dim bmp As Bitmap = New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim f As New Font("Arial", 20)
        g.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g.DrawString("次の問題を", f, Brushes.SlateGray, 13, 25)
        g.DrawString("　クリック", f, Brushes.DimGray, 20, 65)

        g.Dispose()
        f.Dispose()

        PictureBox3.Image = bmp
    End Sub

    ''' <summary>
    ''' Maps monsu to a 15-row grid: monsuy is monsu Mod 15 with 0 turned into 15, and monsux is
    ''' monsu/15 rounded up. E.g. monsu 15 goes to column 1, row 15 at (0, 420), and monsu 16 goes
    ''' to column 2, row 1 at (150, 0).
    ''' </summary>
    Public Sub monde()

        If kirokuhyouji = True Then
            Form52.Show()
        End If

        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If

        ' Here / is floating division, so Ceiling sees 16/15 as about 1.07 and yields 2.
        monsux = Math.Ceiling(monsu / 15)

        Dim bmp As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Whatever Form52 currently shows is first copied into canvasall through a separate
        ' Bitmap, so canvasall is never both the source and the target of one DrawImage call.
        If Form52.PictureBox1.Image Is Nothing Then
        Else
            Dim bmpall As New Bitmap(Form52.PictureBox1.Image)
            g.DrawImage(bmpall, 0, 0, Form52.PictureBox1.Width, Form52.PictureBox1.Height)
            bmpall.Dispose()
        End If

        ' The problem picture is shrunk into a 110x30 cell, leaving a 40-pixel gap between
        ' 150-pixel columns.
        g.DrawImage(bmp, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)    '記録の時の書き方
        g.Dispose()
        bmp.Dispose()

        Form52.PictureBox1.Image = canvasall

    End Sub

    ''' <summary>
    ''' Same grid drawing as monde, but called after grading so the answered picture replaces the
    ''' unanswered thumbnail in the same cell; this is where a graded problem advances monsu.
    ''' </summary>
    Public Sub reportmondai()


        If kirokuhyouji = True Then
            Form52.Show()
        End If

        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15

        End If

        monsux = Math.Ceiling(monsu / 15)


        Dim bmp As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        If Form52.PictureBox1.Image Is Nothing Then
        Else
            Dim bmpall As New Bitmap(Form52.PictureBox1.Image)
            g.DrawImage(bmpall, 0, 0, Form52.PictureBox1.Width, Form52.PictureBox1.Height)
            bmpall.Dispose()
        End If

        g.DrawImage(bmp, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)    '記録の時の書き方
        g.Dispose()
        bmp.Dispose()

        Form52.PictureBox1.Image = canvasall
        ' Because kurikaito sets kaitohan before calling this, the next Button1 click does not
        ' advance monsu a second time.
        monsu = monsu + 1

    End Sub

    ''' <summary>
    ''' Grades the answer against kota1, kota2 and kotafu, updates the counters and the status
    ''' picture, draws the typed answer onto a copy of the problem image, then hands it to
    ''' reportmondai.
    ''' </summary>
    Public Sub kurikaito()
        Button2.Hide()
        Button1.Show()

        Dim bmp As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Black, 5)
        Dim f As New Font("Arial", 40)
        Dim kotagosei As Single

        ' The answer as a Single, used only for the TextBox5 comparison; e.g. 9/2 with kotafu -1
        ' gives -4.5.
        kotagosei = kota1 / kota2 * kotafu
        If uekai = 2 Then
            ' An empty box cancels grading and restores the Button2 and han state, so the user can
            ' try again without anything being counted.
            If (TextBox6.Text = "") Or (TextBox7.Text = "") Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If

            ' A correct answer needs the chosen sign factor to equal kotafu and the typed
            ' numerator and denominator to equal the reduced kota1 and kota2, so 2/4 for 1/2 is
            ' wrong; a denominator of 1 never counts, so whole answers go through TextBox5. A
            ' blank or plus sign both give kotafugoa 1 and match a positive answer.
            If kotafu = kotafugoa And kota1 = TextBox7.Text And kota2 = TextBox6.Text And TextBox6.Text <> 1 Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                kaitogosei()
                Button1.Focus()
                ' Label8 counts correct answers and Label13 below counts wrong ones.
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                kaitogomati()

                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString

                ' With CheckBox1 ticked, a wrong answer opens Form53 straight away.
                If CheckBox1.Checked = True Then
                    Form53.Show()
                    Form53.Focus()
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

            ' The typed text must match the Single's ToString output exactly in the current
            ' culture, so -4.5 must be typed as "-4.5", and "-4.50" fails.
            If kotagosei.ToString = TextBox5.Text Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                kaitogomati()

                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString

                If CheckBox1.Checked = True Then
                    Form53.Show()
                    Form53.Focus()

                End If
            End If

        End If

        ' Percentage of correct answers over problems shown, unrounded; e.g. 2 of 3 gives about
        ' 66.67.
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString

        If uekai = 3 Then
            g.DrawString(TextBox5.Text, f, Brushes.Black, 320 - 10, 40)
        End If


        ' The bar length and the centring follow the longer typed string: with a 1-digit numerator
        ' and a 2-digit denominator, the bar runs from 330 to 407, the numerator starts at 298 +
        ' 97/2 = 346.5 and the denominator at 298 + 97/3, about 330.3.
        If (uekai = 2) And (fukai = 1) Then
            Dim l7 As Integer = TextBox7.TextLength
            Dim l6 As Integer = TextBox6.TextLength
            g.DrawLine(p, 330, 69, 357 + 25 * Math.Max(l7, l6), 69)  '上の部分
            g.DrawString(TextBox7.Text, f, Brushes.Black, 298 + (47 + 25 * Math.Max(l7, l6)) / (l7 + 1), 10)
            g.DrawString(TextBox6.Text, f, Brushes.Black, 298 + (47 + 25 * Math.Max(l7, l6)) / (l6 + 1), 10 + 59)
        End If

        ' With a sign glyph in front, the bar and both numbers shift 25 pixels to the right.
        If (uekai = 2) And (fukai = 2) Then
            Dim l7 As Integer = TextBox7.TextLength
            Dim l6 As Integer = TextBox6.TextLength
            g.DrawString("-", f, Brushes.Black, 310, 40)
            g.DrawLine(p, 355, 69, 382 + 25 * Math.Max(l7, l6), 69) '上の部分
            g.DrawString(TextBox7.Text, f, Brushes.Black, 323 + (47 + 25 * Math.Max(l7, l6)) / (l7 + 1), 10)
            g.DrawString(TextBox6.Text, f, Brushes.Black, 323 + (47 + 25 * Math.Max(l7, l6)) / (l6 + 1), 10 + 59)
        End If

        If (uekai = 2) And (fukai = 3) Then
            Dim l7 As Integer = TextBox7.TextLength
            Dim l6 As Integer = TextBox6.TextLength
            g.DrawString("+", f, Brushes.Black, 310, 40)
            g.DrawLine(p, 355, 69, 382 + 25 * Math.Max(l7, l6), 69) '上の部分
            g.DrawString(TextBox7.Text, f, Brushes.Black, 323 + (47 + 25 * Math.Max(l7, l6)) / (l7 + 1), 10)
            g.DrawString(TextBox6.Text, f, Brushes.Black, 323 + (47 + 25 * Math.Max(l7, l6)) / (l6 + 1), 10 + 59)
        End If
        PictureBox1.Image = bmp
        PictureBox1.BringToFront()
        ' Tells the next Button1 click that reportmondai has already advanced monsu.
        kaitohan = True
        reportmondai()
    End Sub

    ''' <summary>
    ''' Enter grades when han is set and otherwise moves to Button1; the keypad / switches to
    ''' fraction entry and moves focus to the denominator box.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Return Then
            If han = False Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
        If e.KeyCode = Keys.Divide Then
            bunseikirikae()
            TextBox6.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Keypad keys act as shortcuts: / toggles the entry mode, * jumps to TextBox7, + alternates
    ''' between plus and no sign through kotafugokai, and - sets minus; each sign choice keeps
    ''' fukai, kotafugoa and Label1 in step for kurikaito.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Return Then
            If han = False Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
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
            uekai = 2
            kotafugo = "-"
            kotafugoa = -1
            fukai = 2
            Label1.Text = kotafugo
        End If
    End Sub

    ''' <summary>
    ''' Same shortcuts for the numerator box, with * jumping back to TextBox6.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Return Then
            If han = False Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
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
    ''' Button4 cycles fukai through 1, 2, 3 (no sign, minus, plus) and back to 1, with a blank and
    ''' a plus both giving kotafugoa 1.
    ''' </summary>
    Public Sub kotafugoatai()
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

    Public Sub bunseikirikae()
        ' uekai 2 is fraction entry and 3 is integer or decimal entry. The value 1 set at load
        ' also moves to 2.
        uekai = uekai + 1
        If uekai > 3 Then
            uekai = 2
        End If

        ' Fraction mode layers the sign label and both fraction boxes above TextBox5 and shows
        ' Button4; Button5's caption always names the mode a click would switch to.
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
    ''' Unlike the fraction boxes, TextBox5 also accepts '-' and '.', so signed decimal answers can
    ''' be typed.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        Dim keysEn = e

        '0～9 以外が入力されていた時の処理
        If (keysEn.KeyChar < "0"c OrElse "9"c < keysEn.KeyChar) AndAlso keysEn.KeyChar <> ControlChars.Back AndAlso keysEn.KeyChar <> "-"c AndAlso keysEn.KeyChar <> "."c Then
            'ControlChars.Back はBackSpaceに関する定数（バックスペース）
            keysEn.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes Form52, Form53 and the other listed forms' default instances.
    ''' </summary>
    Private Sub Form51_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form52.Close()

        Form53.Close()

        Form34.Close()
        Form25.Close()
        Form35.Close()

    End Sub

    ''' <summary>
    ''' Double-clicking the status picture shows help: / toggles fraction and integer entry, *
    ''' switches between numerator and denominator, and + or - changes the fraction's sign.
    ''' </summary>
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" + vbLf + vbLf + "　分数と整数の切替えは，「/」でも切替えができます。" + vbLf + vbLf + "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" + vbLf + vbLf + "　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Enter while Button1 has focus runs kurikaito directly.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Return Then
            kurikaito()
        End If
    End Sub

End Class
