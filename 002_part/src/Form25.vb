''' <summary>
''' Animates the multiplication of two fractions, bunsi1/bunbo1 from TextBox2 and TextBox3 times
''' bunsi/bunbo from TextBox4 and TextBox5, with TextBox1 setting the pace. Button1_Click reduces
''' each fraction, fills labels with the rule and the intermediate forms, cancels crosswise, and
''' draws three bar diagrams on a new bitmap in PictureBox1. Wait busy-waits on timeGetTime while
''' pumping messages with DoEvents, and hyouji uses it to type each sentence one character at a
''' time. syokyo clears the labels when the form loads and at the start of each run. The KeyPress
''' handlers let only digits and backspace into the text boxes.
''' </summary>
Public Class Form25
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim p, kurai, syoubun, amari As Integer
        Dim tyoufuku1, tyoufuku2 As Boolean
        Dim bunbo, bunsi, bunbo1, bunsi1 As Integer
        Dim yakubunbo, yakubunsi, yakubunbo1, yakubunsi1 As Integer
        Dim tyadou As Integer
        Dim juni As Integer
        Dim yokodankaisuu, tatedankaisuu As Integer
        Dim x, y, h As Integer
        Dim z3, z4 As Integer
        Dim x5 As Integer
        Dim str As String
        ' Clears the previous run's labels. The new bitmap below also starts the picture blank.
        syokyo()
        Dim pic As New Bitmap(PictureBox1.Width, PictureBox1.Height) '新しいBitmapを作成
        Dim g As Graphics = Graphics.FromImage(pic) '画像グラフィックスに関連づけ
        Dim font As New System.Drawing.Font("MS UI Gothic", 18) 'フォント
        Dim p1 As New Pen(Color.Red, 2)
        Dim P2 As New Pen(Color.Black, 2)
        PictureBox1.Image = pic '表示
        ' p is the delay setting; each step waits p × 100 ms, so 5 gives 500 ms. Val reads an
        ' empty box as 0.
        p = Val(TextBox1.Text)
        Label2.Text = "×"
        bunsi1 = Val(TextBox2.Text)
        bunbo1 = Val(TextBox3.Text)
        bunsi = Val(TextBox4.Text)
        bunbo = Val(TextBox5.Text)
        ' A zero denominator is rejected before any Mod or division uses it.
        If bunbo1 = 0 Or bunbo = 0 Then
            MessageBox.Show("分母は1以上の整数にして下さい")
            Exit Sub
        End If
        ' Wait calls DoEvents, so a second click could start a nested run mid-animation. Disabling
        ' the button prevents that until the end of the handler.
        Button1.Enabled = False
        kurai = 1
        amari = 1
        ' Finds the largest common divisor of numerator and denominator, up to 100. For 4/6, 1 and
        ' 2 divide both, so amari = 2 and the fraction becomes 2/3. A numerator of 0 divides by
        ' every k, so 0/5 reduces to 0/1.
        Do
            If bunsi1 Mod kurai = 0 And bunbo1 Mod kurai = 0 Then
                amari = kurai
            End If
            kurai = kurai + 1
        Loop While kurai <= 100
        If amari = 1 Then '約分できない場合の処理
            tyoufuku1 = False
        Else
            tyoufuku1 = True
            ' The division is exact because amari divides both values, so storing the result in an
            ' Integer loses nothing.
            bunsi1 = bunsi1 / amari
            bunbo1 = bunbo1 / amari
        End If
        If tyoufuku1 = True Then
            MessageBox.Show("左側が約分できるので。約分します。")
            TextBox2.Text = bunsi1
            TextBox3.Text = bunbo1
        End If
        kurai = 1
        amari = 1
        Do
            If bunsi Mod kurai = 0 And bunbo Mod kurai = 0 Then
                amari = kurai
            End If
            kurai = kurai + 1
        Loop While kurai <= 100
        If amari = 1 Then
            tyoufuku2 = False
        Else
            tyoufuku2 = True
            bunsi = bunsi / amari
            bunbo = bunbo / amari
        End If
        If tyoufuku2 = True Then
            MessageBox.Show("右側が約分できるので。約分します。")
            TextBox4.Text = bunsi
            TextBox5.Text = bunbo
        End If
        Label10.BackColor = Color.Black
        Label9.Text = bunbo1
        Label8.Text = bunsi1
        Label14.Text = "をさらに"
        Label16.BackColor = Color.Black
        Label17.Text = bunbo
        Label15.Text = bunsi
        Label18.Text = "したもの"
        Label37.Text = "(" + bunbo.ToString + "つに分割し" + bunsi.ToString + "倍したもの)"
        Label39.BackColor = Color.Black
        Label40.Text = bunbo1
        Label38.Text = bunsi1
        Label36.Text = "÷" + bunbo.ToString + "×" + bunsi.ToString + "="
        Label42.BackColor = Color.Black
        Label43.Text = bunbo1.ToString + "×" + bunbo.ToString
        Label44.Text = bunsi1.ToString + "×" + bunsi.ToString
        str = "分母は分母どうし，分子は分子どうしかければよい。"
        Call hyouji(str, Label41)
        Wait(p * 100)
        str = "分数は，分子と分母を同じ数でわっても大きさは変わらないから"
        Call hyouji(str, Label45)
        Wait(p * 100)
        str = "途中，約分ができるときは約分すれば，計算がしやすくなる。"
        Call hyouji(str, Label46)
        Wait(p * 100)
        Label7.BackColor = Color.Black
        Label6.Text = bunbo1
        Label4.Text = bunsi1
        Label13.BackColor = Color.Black
        Label12.Text = bunbo
        Label11.Text = bunsi
        Label20.Text = "="
        Label25.BackColor = Color.Black
        Label21.Text = bunbo1.ToString + "×" + bunbo.ToString
        Label19.Text = bunsi1.ToString + "×" + bunsi.ToString
        ' Cross-cancellation: tyadou is the common divisor of the left numerator and the right
        ' denominator, and syoubun is the one of the right numerator and the left denominator. For
        ' 2/3 × 3/4, tyadou = 2 and syoubun = 3.
        tyadou = 1
        kurai = 1
        Do
            If bunsi1 Mod kurai = 0 And bunbo Mod kurai = 0 Then
                tyadou = kurai
            End If
            kurai = kurai + 1
        Loop While kurai <= 100
        syoubun = 1
        kurai = 1
        Do
            If bunsi Mod kurai = 0 And bunbo1 Mod kurai = 0 Then
                syoubun = kurai
            End If
            kurai = kurai + 1
        Loop While kurai <= 100
        ' With nothing to cancel, the product is shown directly in narrow labels. Otherwise the
        ' labels widen to 80 to fit the "a×b" text, and the cancelled product follows. For 2/3 ×
        ' 3/4 that is 1×1 over 1×2, giving 1/2.
        If tyadou = 1 And syoubun = 1 Then
            Label26.Text = "="
            Label24.Width = 40
            Label23.Width = 40
            Label22.Width = 40
            Label24.BackColor = Color.Black
            Label23.Text = bunbo1 * bunbo
            Label22.Text = bunsi1 * bunsi
        Else
            yakubunsi1 = bunsi1 / tyadou
            yakubunbo = bunbo / tyadou
            yakubunsi = bunsi / syoubun
            yakubunbo1 = bunbo1 / syoubun
            Label26.Text = "="
            Label24.Width = 80
            Label23.Width = 80
            Label22.Width = 80
            Label24.BackColor = Color.Black
            Label23.Text = yakubunbo1.ToString + "×" + yakubunbo.ToString
            Label22.Text = yakubunsi1.ToString + "×" + yakubunsi.ToString
            Label33.Text = "="
            Label30.BackColor = Color.Black
            Label31.Text = yakubunbo1 * yakubunbo
            Label32.Text = yakubunsi1 * yakubunsi
            ' A product denominator of 1 means the result is a whole number, so it gets an extra
            ' "= n" step.
            If yakubunbo1 * yakubunbo = 1 Then
                Label34.Text = "="
                Label35.Text = yakubunsi1 * yakubunsi
            End If
        End If
        'アニメーション1
        '図形を描く〜1つめの四角〜
        p = Val(TextBox1.Text)
        juni = 0
        tatedankaisuu = 0
        ' Sizes the bars so that x5 pixels stand for the whole 1. When the product is at most 1,
        ' 600 px are split into bunbo1·bunbo units. For 2/3 × 3/4, the unit is 50, x5 = 600 and
        ' syoubun = 200. From here on, syoubun is reused as the pixel width of one 1/bunbo1 part.
        If bunbo1 * bunbo >= bunsi1 * bunsi Then
            yokodankaisuu = 600 / bunbo1 / bunbo
            x5 = bunbo1 * yokodankaisuu * bunbo
            syoubun = x5 / bunbo1
        Else
            ' A product over 1 needs room for the ceiling of its value in wholes. For 3/2 × 5/3,
            ' ceiling(15/6) = 3, so x5 starts at 200. The unit is then 200/6, stored as 33, which
            ' gives x5 = 198 and syoubun = 99.
            yokodankaisuu = Math.Ceiling(bunsi1 * bunsi / (bunbo1 * bunbo))
            x5 = 600 / yokodankaisuu
            yokodankaisuu = x5 / bunbo1 / bunbo
            x5 = bunbo1 * bunbo * yokodankaisuu
            syoubun = x5 / bunbo1
        End If
        g.FillRectangle(Brushes.Yellow, 10 + juni, 10 + tatedankaisuu, x5, 20)
        ' Each rectangle starts at the same left edge, so drawing widths syoubun·h for every h
        ' paints the dividers between parts. At h = 0 the rectangle has zero width and draws the
        ' left edge.
        For h = 0 To bunbo1
            g.DrawRectangle(P2, 10 + juni, 10 + tatedankaisuu, syoubun * h, 20)
        Next
        PictureBox1.Image = pic
        Wait(p * 100)
        '図形を描く〜分子〜
        g.FillRectangle(Brushes.LightCyan, 10 + juni, 10 + tatedankaisuu, syoubun * bunsi1, 20)
        For h = 1 To bunsi1
            g.DrawRectangle(p1, 10 + juni, 10 + tatedankaisuu, syoubun * h, 20)
        Next
        Wait(p * 100)
        ' Redraws the black dividers over the red ones, so the part boundaries stay visible after
        ' the shaded part is highlighted.
        For h = 0 To bunbo1
            g.DrawRectangle(P2, 10 + juni, 10 + tatedankaisuu, syoubun * h, 20)
        Next
        PictureBox1.Image = pic
        Wait(p * 100)
        '図形を描く〜2つめの四角〜
        x = 0
        y = 50
        g.FillRectangle(Brushes.LightCyan, 10 + x, 10 + y, syoubun * bunsi1, 20)
        g.DrawRectangle(P2, 10 + x, 10 + y, syoubun, 20)
        PictureBox1.Image = pic
        ' z3 is the width of one piece after the shaded amount is cut into bunbo pieces. With
        ' syoubun 200, bunsi1 2 and bunbo 4, z3 = 100, and bunsi = 3 pieces give 300 px.
        z3 = syoubun * bunsi1 / bunbo
        g.FillRectangle(Brushes.LightPink, 10 + x, 10 + y, z3 * bunsi, 20)
        For h = 1 To bunsi
            g.DrawRectangle(p1, 10 + x, 10 + y, z3 * h, 20)
        Next
        Wait(p * 100)
        For h = 1 To bunbo
            g.DrawRectangle(P2, 10 + x, 10 + y, z3 * h, 20)
        Next
        PictureBox1.Image = pic
        '図形を描く〜3つめの四角〜
        x = 0
        y = 100
        g.FillRectangle(Brushes.Yellow, 10 + x, 10 + y, x5, 20)
        ' The third bar splits the whole into bunbo1·bunbo units and shades bunsi1·bunsi of them.
        ' For the example, 12 units of 50 px with 6 shaded give the same 300 px as the second bar.
        kurai = bunbo1 * bunbo
        z4 = x5 / kurai
        g.FillRectangle(Brushes.LightPink, 10 + x, 10 + y, z4 * bunsi * bunsi1, 20)
        For h = 1 To bunsi * bunsi1
            g.DrawRectangle(p1, 10 + x, 10 + y, z4 * h, 20)
        Next
        For h = 1 To kurai
            g.DrawRectangle(P2, 10 + x, 10 + y, z4 * h, 20)
        Next
        PictureBox1.Image = pic
        ' pic is not disposed because PictureBox1 keeps displaying it.
        g.Dispose()
        font.Dispose()
        p1.Dispose()
        P2.Dispose()
        Label29.BackColor = Color.Black
        Label27.Text = bunbo1 * bunbo
        Label28.Text = bunsi1 * bunsi
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Spins until waittime milliseconds have passed by the multimedia timer. DoEvents lets labels
    ''' and the picture repaint during the wait.
    ''' </summary>
    Private Sub Wait(waittime As Long)
        Dim st As Long

        st = timeGetTime()
        Do While timeGetTime() - st < waittime
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub

    Private Sub Form25_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        syokyo()
    End Sub

    Public Sub syokyo()
        ' The lookup is by name in Me.Controls, so Label3 to Label46 must each be a direct child
        ' of the form.
        For i = 3 To 46
            Me.Controls("Label" & i).Text = ""
        Next
        ' These are the labels that Button1_Click turns black to act as fraction bars.
        Label24.BackColor = Control.DefaultBackColor
        Label25.BackColor = Control.DefaultBackColor
        Label30.BackColor = Control.DefaultBackColor
        Label7.BackColor = Control.DefaultBackColor
        Label10.BackColor = Control.DefaultBackColor
        Label13.BackColor = Control.DefaultBackColor
        Label16.BackColor = Control.DefaultBackColor
        Label29.BackColor = Control.DefaultBackColor
        Label39.BackColor = Control.DefaultBackColor
        Label42.BackColor = Control.DefaultBackColor
    End Sub

    ''' <summary>
    ''' Shows ss one more character at a time, waiting p × 10 ms per character. The delay comes from
    ''' TextBox1, just as for the steps in Button1_Click.
    ''' </summary>
    Private Sub hyouji(ss As String, lab As Label)
        Dim i, p As Integer
        p = Val(TextBox1.Text)
        For i = 1 To ss.Length
            lab.Text = Microsoft.VisualBasic.Left(ss, i)
            Wait(p * 10)
        Next
    End Sub

    ''' <summary>
    ''' Marking a key Handled discards it, so only 0–9 and backspace reach the box. TextBox2 to
    ''' TextBox5 use the same filter.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

End Class
