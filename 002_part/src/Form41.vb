' Runs a signed-integer division drill. Button1 builds a random problem whose dividend is the
' product of two signed digits from 1 to 9, draws it into PictureBox1 and keeps the quotient in
' kota1. kurikaito, reached by Button2 or Enter, checks the answer typed in TextBox5, colours it,
' updates the score labels and draws a verdict in PictureBox3. Each problem image is scaled into a
' 20-row grid on canvasall, the record shown in Form42: monde draws it unanswered, then
' reportmondai redraws it answered and advances monsu.
Option Explicit On
Public Class Form41
    Public fa1, ba1 As Integer, monsu As Integer, monsux As Integer, monsuy As Integer, kotafugo As String, s As String
    Public fugof As String, fugob As String, f1 As String, b1 As String, fugofa As Integer, fugoba As Integer, kota1 As Integer
    ''' <summary>
    ''' canvasall takes its size from Form42's PictureBox1 when this form is built, and it lives
    ''' across problems as the record that monde and reportmondai draw onto.
    ''' </summary>
    Public kota2 As Integer, kotafu As Integer, kotafugoa As Integer, canvasall As New Bitmap(Form42.PictureBox1.Width,
    Form42.PictureBox1.Height)
    ''' <summary>
    ''' han is True while Enter in TextBox5 should mark the answer. kaitohan is set once the current
    ''' problem is marked. kaisetu is set when Form43 is opened for the current problem.
    ''' </summary>
    Public kirokuhyouji As Boolean, han As Boolean, kaitohan As Boolean, kaisetu As Boolean
    ''' <summary>
    ''' Opening Form43 swaps Button2 for Button1, so the user can go on to the next problem without
    ''' marking this one.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        kaisetu = True
        han = False
        Button2.Hide()
        Button1.Show()
        Form43.Show()
        Form43.Focus()
    End Sub

    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        monsu = 1
        kotafugoa = 1
        Button1.Text = "問題表示"
        TextBox1.Hide()
        kaisetu = False
        kaitohan = False
    End Sub

    ''' <summary>
    ''' Toggles the record window; the caption names the action the next click will take.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"
        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form42.Hide()
        End If
        ' Reassigning canvasall on show makes Form42 display the latest record.
        If kirokuhyouji = True Then
            Form42.Show()
            Form42.PictureBox1.Image = canvasall
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        kurikaito()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' monsu only grows, so once it passes 101 the drill ends with Form124 instead of a new
        ' problem.
        If monsu > 101 Then

            Form124.Show()
            Form124.BringToFront()
        Else
            ' A problem whose explanation was opened but never marked never reaches reportmondai,
            ' so monsu is advanced here to keep its record cell from being reused.
            If kaitohan = False And kaisetu = True Then
                monsu += 1
            End If
            kaitohan = False
            kaisetu = False
            han = True
                Button2.Show()
                Form43.Hide()
                ' Label6 counts problems shown and is the divisor for the percentage in kurikaito.
                Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
                TextBox5.Text = ""
                TextBox5.BringToFront()
                Button1.Text = "次の問題"
                Button1.Hide()
                Form43.Close()
                kotafugo = ""
                kotafugoa = 1
            PictureBox1.BringToFront()
            ' A fresh white strip is scaled into a new 300x200 canvas, so highlights from the last
            ' answer do not carry over.
            Dim btm As New Bitmap(450, 100)
            Dim gr As Graphics = Graphics.FromImage(btm)
            gr.FillRectangle(Brushes.White, 0, 7, 450, 28)
            Dim fnt = New Font("ＭＳ Ｐゴシック", 40)
            gr.Dispose()
            PictureBox1.Image = btm

            Dim bitmapx As New Bitmap(PictureBox1.Image)
            Dim canvasx As New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Dim graphicsx = Graphics.FromImage(canvasx)
            graphicsx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsx.DrawImage(bitmapx, 0, 0, 300, 200)
            Dim r as new Random
            Dim fuugou As integer=r.Next(0,2)
            Dim fugo1 As integer=r.Next(0,2)
            if fugo1=1 Then
                fugof="+"
                fugofa=1
            else
                fugof="-"
                fugofa=-1
            end If
            Dim fugo2 As integer=r.Next(0,2)
            if fugo2=1 Then
                fugob="+"
                fugoba=1
            else
                fugob="-"
                fugoba=-1
            end if
            ' Example: a1=3 with "+" and ba1=4 with "-" give kota1=-12, the text "(-12)÷(+3)=" and
            ' the answer -4.
            dim a1=r.Next(1,10)
            f1=a1.ToString()
            ba1=r.Next(1,10)
            b1=ba1.ToString()
            a1=a1*fugofa
            ba1=ba1*fugoba
            kota1=ba1*a1
            ' kota1 is never zero, because both factors are at least 1. A positive value gets its
            ' "+" added here, since ToString gives no sign for it.
            if kota1>0 Then
                s="(+"+kota1.ToString()+")÷("+fugof+f1+")="
            else
                s="("+kota1.ToString()+")÷("+fugof+f1+")="
            End If
            ' From here on kota1 holds the expected answer, not the dividend.
            kota1=ba1
            TextBox1.Text=kota1
            graphicsx.DrawString(s, fnt, Brushes.Black, 10, 15)
            graphicsx.Dispose()
            fnt.Dispose()
            bitmapx.Dispose()

            PictureBox1.Image = canvasx

            TextBox5.BringToFront()
            TextBox5.Focus()

            ' monde copies PictureBox1.Image, so the problem must be drawn before it is called.
            kaitomae()
            monde()

            If kaitohan = False And kaisetu = True Then
                monsu += 1
            End If
            kaitohan = False
            kaisetu = False
        End If
    End Sub
    Sub monde()
        If kirokuhyouji = True Then
            Form42.Show()
            Me.BringToFront()
        End If
        ' Cells fill in columns of 20. For example, monsu=20 gives row 20 in column 1, and
        ' monsu=21 gives row 1 in column 2 at x=150.
        monsuy = monsu Mod 20
        If monsuy = 0 Then
            monsuy = 20
        End If
        monsux = Math.Ceiling(monsu / 20)
        Dim canvas As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(canvasall)
        ' Form42's current image is first copied back over canvasall, and the new cell is then
        ' drawn on top.
        If Form42.PictureBox1.Image IsNot Nothing Then
            Dim canvas1 As New Bitmap(Form42.PictureBox1.Image)
            g.DrawImage(canvas1, 0, 0, Form42.PictureBox1.Width, Form42.PictureBox1.Height)
            canvas1.Dispose()
        End If
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Each cell is the whole PictureBox1 image shrunk to 110x30, on a 150-pixel column and
        ' 25-pixel row pitch.
        g.DrawImage(canvas, (monsux-1)*150, (monsuy-1)*25, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form42.PictureBox1.Image = canvasall
    End Sub
    ''' <summary>
    ''' Draws the prompt asking the user to enter an answer and click to mark it.
    ''' </summary>
    Sub kaitomae()
        Dim btm2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gr2 As Graphics = Graphics.FromImage(btm2)
        Dim fnt2 As New Font("MS ゴシック", 20)
        gr2.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        gr2.DrawString("答えを入れ", fnt2, Brushes.SlateGray, 13, 25)
        gr2.DrawString("解答クリック", fnt2, Brushes.DimGray, 10, 65)
        gr2.Dispose()
        fnt2.Dispose()
        PictureBox3.Image = btm2
    End Sub
    ''' <summary>
    ''' Draws the "correct" badge in PictureBox3.
    ''' </summary>
    Sub kaitogosei()
        Dim btm2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gr2 As Graphics = Graphics.FromImage(btm2)
        Dim fnt2 As New Font("MS ゴシック", 40, FontStyle.Bold)
        gr2.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        gr2.DrawString("正解", fnt2, Brushes.Violet, 16, 36)
        gr2.Dispose()
        fnt2.Dispose()
        PictureBox3.Image = btm2
    End Sub
    ''' <summary>
    ''' Draws the "wrong" badge in PictureBox3.
    ''' </summary>
    Sub kaitogomati()
        Dim btm2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gr2 As Graphics = Graphics.FromImage(btm2)
        Dim fnt2 As New Font("MS ゴシック", 30)
        gr2.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        gr2.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        gr2.DrawString("間違い", fnt2, Brushes.Gray, 16, 39)
        gr2.Dispose()
        fnt2.Dispose()
        PictureBox3.Image = btm2
    End Sub
    ''' <summary>
    ''' Draws the prompt asking the user to click for the next problem.
    ''' </summary>
    Sub tokikata()
        Dim btm2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim gr2 As Graphics = Graphics.FromImage(btm2)
        Dim fnt2 As New Font("MS ゴシック", 20)
        gr2.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        gr2.DrawString("次の問題を", fnt2, Brushes.SlateGray, 13, 25)
        gr2.DrawString("　クリック", fnt2, Brushes.DimGray, 20, 65)
        gr2.Dispose()
        fnt2.Dispose()
        PictureBox3.Image = btm2
    End Sub
    ''' <summary>
    ''' Runs after marking, so the cell that monde filled is overdrawn with the answered image. The
    ''' increment then sends the next problem to the following cell.
    ''' </summary>
    Sub reportmondai()
        If kirokuhyouji = True Then
            Form42.Show()
            Me.BringToFront()
        End If
        monsuy = monsu Mod 20
        If monsuy = 0 Then
            monsuy = 20
        End If
        monsux = Math.Ceiling(monsu / 20)
        Dim canvas As New Bitmap(PictureBox1.Image)

        Dim g As Graphics = Graphics.FromImage(canvasall)

        If Form42.PictureBox1.Image IsNot Nothing Then
            Dim canvas1 As New Bitmap(Form42.PictureBox1.Image)
            g.DrawImage(canvas1, 0, 0, Form42.PictureBox1.Width, Form42.PictureBox1.Height)
            canvas1.Dispose()
        End If
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(canvas, (monsux-1)*150, (monsuy-1)*25, 110, 30)
        g.Dispose()
        canvas.Dispose()
        Form42.PictureBox1.Image = canvasall
        monsu +=1
    End Sub

    ''' <summary>
    ''' Marks the answer: it draws the coloured answer onto a copy of the problem image, updates the
    ''' counters and records the result.
    ''' </summary>
    Sub kurikaito()
        Button2.Hide()
        Button1.Show()

        Dim bmpsou As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(bmpsou)
        Dim fnt = New Font("ＭＳ ゴシック", 40)
        ' With an empty answer nothing is marked; Button2 stays visible and han is set back to
        ' True, so Enter can try again.
        If TextBox5.Text = "" Then
            Button1.Hide()
            Button2.Show()
            han = True
        Else
            ' TryParse accepts a leading sign, so "+4" still matches 4; a lone "+" or "-" fails and
            ' is marked wrong.
            Dim kotae As Double
            If Double.TryParse(TextBox5.Text, kotae) AndAlso kota1 = kotae Then
                ' The highlight is filled before the answer text is drawn, so the text sits on top
                ' of it.
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 60)
                kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 60)
                kaitogomati()
                Label2.Text = (Integer.Parse(Label2.Text) + 1).ToString
                If CheckBox1.Checked = True Then
                    Form43.Show()
                    Form43.Focus()
                End If
            End If
            ' The percentage comes from floating division. For example, 3 correct out of 4 shown
            ' gives 75, but 2 out of 3 shows a long decimal.
            Label10.Text = ((Integer.Parse(Label8.Text) * 100) / Integer.Parse(Label6.Text)).ToString()
            g.DrawString(TextBox5.Text, fnt, Brushes.Black, 310, 15)
            PictureBox1.Image = bmpsou
            PictureBox1.BringToFront()
            ' kaitohan stops Button1 from treating this problem as skipped.
            kaitohan = True
            reportmondai()
        End If
        g.Dispose()
        fnt.Dispose()
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        ' Enter marks the answer while han is set. Once the problem is marked, Enter only moves
        ' focus to Button1.
        If e.KeyCode = Keys.Enter Then
            If han = False Then
                Button1.Focus()
            Else
                han = False
                kurikaito()
            End If
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' 入力されたキーが0～9、+と-とBackspace以外なら、イベントをキャンセルする
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso
           e.KeyChar <> ControlChars.Back AndAlso
           e.KeyChar <> "+"c AndAlso
           e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing this form also closes the forms it opens or works with.
    ''' </summary>
    Private Sub Form41_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form42.Close()
        Form43.Close()
        Form14.Close()
        Form15.Close()
        Form44.Close()
        Form45.Close()
        Form46.Close()
    End Sub

    ''' <summary>
    ''' Enter on Button1 runs marking again on the current TextBox5 text.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kurikaito()
        End If
    End Sub
End Class
