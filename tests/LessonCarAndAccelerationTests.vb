''' <summary>
''' Drives the Form16 car lesson and the Form19 acceleration lesson by filling TextBoxes and
''' clicking Button1, then checks the label text that each run leaves behind. Before the cases, each
''' test sets one box to "0" (TextBox3 on Form16, TextBox2 on Form19). The cases are clicked one
''' after another on the same open form, so each run starts from the state the previous one left,
''' including a Button1 captioned 説明終了. An empty entry must raise 整数を入力して下さい and leave the button on
''' 開始.
''' </summary>
Public Class LessonCarAndAccelerationTests
    <Fact>
    Public Sub CarShowsProductAndSignRule()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form16
                   f.Show()
                   f.TextBox3.Text = "0"
                   ' Each case holds the two signed inputs, the expected product line and the
                   ' expected sign rule; +40 × -3 gives -120 under (＋)×(－)＝(－).
                   For Each c In {({"+40", "-3", "(＋40)×(－3)＝－120", "（＋）×（－）＝（－）"}), ({"-30", "-2", "(－30)×(－2)＝＋60", "（－）×（－）＝（＋）"})}
                       f.TextBox1.Text = c(0)
                       f.TextBox2.Text = c(1)
                       f.Button1.PerformClick()
                       Assert.Equal(c(2), f.Label7.Text)
                       Assert.Equal(c(3), f.Label9.Text)
                       Assert.Equal("説明終了", f.Button1.Text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AccelerationShowsDistanceAtSixSeconds()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form19
                   f.Show()
                   f.TextBox2.Text = "0"
                   ' At a rate of 2 the speed after 6 s is 12, so the area is ½ × 6 × 12 = 36 m;
                   ' at a rate of 3 it is ½ × 6 × 18 = 54 m.
                   For Each c In {({"2", "距離＝面積＝½×6×12＝36m"}), ({"3", "距離＝面積＝½×6×18＝54m"})}
                       f.TextBox1.Text = c(0)
                       f.Button1.PerformClick()
                       Assert.Equal(c(1), f.Label6.Text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyInputShowsMessageAndRunsNothing()
        Ui.Run(Sub()
                   Dim f = 乗法除法.My.MyProject.Forms.Form16
                   f.Show()
                   f.TextBox1.Text = ""
                   Dim shown = Ui.AnswerNextMessage(DialogResult.OK)
                   f.Button1.PerformClick()
                   Assert.Equal("整数を入力して下さい", shown())
                   Assert.Equal("開始", f.Button1.Text)
                   f.Close()
               End Sub)
    End Sub
End Class
