Imports 乗法除法.My.MyProject

''' <summary>
''' The integer drills Form11 (×), Form41 (÷) and Form71 (powers): grading, record sheet, 解き方 and
''' results screen.
''' </summary>
Public Class IntegerDrillTests
    ''' <summary>
    ''' True when the record cell at (x, y) of the sheet has ink in it.
    ''' </summary>
    Private Shared Function Inked(sheet As Image, x As Integer, y As Integer) As Boolean
        Dim b = CType(sheet, Bitmap)
        ' The 110 × 30 box at (x, y) is scanned row by row, with index i at column i Mod 110 and
        ' row i \ 110 (i = 115 is (x + 5, y + 1)); ink means an opaque pixel with brightness under
        ' 0.5, and Any stops at the first one found.
        Return Enumerable.Range(0, 110 * 30).Any(Function(i) b.GetPixel(x + i Mod 110, y + i \ 110).GetBrightness() < 0.5 AndAlso b.GetPixel(x + i Mod 110, y + i \ 110).A = 255)
    End Function

    <Fact>
    Public Sub Form11GradesRightWrongAndEmpty()
        Ui.Run(Sub()
                   Dim f = Forms.Form11
                   f.Show()
                   f.Button1.PerformClick()
                   ' The problem text must be two signed single nonzero digits, such as
                   ' "(+3)×(-7)=".
                   Assert.Matches("^\([+-][1-9]\)×\([+-][1-9]\)=$", f.s)
                   f.TextBox5.Text = ""
                   Key(f.TextBox5, Keys.Enter)
                   ' Label6 moves to 1 while Label8 and Label2 stay at 0, so an empty Enter is
                   ' counted as neither right nor wrong.
                   Assert.Equal({"1", "0", "0"}, {f.Label6.Text, f.Label8.Text, f.Label2.Text})
                   f.TextBox5.Text = f.kota1.ToString()
                   Key(f.TextBox5, Keys.Enter)
                   ' Label10 reads 100 after one right answer out of one; after the wrong answer
                   ' below, one right out of two gives 50.
                   Assert.Equal({"1", "0", "100"}, {f.Label8.Text, f.Label2.Text, f.Label10.Text})
                   Assert.True(Inked(Forms.Form12.PictureBox1.Image, 0, 0))
                   f.Button1.PerformClick()
                   f.CheckBox1.Checked = True
                   ' Both factors are single digits, so the product is at most 81 in size and 999
                   ' is always wrong.
                   f.TextBox5.Text = "999"
                   f.Button2.PerformClick()
                   ' The Enter after Button2 leaves Label2 at 1, so the same problem is not graded
                   ' twice.
                   Key(f.TextBox5, Keys.Enter)
                   Assert.Equal({"1", "1", "50"}, {f.Label8.Text, f.Label2.Text, f.Label10.Text})
                   Assert.True(Forms.Form13.Visible)
                   Assert.True(Inked(Forms.Form12.PictureBox1.Image, 0, 25))
                   f.Button3.PerformClick()
                   ' Button3 toggles the record sheet: the first click hides it and the second
                   ' shows it again.
                   Assert.False(Forms.Form12.Visible)
                   f.Button3.PerformClick()
                   Assert.True(Forms.Form12.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form41GradesRightWrongAndEmpty()
        Ui.Run(Sub()
                   Dim f = Forms.Form41
                   f.Show()
                   f.Button1.PerformClick()
                   ' Splitting on both parentheses puts the text of the first pair at index 1; a
                   ' string such as "(-12)÷(+4)=" gives "-12", which must equal the signed f1
                   ' times kota1.
                   Assert.Equal(CInt(f.s.Split("("c, ")"c)(1)), CInt(f.fugof & f.f1) * f.kota1)
                   f.TextBox5.Text = ""
                   f.Button2.PerformClick()
                   Assert.Equal({"1", "0", "0"}, {f.Label6.Text, f.Label8.Text, f.Label2.Text})
                   ' The "+0;-0" format writes an explicit sign (6 becomes "+6"), so the test
                   ' checks that a leading plus is accepted as right.
                   f.TextBox5.Text = f.kota1.ToString("+0;-0")
                   f.Button2.PerformClick()
                   Key(f.TextBox5, Keys.Enter)
                   Assert.Equal({"1", "0", "100"}, {f.Label8.Text, f.Label2.Text, f.Label10.Text})
                   Assert.True(Inked(Forms.Form42.PictureBox1.Image, 0, 0))
                   f.Button1.PerformClick()
                   f.CheckBox1.Checked = True
                   ' A lone "-" is graded as wrong, unlike the empty box, which is not graded.
                   f.TextBox5.Text = "-"
                   f.Button2.PerformClick()
                   Assert.Equal({"1", "1", "50"}, {f.Label8.Text, f.Label2.Text, f.Label10.Text})
                   Assert.True(Forms.Form43.Visible)
                   Assert.True(Inked(Forms.Form42.PictureBox1.Image, 0, 25))
                   f.Button3.PerformClick()
                   Assert.False(Forms.Form42.Visible)
                   f.Button3.PerformClick()
                   Assert.True(Forms.Form42.Visible)
                   ' after 解き方 an answer is no longer graded by Enter
                   f.Button1.PerformClick()
                   f.Button6.PerformClick()
                   f.TextBox5.Text = f.kota1.ToString()
                   Key(f.TextBox5, Keys.Enter)
                   ' Both counts staying at 1 shows that the Enter recorded neither a right nor a
                   ' wrong answer.
                   Assert.Equal({"1", "1"}, {f.Label8.Text, f.Label2.Text})
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Draws problems on Form71 until one that is wanted comes up.
    ''' </summary>
    Private Shared Sub Draw71(wanted As Func(Of 乗法除法.Form71, Boolean))
        ' Draw71 works like Draw in the fraction tests, but on the Form71 default instance, with a
        ' predicate typed to Form71.
        Do
            Forms.Form71.Button1.Show()
            Forms.Form71.Button1.PerformClick()
        Loop Until wanted(Forms.Form71)
    End Sub

    <Fact>
    Public Sub Form71GradesIntegerAndFractionAnswers()
        Ui.Run(Sub()
                   Dim f = Forms.Form71
                   f.Show()
                   Draw71(Function(d) d.kota2 = 1)
                   f.TextBox5.Text = ""
                   f.Button2.PerformClick()
                   Assert.Equal({"0", "0"}, {f.Label8.Text, f.Label13.Text})
                   ' The test copies TextBox1's text as the expected integer answer.
                   f.TextBox5.Text = f.TextBox1.Text
                   f.Button2.PerformClick()
                   Key(f.TextBox5, Keys.Enter)
                   Draw71(Function(d) d.kota2 <> 1)
                   f.Button5.PerformClick()
                   ' Button5 is clicked before the boxes are filled, and Button4 only when kotafu
                   ' is -1, so the negative sign is entered before kota1 and kota2.
                   If f.kotafu = -1 Then f.Button4.PerformClick()
                   f.TextBox7.Text = f.kota1.ToString()
                   f.TextBox6.Text = f.kota2.ToString()
                   f.Button2.PerformClick()
                   ' Draw71 may click Button1 several times before a problem fits, so the expected
                   ' percentage comes from Label6 and is not fixed: Label6 = 4 gives 200 / 4 =
                   ' "50", and non-integral quotients follow Double.ToString.
                   Assert.Equal({"2", "0", (200 / CInt(f.Label6.Text)).ToString()}, {f.Label8.Text, f.Label13.Text, f.Label10.Text})
                   ' The second graded answer has to leave ink at y = 30, in the second cell.
                   Assert.True(Inked(Forms.Form72.PictureBox1.Image, 0, 30))
                   Draw71(Function(d) True)
                   f.CheckBox1.Checked = True
                   f.TextBox5.Text = "999"
                   f.Button2.PerformClick()
                   Assert.Equal({"2", "1"}, {f.Label8.Text, f.Label13.Text})
                   Assert.True(Forms.Form73.Visible)
                   f.Button3.PerformClick()
                   Assert.False(Forms.Form72.Visible)
                   f.Button3.PerformClick()
                   Assert.True(Forms.Form72.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form13ShowsTheProductSteps()
        Ui.Run(Sub()
                   Dim f = Forms.Form11
                   Forms.Form13.Show()
                   Assert.Equal("", Forms.Form13.Label1.Text)
                   f.Show()
                   f.Button1.PerformClick()
                   f.Button6.PerformClick()
                   Dim t = Forms.Form13.Label1.Text
                   Assert.Contains(If(f.fugof = f.fugob, "答えは ＋", "答えは －"), t)
                   Assert.Contains(f.f1 & "×" & f.b1 & "=" & Math.Abs(f.kota1), t)
                   Assert.EndsWith("答え: " & f.s & f.kota1, t)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form43ShowsTheQuotientFromTheProduct()
        Ui.Run(Sub()
                   Dim f = Forms.Form41
                   Forms.Form43.Show()
                   Assert.Equal("", Forms.Form43.Label1.Text)
                   f.Show()
                   f.Button1.PerformClick()
                   f.Button6.PerformClick()
                   Dim t = Forms.Form43.Label1.Text
                   ' wararu is the product that the quotient is recovered from: f1 "4" with ba1 -3
                   ' gives 12 and expects "4×□=12 の □ は 12÷4=" followed by |kota1|.
                   Dim wararu = Math.Abs(f.ba1) * CInt(f.f1)
                   ' Here the sign line follows kota1 > 0, not a comparison of fugof and fugob as
                   ' in the Form13 test.
                   Assert.Contains(If(f.kota1 > 0, "答えは ＋", "答えは －"), t)
                   Assert.Contains(f.f1 & "×□=" & wararu & " の □ は " & wararu & "÷" & f.f1 & "=" & Math.Abs(f.kota1), t)
                   Assert.EndsWith("答え: " & f.s & f.kota1, t)
                   f.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    Public Sub Form73ShowsThePowerSteps(kind As Integer)
        Ui.Run(Sub()
                   Dim f = Forms.Form71
                   Forms.Form73.Show()
                   Assert.Equal("", Forms.Form73.Label1.Text)
                   f.Show()
                   Draw71(Function(d) d.mondaicase = kind)
                   f.Button6.PerformClick()
                   Dim t = Forms.Form73.Label1.Text
                   ' The repeated base is ba1 for kinds 2 and 3 and fa1 otherwise; x = -2 with
                   ' sisu1 = 3 must appear as "-2×-2×-2".
                   Dim x = If(kind = 2 OrElse kind = 3, f.ba1, f.fa1)
                   Assert.Contains(String.Join("×", Enumerable.Repeat(x, f.sisu1)), t)
                   Assert.Contains(If(f.kotafu = 1, "答えは ＋", "答えは －"), t)
                   ' The text must end with TextBox1 and, unless TextBox2 is "1", with "/" and
                   ' TextBox2, so the steps end on the answer shown in those boxes.
                   Assert.EndsWith("=" & f.TextBox1.Text & If(f.TextBox2.Text = "1", "", "/" & f.TextBox2.Text), t)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Past the last record cell 問題 shows the results screen; its 開始 fades in the score and asks
    ''' whether to go on: はい gives a white sheet and monsu 1, いいえ closes the drill.
    ''' </summary>
    <Theory>
    <InlineData("Form11", "Form12", "Form121", 102)>
    <InlineData("Form41", "Form42", "Form124", 102)>
    <InlineData("Form71", "Form72", "Form127", 77)>
    Public Sub ResultsScreenStartsOverOrCloses(drill As String, sheet As String, screen As String, last As Integer)
        Ui.Run(Sub()
                   ' Looks up the My.MyProject.Forms default instance by property name; a name
                   ' with no such property gives Nothing and throws on GetValue.
                   Dim form = Function(name As String) CType(Forms.GetType().GetProperty(name).GetValue(Forms), Form)
                   Dim f = form(drill), next1 = CType(f.Controls("Button1"), Button)
                   f.Show()
                   next1.PerformClick()
                   ' The first click draws a problem; Button1 is shown again before monsu is set
                   ' to last, so the second click goes to the results screen.
                   next1.Show()
                   CObj(f).monsu = last
                   next1.PerformClick()
                   Dim results = form(screen), start = CType(results.Controls("Button1"), Button)
                   Assert.True(results.Visible)
                   Dim asked = Ui.AnswerNextMessage(DialogResult.Yes)
                   start.PerformClick()
                   ' The message box raised by 開始 is answered はい and its text must contain はい.
                   Assert.Contains("はい", asked())
                   Assert.Equal(1, CObj(f).monsu)
                   ' Each named sheet is cast to Form12 to reach PictureBox1, so the cast must
                   ' succeed for Form12, Form42 and Form72 alike.
                   Dim image = CType(form(sheet), 乗法除法.Form12).PictureBox1.Image
                   Assert.False(Inked(image, 0, 0))
                   ' (55, 15) lies inside the first cell's 110 × 30 box, and after はい it must be
                   ' pure white.
                   Assert.Equal(Color.White.ToArgb(), CType(image, Bitmap).GetPixel(55, 15).ToArgb())
                   ' The second answer is arranged without reading the message; いいえ must dispose
                   ' the drill.
                   Ui.AnswerNextMessage(DialogResult.No)
                   start.PerformClick()
                   Assert.True(f.IsDisposed)
                   results.Close()
               End Sub)
    End Sub
End Class
