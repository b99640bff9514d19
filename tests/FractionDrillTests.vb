Imports 乗法除法
Imports 乗法除法.My.MyProject

''' <summary>
''' The fraction drills Form21 (×) and Form31 (÷): their flow, 解き方 windows and results screens.
''' </summary>
Public Class FractionDrillTests
    Private Shared Function C(d As Form, name As String) As Control
        Return d.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Click(d As Form, name As String)
        CType(C(d, name), Button).PerformClick()
    End Sub

    ''' <summary>Blue of the marked answer area in record cell n: LightCyan when right, Yellow when wrong.</summary>
    Private Shared Function CellBlue(sheet As Form12, n As Integer) As Integer
        Return CType(sheet.PictureBox1.Image, Bitmap).GetPixel(((n - 1) \ 15) * 150 + 105, ((n - 1) Mod 15) * 30 + 15).B
    End Function

    ''' <summary>
    ''' Right answers until one came as a whole number (整数 box, button) and one as a fraction (sign
    ''' key, Enter); then an empty answer and a wrong one that opens 解き方 (both by Enter), and the
    ''' record sheet hidden and shown. Drawing stays off the results screen by reusing cell 1 on.
    ''' </summary>
    Private Shared Sub Flow(d As Form, sheet As Form12, how As Func(Of Form))
        Dim o As Object = d, whole, frac As Boolean, n As Integer
        d.Show()
        Do Until whole And frac
            Click(d, "Button1")
            n += 1
            If o.kota2 = 1 Then
                Click(d, "Button5")
                C(d, "TextBox5").Text = o.kotafu * o.kota1
                Click(d, "Button2")
                Key(C(d, "TextBox5"), Keys.Enter)
                whole = True
            Else
                C(d, "TextBox7").Text = o.kota1
                C(d, "TextBox6").Text = o.kota2
                If o.kotafu < 0 Then Key(C(d, "TextBox6"), Keys.Subtract)
                Key(C(d, "TextBox6"), Keys.Enter)
                frac = True
            End If
            Assert.Equal(n.ToString, C(d, "Label8").Text)
            Assert.True(CellBlue(sheet, o.monsu - 1) > 200)
            If o.monsu > 75 Then o.monsu = 1
        Loop
        Click(d, "Button1")
        Key(C(d, "TextBox6"), Keys.Enter)
        Assert.Equal("0", C(d, "Label13").Text)
        CType(C(d, "CheckBox1"), CheckBox).Checked = True
        C(d, "TextBox7").Text = o.kota1 + 1
        C(d, "TextBox6").Text = o.kota2
        Key(C(d, "TextBox6"), Keys.Enter)
        Assert.Equal("1", C(d, "Label13").Text)
        Assert.Equal((n * 100 / (n + 1)).ToString, C(d, "Label10").Text)
        Assert.True(how().Visible)
        Assert.True(CellBlue(sheet, o.monsu - 1) < 50)
        Click(d, "Button3")
        Assert.False(sheet.Visible)
        Click(d, "Button3")
        Assert.True(sheet.Visible AndAlso CellBlue(sheet, o.monsu - 1) < 50)
        d.Close()
    End Sub

    <Fact>
    Public Sub MultiplicationDrillFlow()
        Ui.Run(Sub() Flow(Forms.Form21, Forms.Form22, Function() Forms.Form23))
    End Sub

    <Fact>
    Public Sub DivisionDrillFlow()
        Ui.Run(Sub() Flow(Forms.Form31, Forms.Form32, Function() Forms.Form33))
    End Sub

    ''' <summary>The answer as the drill grades it: sign, numerator, and the denominator unless it is 1.</summary>
    Private Shared Function Graded(o As Object) As String
        Return If(o.kotafu < 0, "-", "") & o.kota1 & If(o.kota2 = 1, "", "/" & o.kota2)
    End Function

    <Fact>
    Public Sub MultiplicationStepsEndInTheGradedAnswer()
        Ui.Run(Sub()
                   Dim d = Forms.Form21
                   Forms.Form23.Show()
                   Assert.Equal("", Forms.Form23.Label1.Text)
                   d.Show()
                   d.Button1.PerformClick()
                   Forms.Form23.Show()
                   Dim s = Forms.Form23.Label1.Text
                   Assert.StartsWith("問題　(" & d.fugof & d.f1 & "/" & d.f2 & ") × (" & d.fugob & d.b1 & "/" & d.b2 & ")", s)
                   Assert.Contains(If(d.fugof = d.fugob, "＋", "－"), s)
                   Assert.Contains("= " & If(d.kotafu < 0, "-", "") & d.f1 * d.b1 & "/" & d.f2 * d.b2, s)
                   Dim g = d.f1 * d.b1 \ d.kota1
                   Assert.Contains(If(g = 1, "最大公約数は 1 ", "最大公約数 " & g & " でわる"), s)
                   Assert.EndsWith("答え　" & Graded(d), s)
                   d.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DivisionStepsMultiplyByTheReciprocal()
        Ui.Run(Sub()
                   Dim d = Forms.Form31
                   d.Show()
                   d.Button1.PerformClick()
                   Forms.Form33.Show()
                   Dim s = Forms.Form33.Label1.Text
                   Assert.StartsWith("問題　(" & d.fugof & d.f1 & "/" & d.f2 & ") ÷ (" & d.fugob & d.b1 & "/" & d.b2 & ")", s)
                   Assert.Contains("× (" & d.fugob & d.b2 & "/" & d.b1 & ")", s)
                   Assert.Contains("= " & If(d.kotafu < 0, "-", "") & d.f1 * d.b2 & "/" & d.f2 * d.b1, s)
                   Dim g = d.f1 * d.b2 \ d.kota1
                   Assert.Contains(If(g = 1, "最大公約数は 1 ", "最大公約数 " & g & " でわる"), s)
                   Assert.EndsWith("答え　" & Graded(d), s)
                   d.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' One problem answered, then past the last record cell 問題 shows the results screen, whose 開始
    ''' fades in the score and asks whether to go on; the question is answered as given.
    ''' </summary>
    Private Shared Function Results(d As Form, screen As Func(Of Form), answer As DialogResult) As String
        Dim o As Object = d
        d.Show()
        Click(d, "Button1")
        C(d, "TextBox7").Text = o.kota1
        C(d, "TextBox6").Text = o.kota2
        Click(d, "Button2")
        o.monsu = 77
        Click(d, "Button1")
        Assert.True(screen().Visible)
        Dim shown = Ui.AnswerNextMessage(answer)
        Click(screen(), "Button1")
        screen().Close()
        Return shown()
    End Function

    <Fact>
    Public Sub MultiplicationResultsYesStartsOverOnAWhiteSheet()
        Ui.Run(Sub()
                   Assert.Contains("「はい」", Results(Forms.Form21, Function() Forms.Form122, DialogResult.Yes))
                   Assert.Equal(1, Forms.Form21.monsu)
                   Assert.Equal(Color.White.ToArgb, CType(Forms.Form22.PictureBox1.Image, Bitmap).GetPixel(105, 15).ToArgb)
                   Forms.Form21.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DivisionResultsNoClosesTheDrill()
        Ui.Run(Sub()
                   Dim d = Forms.Form31
                   Results(d, Function() Forms.Form123, DialogResult.No)
                   Assert.True(d.IsDisposed)
               End Sub)
    End Sub
End Class
