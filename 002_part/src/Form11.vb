''' <summary>
''' Runs a drill in multiplying two signed single-digit integers. Button1 draws a random problem
''' such as (-3)×(+4)= into PictureBox1 and keeps the product in kota1. kurikaito then grades the
''' number typed in TextBox5 and updates the counter labels and the verdict picture in PictureBox3.
''' Each problem image is also pasted into canvasall, a record grid shown on Form12, at the cell
''' chosen from monsu. The handlers share state through the flags han, kaitohan and kaisetu: han
''' allows grading, kaitohan marks the current problem as graded, and kaisetu marks that Button6
''' opened Form13.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' monsu is the record slot of the current problem and starts at 1; monde and reportmondai turn
    ''' it into column monsux and row monsuy.
    ''' </summary>
    Public fa1, ba1, monsu, monsux, monsuy As Integer
    Public kotafugo, s, fugof, fugob, f1, b1 As String
    Public fugofa As Integer
    Public fugoba As Integer
    Public kota1, kota2, kotafu, kotafugoa As Integer
    ''' <summary>
    ''' Sized once from Form12's picture box and drawn into cumulatively, so it keeps every problem
    ''' pasted so far.
    ''' </summary>
    Public canvasall As New Bitmap(Form12.PictureBox1.Width, Form12.PictureBox1.Height)
    Public kirokuhyouji As Boolean
    Public han, kaitohan, kaisetu As Boolean
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' With han False, Enter in TextBox5 no longer grades; kaisetu lets Button1 advance monsu,
        ' because reportmondai never ran for this problem.
        kaisetu = True
        han = False
        Button2.Hide()
        Button1.Show()
        Form13.Show()
        Form13.Focus()
    End Sub

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        kotafugoa = 1
        Button1.Text = "問題表示"
        TextBox1.Hide()
        kaisetu = False
        kaitohan = False


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Toggles the record display and swaps the button caption between the two states.
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form12.Hide()
        End If
        ' Reassigning canvasall on show makes Form12 display the accumulated record.
        If kirokuhyouji = True Then

            Form12.Show()
            Form12.PictureBox1.Image = canvasall


        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Past slot 101 no problem is made; Form121 is brought up and no state changes.
        If (monsu > 101) Then
            Form121.Show()
            Form121.BringToFront()

            Exit Sub
        End If
        ' A problem left through Button6 without an answer was never advanced by reportmondai, so
        ' its slot is advanced here instead of being overwritten.
        If (kaitohan = False And kaisetu = True) Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
        han = True
        Button2.Show()
        Form13.Hide()
        ' Label6 counts problems shown and is the denominator for Label10.
        Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString()
        TextBox5.Text = ""
        TextBox5.BringToFront()
        Button1.Text = "次の問題"
        Button1.Hide()
        Form13.Close()
        kotafugo = ""
        kotafugoa = 1
        PictureBox1.BringToFront()
        ' A white strip is drawn on a 450×100 bitmap, which is then scaled to 300×200 into a
        ' picture-box-sized bitmap before the text is drawn over it.
        Dim bitmap As New Bitmap(450, 100)
        Dim g As Graphics = Graphics.FromImage(bitmap)
        g.FillRectangle(Brushes.White, 0, 7, 450, 28)
        Dim Font1 As New Font("ＭＳ Ｐゴシック", 40)
        g.Dispose()
        PictureBox1.Image = bitmap
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim bitmap1 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g1 As Graphics = Graphics.FromImage(bitmap1)
        g1.InterpolationMode =
        Drawing2D.InterpolationMode.HighQualityBicubic
        g1.DrawImage(canvas, 0, 0, 300, 200)
        Dim rnd As New Random()
        Dim a As Integer
        a = rnd.Next(0, 2)
        Dim a1 As Integer

        Dim fugo1 As Integer
        fugo1 = rnd.Next(0, 2)
        ' Next(0, 2) returns 0 or 1, so each sign is + or - with equal chance, and fugofa and
        ' fugoba hold it as ±1.
        If fugo1 = 1 Then
            fugof = "+"
            fugofa = 1
        Else
            fugof = "-"
            fugofa = -1
        End If
        Dim fugo2 As Integer
        fugo2 = rnd.Next(0, 2)
        If fugo2 = 1 Then
            fugob = "+"
            fugoba = 1
        Else
            fugob = "-"
            fugoba = -1
        End If


        ' Magnitudes run from 1 to 9, so kota1 lies between -81 and 81 and is never zero.
        a1 = rnd.Next(1, 10)
        f1 = a1.ToString()
        ba1 = rnd.Next(1, 10)
        b1 = ba1.ToString

        ' The text shows unsigned digits inside the brackets.
        s = "(" & fugof & f1 & ")" & "×" & "(" & fugob & b1 & ")" & "="
        g1.DrawString(s, Font1, Brushes.Black, 10, 15)
        g1.Dispose()
        Font1.Dispose()
        canvas.Dispose()

        PictureBox1.Image = bitmap1
        ' Signs are applied only after the text is built; for (-3)×(+4), a1 becomes -3, ba1
        ' becomes 4 and kota1 becomes -12.
        a1 = a1 * fugofa
        ba1 = ba1 * fugoba
        kota1 = a1 * ba1
        ' TextBox1, hidden at load, holds the expected answer as text.
        TextBox1.Text = kota1
        TextBox5.BringToFront()
        TextBox5.Focus()
        ' monde pastes the unanswered problem into its cell; reportmondai later overwrites that
        ' same cell with the graded image.
        kaitomae()
        monde()
        If (kaitohan = False And kaisetu = True) Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
    End Sub
    Public Sub monde()
        If kirokuhyouji = True Then
            Form12.Show()
            Me.BringToFront()
        End If


        ' Slots fill columns of 20 from top to bottom: slot 20 is row 20 of column 1, and slot 21
        ' is row 1 of column 2, drawn at x 150, y 0.
        monsuy = monsu Mod 20
        If monsuy = 0 Then
            monsuy = 20
        End If
        ' monsu / 20 is a floating division, so Ceiling rounds 21/20 = 1.05 up to column 2.
        monsux = Math.Ceiling(monsu / 20)
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        ' The record's current image is copied into a new bitmap and drawn back over canvasall,
        ' scaled to the picture box, before the new cell is added.
        If Form12.PictureBox1.Image IsNot Nothing Then
            Dim canvas1 As New Bitmap(Form12.PictureBox1.Image)
            g.DrawImage(canvas1, 0, 0, Form12.PictureBox1.Width, Form12.PictureBox1.Height)
            canvas1.Dispose()
        End If
        g.InterpolationMode =
        Drawing2D.InterpolationMode.HighQualityBicubic
        ' The whole problem image is shrunk into a 110×30 cell.
        g.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 25, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form12.PictureBox1.Image = canvasall
    End Sub
    ''' <summary>
    ''' Shows the prompt to type an answer and click to grade it.
    ''' </summary>
    Public Sub kaitomae()
        Dim bitmap4 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g4 As Graphics = Graphics.FromImage(bitmap4)
        Dim Font1 As New Font("MS ゴシック", 20)
        g4.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g4.DrawString("答えを入れ", Font1, Brushes.SlateGray, 13, 25)
        g4.DrawString("解答クリック", Font1, Brushes.DimGray, 10, 65)
        g4.Dispose()
        Font1.Dispose()
        PictureBox3.Image = bitmap4
    End Sub
    ''' <summary>
    ''' Shows the verdict for a correct answer.
    ''' </summary>
    Public Sub kaitogosei()
        Dim bitmap1 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g1 As Graphics = Graphics.FromImage(bitmap1)
        Dim Font1 As New Font("MS ゴシック", 40, FontStyle.Bold)
        g1.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g1.DrawString("正解", Font1, Brushes.Violet, 16, 36)
        g1.Dispose()
        Font1.Dispose()
        PictureBox3.Image = bitmap1
    End Sub
    ''' <summary>
    ''' Shows the verdict for a wrong answer.
    ''' </summary>
    Public Sub kaitogomati()
        Dim bitmap2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g2 As Graphics = Graphics.FromImage(bitmap2)
        Dim Font1 As New Font("MS ゴシック", 30)

        g2.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g2.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g2.DrawString("間違い", Font1, Brushes.Gray, 16, 39)
        g2.Dispose()
        Font1.Dispose()
        PictureBox3.Image = bitmap2
    End Sub
    ''' <summary>
    ''' Draws into PictureBox3 a prompt to click for the next problem.
    ''' </summary>
    Public Sub tokikata()
        Dim bitmap1 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g1 As Graphics = Graphics.FromImage(bitmap1)
        Dim Font1 As New Font("MS ゴシック", 20)
        g1.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g1.DrawString("次の問題を", Font1, Brushes.SlateGray, 13, 25)
        g1.DrawString("　クリック", Font1, Brushes.DimGray, 20, 65)

        g1.Dispose()
        Font1.Dispose()
        PictureBox3.Image = bitmap1
    End Sub
    ''' <summary>
    ''' Pastes like monde, then advances monsu, so the graded problem keeps monde's cell and the
    ''' next problem gets the following one.
    ''' </summary>
    Public Sub reportmondai()
        If kirokuhyouji = True Then
            Form12.Show()
            Me.BringToFront()
        End If


        monsuy = monsu Mod 20
        If monsuy = 0 Then
            monsuy = 20
        End If
        monsux = Math.Ceiling(monsu / 20)
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        If Form12.PictureBox1.Image IsNot Nothing Then
            Dim canvas1 As New Bitmap(Form12.PictureBox1.Image)
            g.DrawImage(canvas1, 0, 0, Form12.PictureBox1.Width, Form12.PictureBox1.Height)
            canvas1.Dispose()
        End If
        g.InterpolationMode =
        Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(canvas, (monsux - 1) * 150, (monsuy - 1) * 25, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form12.PictureBox1.Image = canvasall
        monsu = monsu + 1
    End Sub

    ''' <summary>
    ''' Grades TextBox5 against kota1, draws the typed answer onto the problem image, updates the
    ''' counters and the record, and leaves Button1 showing.
    ''' </summary>
    Public Sub kurikaito()
        Button2.Hide()
        Button1.Show()
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvas)
        Dim Font1 As New Font("ＭＳ ゴシック", 40)

        ' An empty answer restores Button2 and han so the user can try again; nothing is graded or
        ' recorded.
        If (TextBox5.Text = "") Then
            Button1.Hide()
            Button2.Show()
            han = True
        Else
            Dim kotae As Double
            ' TryParse accepts leading signs such as -12 or +5; text that does not parse, such as
            ' 12-, is graded as wrong.
            If Double.TryParse(TextBox5.Text, kotae) AndAlso kota1 = kotae Then
                ' The coloured strip sits behind the answer text drawn from x 310.
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 60)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString()
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 60)
                kaitogomati()
                Label2.Text = (Integer.Parse(Label2.Text) + 1).ToString()
                If CheckBox1.Checked Then
                    Form13.Show()
                    Form13.Focus()
                End If
            End If
            ' Percent correct uses floating division: 3 of 4 gives 75, and 2 of 3 gives 66.666….
            Label10.Text = ((Integer.Parse(Label8.Text) * 100) / Integer.Parse(Label6.Text)).ToString()
            g.DrawString(TextBox5.Text, Font1, Brushes.Black, 310, 15)
            PictureBox1.Image = canvas
            PictureBox1.BringToFront()
            ' kaitohan tells Button1 that reportmondai has already advanced the slot.
            kaitohan = True
            reportmondai()
        End If
        g.Dispose()
        Font1.Dispose()


    End Sub


    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then  'Enterボタンが押されたとき
            ' han is set only when a new problem appears or an answer was empty, so pressing Enter
            ' again cannot grade the same answer twice.
            If (han = False) Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            kurikaito()
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Only digits, Backspace, + and - reach TextBox5; every other typed key is swallowed.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form closes each of the listed forms as well.
    ''' </summary>
    Private Sub Form11_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form12.Close()
        Form13.Close()
        Form14.Close()
        Form15.Close()
        Form16.Close()
        Form17.Close()
        Form18.Close()
        Form19.Close()
        Form27.Close()
        Form28.Close()
        Form29.Close()


    End Sub


    ''' <summary>
    ''' Enter on Button1 runs kurikaito directly, without the han check that TextBox5_KeyDown makes.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then  'Enterボタンが押されたとき
            kurikaito()
        End If


    End Sub
End Class
