''' <summary>
''' Builds a 10-by-10 grid of labels numbered 1 to 100 when the form loads, then animates a sieve
''' over it: each pass colors the multiples of the current divisor and keeps the rest as the list
''' for the next pass. Form1_Load must run before any button handler, because every handler indexes
''' testlabel. Wait busy-loops on the winmm millisecond clock while pumping messages, so the grid
''' repaints between animation steps. The other buttons clear the colors, highlight the multiples of
''' a typed number, or show other forms.
''' </summary>
Public Class Form1
    '///////////////////////////////////
    Declare Function timeGetTime Lib "winmm.dll" () As UInteger
    ''' <summary>
    ''' Elapsed time is the current timeGetTime minus the start reading. DoEvents inside the loop
    ''' lets the form repaint and handle input until waittime milliseconds have passed.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long) 'waittime ×0.001秒 停止　基本50で0.05秒間
        Dim StartTime As Long
        StartTime = timeGetTime()
        Do While timeGetTime() - StartTime < waittime
            Application.DoEvents()
        Loop
    End Sub
    '/////////////
    Public testlabel() As Label

    ''' <summary>
    ''' testresult holds the candidates at indices 3 and up, and each pass tests them against
    ''' testinputlater. For divisor 2, the candidates 3..100 leave the 49 odd numbers 3..99 in
    ''' testresultlater, and 3 becomes the next divisor.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim testinput(100) As Integer
        Dim testresult(100) As Integer
        Dim testresultlater(100) As Integer
        Dim i As Integer
        Dim testcount As Integer
        For i = 0 To 100
            testresult(i) = i
        Next

        Dim no As Integer
        Dim nono As Integer
        Dim n1 As Integer
        Dim n2 As Integer
        Dim n3 As Integer
        Dim kazu As Integer

        testcount = 99

        i = 1

        Dim testinputlater As Integer
        testinputlater = 2
        testinput(1) = 2

        ' 2 is the first divisor and is not among the candidates, so it is marked red before the
        ' passes start.
        testlabel(testinput(1)).BackColor = Color.Red
        TextBox2.Text = "2"

        Do
            TextBox1.Text = ""
            no = 3
            nono = 1
            Do
                testlabel(testinput(i)).BackColor = Color.Red
                testlabel(testinput(i)).ForeColor = Color.Yellow

                If testresult(no) Mod testinputlater = 0 Then
                    ' The shade depends on the pass number. For example, i = 1 gives n = 70 for
                    ' every channel, which is gray 185,185,185, and i = 12 gives 250,120,250.
                    ' Every component stays at or below 115 + 135 = 250.
                    Select Case i
                        Case Is <= 11
                            n1 = (i - 11) * 5 + 120
                            n2 = (i - 11) * 5 + 120
                            n3 = (i - 11) * 5 + 120
                        Case 12 To 22
                            n1 = 135
                            n2 = (i - 11) * 5
                            n3 = 135
                        Case 23 To 33
                            n1 = (i - 22) * 5
                            n2 = 135
                            n3 = (i - 22) * 5
                        Case Else
                            n1 = 115
                            n2 = 115
                            n3 = 115
                    End Select
                    testlabel(testresult(no)).BackColor = Color.FromArgb(115 + n1, 115 + n2, 115 + n3)
                    ' The delay is in milliseconds; an empty TextBox4 means no delay.
                    Call Wait(Val(TextBox4.Text))
                Else
                    testresultlater(nono) = testresult(no) '次のテストのための倍数を除いた数字のリストを作る
                    TextBox1.Text += "," + testresultlater(nono).ToString '代入
                    nono += 1
                End If

                no += 1
                If no = testcount + 2 Then Exit Do
            Loop

            testlabel(0).BackColor = Control.DefaultBackColor
            ' A pause of one fifth of the step delay between passes. Val returns 0 on an empty
            ' box.
            Call Wait(Val(TextBox4.Text) / 5)

            ' After a pass, nono is one past the last kept number, so the copy below also moves
            ' testresultlater(nono). That slot was not written in this pass, and the next inner
            ' loop stops before reaching it.
            testcount = nono '数字の数を次のループ（実際の処理）に使えるように代入
            For kazu = 1 To testcount + 2 '残りの数の数だけループ
                testresult(kazu) = 0 '元になるリストを削る
            Next
            For kazu = 1 To testcount '削った後の数字を順に元になるリストに入れる
                testresult(kazu + 2) = testresultlater(kazu)
            Next

            ' When a pass keeps nothing, testresultlater(1) still holds the previous pass's
            ' survivor. With 97 alone left, that value equals the divisor 97, so this ends the run
            ' with i = 25.
            If testresultlater(1) = testinputlater Then ' 最後は同じ数になることは最初と同じ　素数しか残らないから
                testlabel(testresultlater(1)).BackColor = Color.Red
                testlabel(testinput(i)).ForeColor = Color.Yellow
                Label3.Text = i
                Exit Do

            End If
            testinputlater = testresultlater(1) '次の素数として現在残っている中での最小値を代入
            i += 1
            testinput(i) = testinputlater
            TextBox2.Text += "," + testinputlater.ToString
            Label3.Text = i
            ' Upper bound on passes. For 2..100 the exit above happens first.
            If i = 40 Then Exit Do
        Loop


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer
        For i = 1 To 100
            testlabel(i).BackColor = Color.White
            testlabel(i).ForeColor = Color.Black
        Next
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = ""
        ' Index 0 is a label with no text or position, so that indices 1..100 match the numbers
        ' shown.
        ReDim testlabel(100)
        testlabel(0) = New Label
        Dim i As Integer
        Dim n As Integer
        Dim txn As Integer
        Dim tyn As Integer
        For i = 1 To testlabel.Length - 1
            testlabel(i) = New Label '初期化
            testlabel(i).Name = i.ToString
            testlabel(i).Text = i.ToString
            testlabel(i).Size = New Size(50, 50)
            testlabel(i).Font = New Font("ＭＳ　ゴシック", 14)
            testlabel(i).TextAlign = ContentAlignment.MiddleCenter
            testlabel(i).BackColor = Color.White

            ' n changes only at multiples of 10, so it holds the row. For example, i = 10 goes to
            ' column 10 of row 0 at (550, 50), and i = 11 goes to column 1 of row 1 at (100, 100).
            If i Mod 10 = 0 Then
                n = i / 10
            End If
            Dim x As Integer

            x = i - (10 * n)
            If i Mod 10 = 0 Then
                txn = x + 10
                tyn = n - 1

            Else
                txn = x
                tyn = n
            End If

            testlabel(i).Location = New Point(txn * 50 + 50, 50 * (tyn + 1))
        Next
        Me.Controls.AddRange(testlabel)
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim txn As Integer
        Dim i As Integer
        For i = 1 To 100
            testlabel(i).BackColor = Color.White
            testlabel(i).ForeColor = Color.Black
        Next

        ' An empty TextBox3 or 0 has no multiples to mark.
        txn = Val(TextBox3.Text)
        ' Integer Mod by zero throws, so this guard must come before the loop.
        If txn = 0 Then Exit Sub
        ' The loop starts at 2, so label 1 is never highlighted, while txn itself is.
        For i = 2 To 100
            If i Mod txn = 0 Then '余りがないこと
                testlabel(i).BackColor = Color.Yellow
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each of these buttons only shows the default instance of another form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form2.Show()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Form3.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form4.Show()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form5.Show()
    End Sub

    ''' <summary>
    ''' Only digits and Backspace get through, so Val reads a plain number in Button4_Click.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        '数字のみ入力可能
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        '数字のみ入力可能
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub


    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Form6.Show()
    End Sub
End Class
