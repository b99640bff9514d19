''' <summary>
''' Runs a drill of signed integer division problems of the form (±a)÷(±b), with the answer reduced
''' to lowest terms. The learner answers either as a signed fraction (sign label, numerator box,
''' denominator box) or as a typed integer or decimal. Button1 builds and draws a problem, then
''' monde puts a thumbnail of it into a grid record image (canvasall) shown on Form62. kurikaito
''' marks the entry against the stored reduced answer, paints the verdict into the problem picture
''' and calls reportmondai, which redraws that grid slot and advances monsu. The flags han, kaitohan
''' and kaisetu decide whether Enter may mark, and whether monsu must advance when the next problem
''' is shown; uekai and fukai keep the entry mode and the chosen answer sign between events.
''' </summary>
Public Class Form61
    Public fa1 As Integer '左の分数の分子
    Public ba1 As Integer '左の分数の分母
    Public monsu As Integer '問題数
    Public monsux As Integer '問題数　横
    Public monsuy As Integer '問題数　-横
    ''' <summary>
    ''' 2 means fraction entry and 3 means integer entry; 1 only holds before the first problem is
    ''' built.
    ''' </summary>
    Public uekai As Integer '上か下か分数か
    Public kotafugo As String '答えの符号の「＋−」の符号
    Public fugof As String '左の符号
    Public fugob As String '右の符号
    Public f1 As String '左の分子の文字
    Public b1 As String '左の分母の文字
    Public fugofa As Integer '左の符号
    Public fugoba As Integer '右の符号
    Public kota1 As Integer '答えの分子
    Public kota2 As Integer '答えの分母
    Public kotafu As Integer '答えの積分子の符号
    Public kotafugoa As Integer '答えの符号
    ''' <summary>
    ''' 1 means no sign, 2 means minus and 3 means plus; kurikaito uses it to choose how the entered
    ''' fraction is drawn.
    ''' </summary>
    Public fukai As Integer '入れ替え
    Public yaku As Integer '約数入れ子
    ''' <summary>
    ''' Sized once from Form62's picture box when this form is created; every thumbnail is painted
    ''' into this one bitmap, which is then reassigned to Form62 after each update.
    ''' </summary>
    Public canvasall As New Bitmap(Form62.PictureBox1.Width, Form62.PictureBox1.Height)
    Public kirokuhyouji As Boolean '記録表示
    Public han As Boolean '判定１
    Public sspeed As Integer
    Public kaitohan As Boolean '答え合わせしたら、すぐに次の問題がならないようにする
    Public kaisetu As Boolean '解き方を押していないと次の問題がならないようにする
    ''' <summary>
    ''' Flag used by the Add key to alternate between no sign and "+"; it is not reset between
    ''' problems.
    ''' </summary>
    Public kotafugokai As Boolean '答えの符号を替えるため
    ''' <summary>
    ''' Hides the answer button and clears han, so Enter now moves focus instead of marking; kaisetu
    ''' lets Button1_Click advance monsu for a problem that was never marked.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button1.Show()
        han = False
        Button2.Hide()
        Call tokikata()
        ' Before any problem exists there is nothing to explain, so Form63 stays closed and
        ' kaisetu stays False.
        If PictureBox1.Image Is Nothing Then
            Exit Sub
        End If
        Form63.Show()
        kaisetu = True
        Form63.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call bunseikirikae()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call kotafugoatai()
    End Sub

    Private Sub Form61_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kirokuhyouji = True
        Button3.Text = "記録非表示"
        '何個目の問題
        monsu = 1
        fukai = 1 '符号の形
        '分数入力の位置　ー上
        uekai = 1
        '答えの符号
        kotafugoa = 1
        Button4.Hide()
        Button1.Text = "問題表示"
        TextBox1.Hide()
        TextBox2.Hide()
        sspeed = 0 'スクロールの速さ
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' canvasall is reassigned when the record becomes visible, so Form62 also shows slots drawn
    ''' while it was hidden, because monde draws regardless of visibility.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If kirokuhyouji = False Then
            kirokuhyouji = True
            Button3.Text = "記録非表示"

        Else
            kirokuhyouji = False
            Button3.Text = "記録表示"
            Form62.Hide()
        End If
        If kirokuhyouji = True Then
            Form62.Show()
            Form62.PictureBox1.Image = canvasall
        End If
    End Sub

    ''' <summary>
    ''' Clears han first so that a later Enter in a text box moves focus instead of marking the same
    ''' problem twice.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        han = False
        Call kurikaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '終わり
        If monsu > 76 Then
            Form126.Show()
            Form126.BringToFront()
            Exit Sub
        End If
        ' reportmondai already advances monsu after marking; this covers a problem whose solution
        ' was viewed without marking, so the next problem still gets its own slot.
        If kaitohan = False And kaisetu = True Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
        '判定１
        han = True
        Button2.Show()
        '答え
        Label6.Text = (Integer.Parse(Label6.Text) + 1).ToString
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Button1.Text = "次の問題"
        Button1.Hide()
        Form63.Close()
        '分数入力の位置　-下
        fukai = 1
        '答えの符号　ー初期
        kotafugo = ""
        '答えの符号　-初期
        kotafugoa = 1
        Dim ra As New Random 'ランダムクラスのインスタンス化
        PictureBox1.BringToFront()
        '分数入力の位置　ー上
        uekai = 1
        Dim fnt As New Font("ＭＳ　Ｐゴシック", 40) '全体の文字の大きさ
        Dim hh3 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g3 As Graphics = Graphics.FromImage(hh3)
        ' Only the question strip is filled white; the rest of the new bitmap stays transparent
        ' until kurikaito paints the answer area from x 310.
        g3.FillRectangle(Brushes.White, 0, 10, 309, 115) 'PictureBox1の部分をまっさらに
        '問題作成
        Dim aaa As Integer
        aaa = ra.Next(0, 2)
        Dim f As Integer '符号プラスかマイナスか
        f = ra.Next(0, 2)
        ' Each operand sign is equally likely; fugofa and fugoba keep it as +1 or −1 so that their
        ' product gives the answer sign.
        Select Case f
            Case 1
                fugof = "+"
                fugofa = 1
            Case 0
                fugof = "-"
                fugofa = -1
        End Select
        '2つめの符号
        Dim b As Integer
        b = ra.Next(0, 2)
        Select Case b
            Case 1
                fugob = "+"
                fugoba = 1
            Case 0
                fugob = "-"
                fugoba = -1
        End Select
        Dim k1 As Integer
        ' k1 runs 0–9, so 4–9 (6 in 10) give free operands from 1 to 10, and 0–3 (4 in 10) force a
        ' whole-number quotient; the free case can still divide evenly, as in 8÷4.
        k1 = ra.Next(0, 10) 'どのくらいの比率で整数化をさせるかの条件
        '問題のタイプ（整数解有かどうか）
        If k1 > 3 Then
            '整数解でない問題を作る場合-
            '問題の問題作成
            '問題の左側の数
            fa1 = ra.Next(1, 11) 'わられる数
            f1 = CStr(fa1)
            ba1 = ra.Next(1, 11)
            b1 = CStr(ba1)
        Else
            '整数解にしちゃう
            fa1 = ra.Next(1, 11)
            ' The divisor is 1–9 and the dividend is quotient×divisor, e.g. 7 and 3 give 21÷3, so
            ' the dividend is at most 90.
            ba1 = ra.Next(1, 10) '割る数
            fa1 = fa1 * ba1 'わられる数
            b1 = CStr(ba1)
            f1 = CStr(fa1)
        End If
        Dim a As String
        a = "(" & fugof & f1 & ")÷(" & fugob & b1 & ")"
        g3.DrawString(a, fnt, Brushes.Black, 0, 40) '式を描画
        g3.DrawString("=", fnt, Brushes.Black, 270, 40) 'イコールを描画
        'まず、約分
        PictureBox1.Image = hh3
        g3.Dispose()
        fnt.Dispose()
        ' Keeps the largest common divisor up to 100, which covers every operand here; 6÷4 leaves
        ' yaku 2 and the answer 3/2, while 21÷3 leaves yaku 3 and the answer 7/1.
        yaku = 1
        For a1 = 1 To 100
            If fa1 Mod a1 = 0 And ba1 Mod a1 = 0 Then
                yaku = a1
            End If
        Next a1
        ' yaku divides both values exactly, so the Double produced by / converts back to Integer
        ' without rounding.
        fa1 = fa1 / yaku
        ba1 = ba1 / yaku
        kota2 = ba1
        kota1 = fa1
        ' +1 when the signs match and −1 otherwise; (−6)÷(+4) gives −1, so the expected answer is
        ' −3/2.
        kotafu = fugofa * fugoba
        ' The hidden boxes receive the signed numerator and the denominator; nothing in this class
        ' reads them back.
        TextBox1.Text = kota1 * kotafu
        TextBox2.Text = kota2
        uekai = 2
        '符号の形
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
        ' kaitomae puts the answer prompt in the status picture, and monde records the unanswered
        ' problem in its slot before any marking.
        Call kaitomae()
        Call monde()
        Me.BringToFront()

        If kaitohan = False And kaisetu = True Then
            monsu = monsu + 1
        End If
        kaitohan = False
        kaisetu = False
    End Sub

    ''' <summary>
    ''' Rejecting every other character also keeps the +, −, / and * keys from typing into the box,
    ''' so those keys act only through the KeyDown handlers.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        '0～9とバックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
                AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        '0～9とバックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
                AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Each status routine draws a fresh bitmap into PictureBox3, so whichever of kaitomae,
    ''' kaitogosei, kaitogomati or tokikata ran last is what shows.
    ''' </summary>
    Public Sub kaitomae()
        Dim hh3 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(hh3)
        Dim fnt3 As New Font("Arial", 20) '問題の数
        g3.FillRectangle(Brushes.PaleTurquoise, 0, 0, 170, 124)
        g3.DrawString("答えを入れ", fnt3, Brushes.SlateGray, 13, 25) '記録を描く
        g3.DrawString("解答クリック", fnt3, Brushes.DimGray, 10, 65) '「解き方」を描く
        g3.Dispose()
        fnt3.Dispose()
        PictureBox3.Image = hh3
    End Sub
    Public Sub kaitogosei()
        Dim hh3 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(hh3)
        Dim fnt3 As New Font("Arial", 40, FontStyle.Bold) '問題の数
        g3.FillEllipse(Brushes.LightCyan, 0, 0, 170, 124)
        g3.DrawString("正解", fnt3, Brushes.Violet, 16, 36) '記録を描く
        g3.Dispose()
        fnt3.Dispose()
        PictureBox3.Image = hh3
    End Sub
    ''' <summary>
    ''' The ellipse plus an inset rectangle gives a rounded yellow panel behind the wrong-answer
    ''' text.
    ''' </summary>
    Public Sub kaitogomati()
        Dim hh3 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(hh3)
        Dim fnt3 As New Font("Arial", 30) '問題の数
        g3.FillEllipse(Brushes.Yellow, 0, 0, 170, 124)
        g3.FillRectangle(Brushes.Yellow, 10, 10, 150, 104)
        g3.DrawString("間違い", fnt3, Brushes.Gray, 16, 39) '記録を描く
        g3.Dispose()
        fnt3.Dispose()
        PictureBox3.Image = hh3

    End Sub

    ''' <summary>
    ''' Shown by the solution button, prompting for the next problem.
    ''' </summary>
    Public Sub tokikata()
        Dim hh3 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
        Dim g3 As Graphics = Graphics.FromImage(hh3)
        Dim fnt3 As New Font("Arial", 20) '問題の数
        g3.FillRectangle(Brushes.Moccasin, 0, 0, 170, 124)
        g3.DrawString("次の問題を", fnt3, Brushes.SlateGray, 13, 25) '記録を描く
        g3.DrawString("　クリック", fnt3, Brushes.DimGray, 20, 65) '「解き方」を描く
        g3.Dispose()
        fnt3.Dispose()
        PictureBox3.Image = hh3


    End Sub
    ''' <summary>
    ''' Draws the current problem picture at 110×30 into the slot for monsu without advancing it, so
    ''' reportmondai later redraws the same slot with the marked version.
    ''' </summary>
    Public Sub monde()
        '記録を作成する
        '記録に今の問題を挿入する
        If kirokuhyouji = True Then
            Form62.Show()
        End If
        'monsuy　-横
        monsuy = monsu Mod 15
        ' Mod 15 gives 0 for every fifteenth problem, which becomes row 15; with the column from
        ' Ceiling, monsu 15 lands at (0, 420) and monsu 17 at (150, 30).
        If monsuy = 0 Then
            monsuy = 15
        End If
        'monsux　横
        monsux = Math.Ceiling(monsu / 15)
        ' A copy is taken, so disposing d below leaves PictureBox1's image intact.
        Dim d As New Bitmap(PictureBox1.Image)
        Dim h1 As Graphics = Graphics.FromImage(canvasall)
        h1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic '補完方法の指定
        ' Any image already on Form62 is copied and drawn back over the whole canvas, stretched to
        ' the picture box size, before the new thumbnail is added.
        If Form62.PictureBox1.Image Is Nothing Then
        Else
            Dim bmpall As New Bitmap(Form62.PictureBox1.Image)
            h1.DrawImage(bmpall, 0, 0, Form62.PictureBox1.Width, Form62.PictureBox1.Height)
            bmpall.Dispose()
        End If
        h1.DrawImage(d, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        h1.Dispose()
        d.Dispose()
        Form62.PictureBox1.Image = canvasall
    End Sub
    ''' <summary>
    ''' Same slot calculation and drawing as monde, but run after marking so the thumbnail shows the
    ''' answer and its coloured background; it then advances monsu, and kaitohan tells Button1_Click
    ''' not to advance it again.
    ''' </summary>
    Public Sub reportmondai()
        '記録を作成する
        '記録に今の問題を挿入する
        If kirokuhyouji = True Then
            Form62.Show()
        End If
        'monsuy　-横
        monsuy = monsu Mod 15
        If monsuy = 0 Then
            monsuy = 15
        End If
        'monsux　横
        monsux = Math.Ceiling(monsu / 15)
        Dim d As New Bitmap(PictureBox1.Image)
        Dim h1 As Graphics = Graphics.FromImage(canvasall)
        h1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic '補完方法の指定
        If Form62.PictureBox1.Image Is Nothing Then
        Else
            Dim bmpall As New Bitmap(Form62.PictureBox1.Image)
            h1.DrawImage(bmpall, 0, 0, Form62.PictureBox1.Width, Form62.PictureBox1.Height)
            bmpall.Dispose()
        End If
        h1.DrawImage(d, (monsux - 1) * 150, (monsuy - 1) * 30, 110, 30)
        h1.Dispose()
        d.Dispose()
        Form62.PictureBox1.Image = canvasall
        monsu = monsu + 1

    End Sub
    ''' <summary>
    ''' Marks the entry, paints the verdict and the learner's answer into a copy of the problem
    ''' picture, updates the tallies and then records the result through reportmondai.
    ''' </summary>
    Public Sub kurikaito()
        Button2.Hide()
        Button1.Show()
        '答えわわせ
        Dim bmp As New Bitmap(PictureBox1.Image)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Black, 5)
        Dim fnt As New Font("Arial", 40) '問題の数
        Dim kotadecimal As Single
        ' Expected value for integer mode; 3/2 with kotafu −1 gives −1.5, and 21÷3 gives 7.
        kotadecimal = kota1 / kota2 * kotafu
        If uekai = 2 Then
            '答え間違い
            If TextBox6.Text = "" Or TextBox7.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' Needs the chosen sign (blank and "+" both count as +1), the numerator TextBox7 and
            ' the denominator TextBox6 to equal the reduced answer, with a denominator other than
            ' 1; whole-number quotients have kota2 = 1, so they can only be answered in integer
            ' mode.
            If kotafu = kotafugoa And kota1 = TextBox7.Text And kota2 = TextBox6.Text And TextBox6.Text <> 1 Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                Call kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                Call kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString
                ' With CheckBox1 ticked, a wrong answer opens Form63 at once.
                If CheckBox1.Checked = True Then
                    Form63.Show()
                    Form63.Focus()
                End If

            End If
        End If
        If uekai = 3 Then
            '答え間違い
            If TextBox5.Text = "" Then
                Button1.Hide()
                Button2.Show()
                han = True
                Exit Sub
            End If
            ' The text is compared exactly with the Single's default string form, so "7" and
            ' "-1.5" match but "7.0" or "-1.50" do not.
            If kotadecimal.ToString = TextBox5.Text Then
                g.FillRectangle(Brushes.LightCyan, 310, 10, 365, 114)
                Call kaitogosei()
                Button1.Focus()
                Label8.Text = (Integer.Parse(Label8.Text) + 1).ToString
            Else
                g.FillRectangle(Brushes.Yellow, 310, 10, 365, 114)
                Call kaitogomati()
                Label13.Text = (Integer.Parse(Label13.Text) + 1).ToString
                If CheckBox1.Checked = True Then
                    Form63.Show()
                    Form63.Focus()
                End If
            End If
        End If
        ' Percentage correct out of problems shown, Label8×100/Label6; 3 of 4 gives "75". Problems
        ' only viewed through the solution button still count in Label6.
        Label10.Text = (Integer.Parse(Label8.Text) * 100 / Integer.Parse(Label6.Text)).ToString

        '答えを描く
        If uekai = 3 Then
            g.DrawString(TextBox5.Text, fnt, Brushes.Black, 310, 40)
        End If
        ' The bar grows 25 px per digit of the longer part, and each part's x is 298 + (47 +
        ' 25×longest)/(its length + 1); for "3" over "12" the bar runs 330–407, the numerator sits
        ' at 346.5 and the denominator near 330.3.
        If uekai = 2 And fukai = 1 Then
            Dim gcha2 As Integer = TextBox7.TextLength
            Dim kcha2 As Integer = TextBox6.TextLength
            g.DrawLine(p, 330, 69, 357 + 25 * Math.Max(gcha2, kcha2), 69)
            g.DrawString(TextBox7.Text, fnt, Brushes.Black, 298 + (47 + 25 * Math.Max(gcha2, kcha2)) / (gcha2 + 1), 10)
            g.DrawString(TextBox6.Text, fnt, Brushes.Black, 298 + (47 + 25 * Math.Max(gcha2, kcha2)) / (kcha2 + 1), 69)
        End If
        ' A minus or plus sign is drawn at x 310, and the bar and digits shift 25 px right to make
        ' room.
        If uekai = 2 And fukai = 2 Then
            Dim gcha2 As Integer = TextBox7.TextLength
            Dim kcha2 As Integer = TextBox6.TextLength
            g.DrawString("-", fnt, Brushes.Black, 310, 40)
            g.DrawLine(p, 355, 69, 382 + 25 * Math.Max(gcha2, kcha2), 69)
            g.DrawString(TextBox7.Text, fnt, Brushes.Black, 323 + (47 + 25 * Math.Max(gcha2, kcha2)) / (gcha2 + 1), 10)
            g.DrawString(TextBox6.Text, fnt, Brushes.Black, 323 + (47 + 25 * Math.Max(gcha2, kcha2)) / (kcha2 + 1), 69)
        End If
        If uekai = 2 And fukai = 3 Then
            Dim gcha2 As Integer = TextBox7.TextLength
            Dim kcha2 As Integer = TextBox6.TextLength
            g.DrawString("+", fnt, Brushes.Black, 310, 40)
            g.DrawLine(p, 355, 69, 382 + 25 * Math.Max(gcha2, kcha2), 69)
            g.DrawString(TextBox7.Text, fnt, Brushes.Black, 323 + (47 + 25 * Math.Max(gcha2, kcha2)) / (gcha2 + 1), 10)
            g.DrawString(TextBox6.Text, fnt, Brushes.Black, 323 + (47 + 25 * Math.Max(gcha2, kcha2)) / (kcha2 + 1), 69)
        End If
        PictureBox1.Image = bmp
        PictureBox1.BringToFront()
        g.Dispose()
        p.Dispose()
        fnt.Dispose()
        ' Tells the next Button1_Click that reportmondai has already advanced monsu for this
        ' problem.
        kaitohan = True


        '記録作成
        '記録を作る(採点後)
        Call reportmondai()
    End Sub
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' han is set to True only when a question is shown or an answer was empty, so Enter
            ' marks a question once.
            ' After that, Enter moves focus to the next-question button.
            If han = False Then
                Button1.Focus()
                Exit Sub
            End If
            han = False
            Call kurikaito()
        End If
        ' Divide switches to the other entry mode, and focus then moves to TextBox6, the
        ' denominator box.
        If e.KeyCode = Keys.Divide Then
            Call bunseikirikae()
            TextBox6.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter marks only while han is True, as in TextBox5; Multiply jumps to the numerator box and
    ''' Divide switches entry mode.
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
        ' Add alternates between no sign and "+" through kotafugokai, so after a Subtract the next
        ' Add may give either; Subtract always sets "-".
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
    ''' Same keys as TextBox6_KeyDown, except that Multiply returns focus to the denominator box.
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
    ''' Cycles blank → "-" → "+" → blank; kotafugoa is −1 only for "-", and kurikaito compares it
    ''' with kotafu.
    ''' </summary>
    Public Sub kotafugoatai()
        fukai = fukai + 1
        If fukai > 3 Then fukai = 1
        Select Case fukai
            Case 1
                kotafugo = ""
                kotafugoa = 1
            Case 2
                kotafugo = "-"
                kotafugoa = -1
            Case 3
                kotafugo = "+"
                kotafugoa = 1
        End Select
        TextBox6.Focus()
        Label1.Text = kotafugo
    End Sub
    ''' <summary>
    ''' Switches uekai between 2 and 3; from the Load value 1 the first call gives 2. The entry
    ''' boxes are shown by bringing them in front of PictureBox2, not by hiding the others.
    ''' </summary>
    Public Sub bunseikirikae()
        uekai = uekai + 1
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
    ''' Also lets "-" and "." through at any position, so entries such as "1-.5" can be typed and
    ''' then fail the comparison in kurikaito.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        '0～9とバックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
                AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "-"c _
                AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing the drill also closes Form62, Form63 and the other listed forms.
    ''' </summary>
    Private Sub Form61_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form62.Close()
        Form63.Close()
        Form34.Close()
        Form25.Close()
        Form35.Close()
        Form66.Close()
        Form65.Close()
        Form64.Close()
    End Sub
    '説明
    Private Sub PictureBox3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDoubleClick
        MessageBox.Show("カーソルがTextBox内にあるとき" & vbLf _
                        & vbLf &
                        "　分数と整数の切替えは，「/」でも切替えができます。" & vbLf _
                         & vbLf &
                        "　分数の分子と分母の入力の切替えは，「＊」でも切替えができます。" & vbLf _
                        & vbLf &
                        "　分数の符号の切替えは，「+-」でもできます。", "入力説明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    '問題表示
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        ' Enter on the focused Button1 calls kurikaito directly, without the han check that the
        ' text-box handlers make.
        If e.KeyCode = Keys.Enter Then
            Call kurikaito()
        End If
    End Sub
End Class
