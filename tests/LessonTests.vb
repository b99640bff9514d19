Imports System.Reflection
Imports 乗法除法

Public Class LessonTests
    <Theory>
    <InlineData("+40", "+200")>
    <InlineData("-30", "-150")>
    Public Sub DistanceAndTimeEndsWithTheDistanceAtPlus5Hours(speed As String, distance As String)
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form17
                   f.Show()
                   f.TextBox1.Text = speed
                   f.Button1.PerformClick()
                   ' The final label holds speed × 5 with its sign: +40 gives +200 and -30 gives
                   ' -150.
                   Assert.Equal(distance, f.Label10.Text)
                   ' And evaluates both Visible checks; both labels must be shown.
                   Assert.True(f.Label3.Visible And f.Label4.Visible)
                   Assert.Equal("説明終了", f.Button1.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DistanceAndTimeTakesOnlySignedDigits()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form17
                   f.Show()
                   Dim process = GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
                   ' The character c is sent to TextBox1's ProcessKeyMessage as a window message
                   ' carrying its character code, and the result is True when the box processed
                   ' the key, which is how a refused character shows up.
                   Dim dropped = Function(c As Char) CBool(process.Invoke(f.TextBox1, {Message.Create(f.TextBox1.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)}))
                   Assert.True(dropped("a"c))
                   ' Or tests both keys, so "-" and "7" must both get through.
                   Assert.False(dropped("-"c) Or dropped("7"c))
                   ' A lone "-" passes the key filter, but Button1 refuses it as no integer and
                   ' stays on 開始.
                   f.TextBox1.Text = "-"
                   Dim shown = Ui.AnswerNextMessage(DialogResult.OK)
                   f.Button1.PerformClick()
                   Assert.Equal("整数を入力して下さい", shown())
                   Assert.Equal("開始", f.Button1.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SpeedAndTimeEndsWithItsSummary()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form18
                   f.Show()
                   f.TextBox1.Text = ""
                   Dim message = Ui.AnswerNextMessage(DialogResult.OK)
                   f.Button1.PerformClick()
                   Assert.Equal("整数を入力して下さい", message())
                   ' After the refusal, "0" is accepted on the same form and the run goes through
                   ' to its summary labels.
                   f.TextBox1.Text = "0"
                   f.Button1.PerformClick()
                   Assert.Equal("　　２数の絶対値の積", f.Label11.Text)
                   Assert.Contains("面積が距離", f.Label14.Text)
                   Assert.Equal("等加速度運動：速さが時間に比例した運動", f.Label15.Text)
                   f.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData("4", "3", "3", "2", "6", "12", "2")>
    <InlineData("1", "6", "1", "3", "18", "1", "")>
    Public Sub FractionDiagramShowsTheProduct(n1 As String, d1 As String, n2 As String, d2 As String, den As String, num As String, reduced As String)
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form25
                   f.Show()
                   f.TextBox1.Text = ""
                   f.TextBox2.Text = n1
                   f.TextBox3.Text = d1
                   f.TextBox4.Text = n2
                   f.TextBox5.Text = d2
                   f.Button1.PerformClick()
                   Assert.Equal(den, f.Label27.Text)
                   Assert.Equal(num, f.Label28.Text)
                   Assert.Equal(reduced, f.Label35.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ParabolaGraphDrawsTwoXSquaredAndRefusesLargeA()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form27
                   f.Show()
                   f.TextBox1.Text = "2"
                   f.Button1.PerformClick()
                   Dim img = CType(f.PictureBox1.Image, Bitmap)
                   ' y = 1.5 is 60 px above the x axis (330); 2x² = 1.5 at x = 0.87, 35 px right of 210.
                   Assert.Equal(Color.Black.ToArgb(), img.GetPixel(245, 270).ToArgb())
                   ' By the same scale of 40 px per unit, x = 230 is 0.5, where 2x² is 0.5 and not
                   ' 1.5, so that point must stay white.
                   Assert.Equal(Color.White.ToArgb(), img.GetPixel(230, 270).ToArgb())

                   ' "-12" is larger than 11 in size and "." is no number, yet both must give the
                   ' same refusal message.
                   For Each refused In {"-12", "."}
                       f.TextBox1.Text = refused
                       Dim message = Ui.AnswerNextMessage(DialogResult.OK)
                       f.Button1.PerformClick()
                       Assert.Equal("絶対値が0より大きく11以下の値にして下さい", message())
                   Next
                   f.Close()
               End Sub)
    End Sub
End Class
