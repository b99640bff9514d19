''' <summary>
''' Checks the Form29 and Form28 parabola lessons by filling their TextBoxes, clicking Button1 and
''' reading the text and visibility of labels. Form29 is run with a = 2 for its table of values,
''' then with "-" for the opening direction, then with refused values that must leave the table
''' label empty. Form28 is run once with "0" in TextBox1, and its curve labels must all be visible
''' afterwards.
''' </summary>
Public Class ParabolaLessonTests
    <Fact>
    Public Sub ShapeLessonListsTheTableAndTellsTheOpening()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form29
                   f.Show()
                   f.TextBox2.Text = "0"
                   f.TextBox1.Text = "2"
                   f.Button1.PerformClick()
                   ' With a = 2, x = -3 gives 2 × 9 = 18; the vbCrLf makes the match end at 18 and
                   ' not at a longer number.
                   Assert.Contains("x = -3 のとき y = 18" & vbCrLf, f.Label5.Text)
                   Assert.Contains("x = 3 のとき y = 18" & vbCrLf, f.Label5.Text)
                   ' A lone "-" is accepted here and gives the curve that opens downward.
                   f.TextBox1.Text = "-"
                   f.Button1.PerformClick()
                   Assert.Contains("下に開いた", f.Label6.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ShapeLessonRefusesAOver11()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form29
                   f.Show()
                   For Each refused In {"12", "."}
                       f.TextBox1.Text = refused
                       Dim msg = Ui.AnswerNextMessage(DialogResult.OK)
                       f.Button1.PerformClick()
                       Assert.Equal("絶対値が0より大きく11以下の値にして下さい", msg())
                       Assert.Equal("", f.Label5.Text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningLessonLabelsEveryCurve()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form28
                   f.Show()
                   f.TextBox1.Text = "0"
                   f.Button1.PerformClick()
                   For i = 1 To 10
                       ' Controls looks up only direct children by name and returns Nothing for a
                       ' missing name, so any Label1 to Label10 absent from the form fails here
                       ' with an exception.
                       Assert.True(f.Controls("Label" & i).Visible)
                   Next
                   Assert.True(f.Label13.Visible)
                   f.Close()
               End Sub)
    End Sub
End Class
