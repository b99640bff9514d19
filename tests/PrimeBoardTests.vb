''' <summary>
''' Drives Form1 on the Ui worker thread and checks its 100-cell board. Button2 must list the 25
''' primes up to 100 in TextBox2, count them in Label3 and paint exactly those cells red. Button3
''' must turn every cell back to white. Button4 must paint the multiples of TextBox3's number
''' yellow.
''' </summary>
Public Class PrimeBoardTests
    <Fact>
    Public Sub SieveFindsThe25PrimesUpTo100()
        Ui.Run(Sub()
                   Dim f = ラベル配列.My.MyProject.Forms.Form1
                   f.Show()
                   ' The sieve runs twice, once with "0" and later with an empty TextBox4, and
                   ' both runs must report 25 primes.
                   f.TextBox4.Text = "0"
                   f.Button2.PerformClick()
                   Assert.Equal("2,3,5,7,11,13,17,19,23,29,31,37,41,43,47,53,59,61,67,71,73,79,83,89,97", f.TextBox2.Text)
                   Assert.Equal("25", f.Label3.Text)
                   ' Red cells, read in index order from 1 to 100, must join into the same comma
                   ' list as TextBox2, so the board and the text agree cell for cell.
                   Dim red = Enumerable.Range(1, 100).Where(Function(i) f.testlabel(i).BackColor = Color.Red).Select(Function(i) i.ToString())
                   Assert.Equal(f.TextBox2.Text, String.Join(",", red))

                   f.Button3.PerformClick()
                   Assert.All(Enumerable.Range(1, 100), Sub(i) Assert.Equal(Color.White, f.testlabel(i).BackColor))
                   f.TextBox4.Text = ""
                   f.Button2.PerformClick()
                   Assert.Equal("25", f.Label3.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MultiplesOf7TurnYellow()
        Ui.Run(Sub()
                   Dim f = ラベル配列.My.MyProject.Forms.Form1
                   f.Show()
                   f.TextBox3.Text = "7"
                   f.Button4.PerformClick()
                   Dim yellow = Enumerable.Range(1, 100).Where(Function(i) f.testlabel(i).BackColor = Color.Yellow)
                   ' There are fourteen multiples because 7 × 14 = 98 is the last one that is at
                   ' most 100.
                   Assert.Equal(Enumerable.Range(1, 14).Select(Function(i) i * 7), yellow)
                   ' An empty box and "0" must both leave no cell yellow; index 0 of testlabel is
                   ' skipped, so cells count from 1.
                   For Each none In {"", "0"}
                       f.TextBox3.Text = none
                       f.Button4.PerformClick()
                       Assert.DoesNotContain(f.testlabel.Skip(1), Function(t) t.BackColor = Color.Yellow)
                   Next
                   f.Close()
               End Sub)
    End Sub
End Class
