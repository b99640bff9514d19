Imports ラベル配列

Public Class PrimeProgramTests
    <Fact>
    Public Sub BoardsSieveFind62And168And303Primes()
        Ui.Run(Sub()
                   Dim fs = ラベル配列.My.MyProject.Forms
                   ' Form3 and Form4 are held as Form2, so they must derive from it and share its
                   ' controls.
                   Dim boards As Form2() = {fs.Form2, fs.Form3, fs.Form4}
                   For k = 0 To 2
                       Dim f = boards(k)
                       f.Show()
                       ' For board k, TextBox4 gets "", "0" and "0", and Label3 must show 62, 168
                       ' and 303 primes, which are the prime counts up to 300, 1000 and 2000.
                       f.TextBox4.Text = {"", "0", "0"}(k)
                       f.Button2.PerformClick()
                       Assert.Equal({"62", "168", "303"}(k), f.Label3.Text)
                       ' Red cells are read by their Text here, so each cell's caption must be its
                       ' own number.
                       Dim red = f.testlabel.Skip(1).Where(Function(t) t.BackColor = Color.Red).Select(Function(t) t.Text)
                       Assert.Equal(f.TextBox2.Text, String.Join(",", red))
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub MultiplesOf7On300BoardAre42()
        Ui.Run(Sub()
                   Dim f = ラベル配列.My.MyProject.Forms.Form2
                   f.Show()
                   f.TextBox3.Text = "7"
                   f.Button4.PerformClick()
                   Dim yellow = f.testlabel.Skip(1).Where(Function(t) t.BackColor = Color.Yellow).Select(Function(t) CInt(t.Text))
                   ' There are 42 multiples because 7 × 42 = 294 is the largest that is at most
                   ' 300.
                   Assert.Equal(Enumerable.Range(1, 42).Select(Function(k) 7 * k), yellow)
                   f.TextBox3.Text = ""
                   f.Button4.PerformClick()
                   Assert.DoesNotContain(f.testlabel.Skip(1), Function(t) t.BackColor = Color.Yellow)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form5TellsPrimesAndSmallestFactor()
        Ui.Run(Sub()
                   Dim f = ラベル配列.My.MyProject.Forms.Form5
                   f.Show()
                   ' Only the number before the first space is typed in, and the whole string is
                   ' the expected Label2 text; a composite shows its smallest factor first, as in
                   ' 91 = 7 × 13.
                   For Each c In {"97 は素数です", "91 は素数ではありません　91 = 7 × 13", "1 は素数ではありません"}
                       f.TextBox1.Text = c.Split(" "c)(0)
                       f.Button1.PerformClick()
                       Assert.Equal(c, f.Label2.Text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form6CountsPrimesPerHundredAndEmptyBoxMessage()
        Ui.Run(Sub()
                   Dim f = ラベル配列.My.MyProject.Forms.Form6
                   f.Show()
                   ' The answerer is armed before the click because the message box blocks until
                   ' it is answered; msg() then returns the box's text.
                   Dim msg = Ui.AnswerNextMessage(DialogResult.OK)
                   f.Button1.PerformClick()
                   Assert.Equal("上限の数を入力してください。", msg())
                   Assert.Equal("", f.TextBox2.Text)
                   f.TextBox1.Text = "2000"
                   f.Button1.PerformClick()
                   Dim lines = f.TextBox2.Lines
                   ' A limit of 2000 gives 20 per-hundred lines plus the total, which makes 21
                   ' lines.
                   Assert.Equal({"1～100：25", "101～200：21"}, lines.Take(2))
                   Assert.Equal(21, lines.Length)
                   Assert.Equal("合計：303", lines.Last())
                   f.Close()
               End Sub)
    End Sub
End Class
