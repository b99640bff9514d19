Imports 乗法除法.My.MyProject

''' <summary>
''' 分数と整数 (Form51) and 整数の除法2 (Form61): the drill flow, the 解き方 steps, the results screen.
''' </summary>
Public Class FractionIntegerDrillTests
    ''' <summary>
    ''' Searches every nested container of f for the named control and takes the first match, so a
    ''' name that no control carries throws from indexing the empty result instead of yielding
    ''' Nothing.
    ''' </summary>
    Private Shared Function C(f As Form, name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Draws problems until ok holds (問題 is shown again, as after grading, to draw the next one).
    Private Shared Sub Draw(d As Form, ok As Func(Of Boolean))
        ' ok is first tested after a click, so at least one new problem is always drawn even when
        ' ok already holds; a condition that no drawn problem can meet never returns.
        Do
            C(d, "Button1").Show()
            C(d, "Button1").PerformClick()
        Loop Until ok()
    End Sub

    ' Colour of the answer area in record cell n.
    Private Shared Function Cell(sheet As Form, n As Integer) As Color
        ' Cells run down in columns of 15, each 150 px wide and 30 px tall, and the pixel is taken
        ' 105 px in and 5 px down: cell 1 is read at (105, 5), cell 15 at (105, 425) and cell 16
        ' at (255, 5).
        Return C(sheet, "PictureBox1").Image.GetPixel(((n - 1) \ 15) * 150 + 105, ((n - 1) Mod 15) * 30 + 5)
    End Function

    ''' <summary>
    ''' d is typed Object so that fields such as kota2 and monsu are late bound and the same steps
    ''' serve Form51 and Form61; howto is a function so the 解き方 form is looked up only when it is
    ''' asserted.
    ''' </summary>
    Private Shared Sub Flow(d As Object, sheet As Form, howto As Func(Of Form))
        d.Show()
        Dim b2 = C(d, "Button2"), t5 = C(d, "TextBox5"), t6 = C(d, "TextBox6"), t7 = C(d, "TextBox7")
        ' a fraction with the - key for its sign, graded by Enter
        Draw(d, Function() d.kota2 > 1)
        ' The sign goes in as a Subtract key on TextBox6 and only when kotafu is negative; kota2
        ' then goes in TextBox6 and kota1 in TextBox7.
        If d.kotafu < 0 Then Key(t6, Keys.Subtract)
        t6.Text = d.kota2
        t7.Text = d.kota1
        Key(t6, Keys.Return)
        Assert.Equal("1", C(d, "Label8").Text)
        ' Cell monsu - 1 is read because monsu already points past the cell that was just written.
        Assert.Equal(Color.LightCyan.ToArgb, Cell(sheet, d.monsu - 1).ToArgb)
        ' a whole number in the 整数 box, and a decimal after the / key
        Draw(d, Function() d.kota2 = 1)
        C(d, "Button5").PerformClick()
        ' Multiplying by kotafu gives the signed whole number, for example -1 × 4 = -4.
        t5.Text = d.kotafu * d.kota1
        b2.PerformClick()
        ' The Enter that follows the Button2 grading adds no count, since Label8 still reads 3
        ' after three graded answers.
        Key(t5, Keys.Return)
        Draw(d, Function() d.kota2 = 2)
        Key(t6, Keys.Divide)
        ' With kota2 = 2 the quotient is a terminating decimal, for example kotafu -1 and kota1 3
        ' give "-1.5".
        t5.Text = (d.kotafu * d.kota1 / 2).ToString()
        b2.PerformClick()
        Assert.Equal("3", C(d, "Label8").Text)
        ' empty is not graded; wrong opens 解き方 when the check box is ticked (both by Enter)
        C(d, "CheckBox1").Checked = True
        Draw(d, Function() True)
        Key(t6, Keys.Return)
        ' Button2 staying visible is the test's sign that the empty Enter graded nothing.
        Assert.True(b2.Visible)
        t6.Text = d.kota2
        ' Adding 1 to kota1 makes an answer that cannot be right.
        t7.Text = d.kota1 + 1
        Key(t6, Keys.Return)
        Assert.Equal("1", C(d, "Label13").Text)
        Assert.Equal(Color.Yellow.ToArgb, Cell(sheet, d.monsu - 1).ToArgb)
        Assert.True(howto().Visible)
        d.Close()
    End Sub

    ' n/m is the product before reduction; the answer line must be what the drill grades right.
    Private Shared Sub CheckSteps(d As Object, s As String, n As Integer, m As Integer)
        ' g is the factor that reduces m to kota2, so m must be a multiple of kota2: 6/8 with
        ' kota2 = 4 gives g = 2 and expects "最大公約数 2 でわる（約分）" followed by "6/8 = 3/4".
        Dim g = m \ d.kota2
        Assert.Contains(If(d.fugof = d.fugob, "答えは ＋", "答えは －"), s)
        Assert.Contains(n & "/" & m, s)
        Assert.Contains(If(g = 1, "最大公約数は 1 ", "最大公約数 " & g & " でわる（約分）" & vbLf & "　" & n & "/" & m & " = " & n \ g & "/" & m \ g), s)
        Assert.EndsWith("答え　" & If(d.kotafu < 0, "-", "") & d.kota1 & If(d.kota2 = 1, "", "/" & d.kota2), s)
    End Sub

    ' The results screen after the last record cell; its question box's answer is given.
    Private Shared Sub Results(d As Form, results As Form, answer As DialogResult)
        d.Show()
        Draw(d, Function() True)
        ' Any answer will do here: 1/1 is graded only so that the next 問題 click counts as leaving
        ' a graded problem.
        C(d, "TextBox6").Text = "1"
        C(d, "TextBox7").Text = "1"
        C(d, "Button2").PerformClick()
        ' monsu is set to 77 through late binding so that the following Button1 click opens the
        ' results form and draws no new problem.
        CObj(d).monsu = 77
        C(d, "Button1").PerformClick()
        Assert.True(results.Visible)
        ' The answer is arranged before the click that raises the message, and msg is called only
        ' afterwards to read what was shown.
        Dim msg = Ui.AnswerNextMessage(answer)
        C(results, "Button1").PerformClick()
        Assert.Contains("続ける時は", msg())
        results.Close()
    End Sub

    <Fact>
    Public Sub Form51FlowGradesFractionWholeDecimalWrongAndEmpty()
        Ui.Run(Sub() Flow(Forms.Form51, Forms.Form52, Function() Forms.Form53))
    End Sub

    <Fact>
    Public Sub Form61FlowGradesFractionWholeDecimalWrongAndEmpty()
        Ui.Run(Sub() Flow(Forms.Form61, Forms.Form62, Function() Forms.Form63))
    End Sub

    <Theory, InlineData(0), InlineData(1), InlineData(2), InlineData(3)>
    Public Sub Form53StepsForEachKind(kind As Integer)
        Ui.Run(Sub()
                   Dim d = Forms.Form51
                   d.Show()
                   ' d.toki is compared with kind, so each case of the theory is drawn until the
                   ' matching problem comes up.
                   Draw(d, Function() d.toki = kind)
                   d.Button6.PerformClick()
                   Dim n, m As Integer
                   Select Case kind
                       ' The Select builds the product n/m that each kind is expected to show
                       ' before reduction.
                       Case 0 : n = d.f1 * d.b1 : m = d.f2
                       Case 1 : n = d.f1 : m = d.f2 * d.b1
                       Case 2 : n = d.f1 * d.b2 : m = d.b1
                       Case 3 : n = d.f1 * d.b1 : m = d.b2
                   End Select
                   Dim s = Forms.Form53.Label1.Text
                   CheckSteps(d, s, n, m)
                   ' For example b1 = 3 in kinds 0 and 1 must appear as "3 = 3/1"; kinds 2 and 3
                   ' use f1 in the same way.
                   Assert.Contains(If(kind < 2, d.b1, d.f1) & " = " & If(kind < 2, d.b1, d.f1) & "/1", s)
                   ' Or evaluates both comparisons; 逆数 must appear for kinds 1 and 2 and be absent
                   ' for kinds 0 and 3.
                   Assert.Equal(kind = 1 Or kind = 2, s.Contains("逆数"))
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form63StepsAndEmptyBeforeTheFirstProblem()
        Ui.Run(Sub()
                   Forms.Form63.Show()
                   ' Before any problem has been drawn, the steps label is empty.
                   Assert.Equal("", Forms.Form63.Label1.Text)
                   Forms.Form63.Close()
                   Dim d = Forms.Form61
                   d.Show()
                   ' The draw loops until d.yaku exceeds 1.
                   Draw(d, Function() d.yaku > 1)
                   d.Button6.PerformClick()
                   Dim s = Forms.Form63.Label1.Text
                   CheckSteps(d, s, d.f1, d.b1)
                   Assert.Contains("(" & d.fugof & d.f1 & ")÷(" & d.fugob & d.b1 & ")", s)
                   Assert.Contains(d.f1 & "÷" & d.b1 & " = " & d.f1 & "/" & d.b1, s)
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form125YesStartsOverOnAWhiteSheet()
        Ui.Run(Sub()
                   Dim d = Forms.Form51
                   Results(d, Forms.Form125, DialogResult.Yes)
                   ' After はい, monsu is back at 1, cell 1 is white again and the drill form stays
                   ' open.
                   Assert.Equal(1, d.monsu)
                   Assert.Equal(Color.White.ToArgb, Cell(Forms.Form52, 1).ToArgb)
                   Assert.True(d.Visible)
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Form126NoClosesTheDrill()
        Ui.Run(Sub()
                   Dim d = Forms.Form61
                   Results(d, Forms.Form126, DialogResult.No)
                   ' After いいえ, the drill form is disposed and not just hidden.
                   Assert.True(d.IsDisposed)
               End Sub)
    End Sub
End Class
