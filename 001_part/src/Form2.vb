''' <summary>
''' Form1's board over 1..count (300 here; Form3 999, Form4 2000), 50 small tiles a row.
''' </summary>
Public Class Form2
    '///////////////////////////////////
    Declare Function timeGetTime Lib "winmm.dll" () As UInteger
    ''' <summary>
    ''' Busy-waits waittime milliseconds by polling timeGetTime, calling DoEvents each pass so tiles
    ''' repaint and clicks still arrive during the pause.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long) 'waittime ×0.001秒 停止
        Dim StartTime As Long
        StartTime = timeGetTime()
        Do While timeGetTime() - StartTime < waittime
            Application.DoEvents()
        Loop
    End Sub
    '/////////////
    Public testlabel() As Label
    ''' <summary>
    ''' Form3 and Form4 overwrite this in their constructors, which run before Load, so Load sizes
    ''' the array, the tiles and the window from their value.
    ''' </summary>
    Protected count As Integer = 300 '数字の数

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = ""
        ' Indices run 0..count and slot 0 stays empty, so tile i holds the number i.
        ReDim testlabel(count)
        Dim i As Integer
        For i = 1 To count
            testlabel(i) = New Label '初期化
            testlabel(i).Name = i.ToString
            testlabel(i).Text = i.ToString
            testlabel(i).Size = New Size(21, 18)
            testlabel(i).Font = New Font("ＭＳ　ゴシック", 6)
            testlabel(i).TextAlign = ContentAlignment.MiddleCenter
            testlabel(i).BackColor = Color.White
            ' Column is (i-1) Mod 50 and row is (i-1)\50: tile 50 ends the first row at x = 1039,
            ' and tile 51 starts the second row at (10, 78).
            testlabel(i).Location = New Point(10 + ((i - 1) Mod 50) * 21, 60 + ((i - 1) \ 50) * 18) '1行に50個
            Me.Controls.Add(testlabel(i))
        Next
        ' With 300 numbers, 6 rows give a height of 178, which is raised to the 260 minimum; 2000
        ' numbers need 40 rows and a height of 790.
        Me.ClientSize = New Size(1180, Math.Max(260, 70 + ((count - 1) \ 50 + 1) * 18))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim nokori(count) As Boolean 'まだ残っている数
        Dim i As Integer
        Dim j As Integer
        Dim kosu As Integer
        For i = 2 To count
            nokori(i) = True
        Next
        TextBox2.Text = ""
        For i = 2 To count
            ' Every multiple of a smaller prime is already crossed out, so a number still left is
            ' prime; Label3 ends at 62 for 300 numbers.
            If nokori(i) Then '残っている中での最小値は素数
                kosu += 1
                testlabel(i).BackColor = Color.Red
                testlabel(i).ForeColor = Color.Yellow
                If kosu > 1 Then TextBox2.Text += ","
                TextBox2.Text += i.ToString
                Label3.Text = kosu
                ' Only numbers not yet crossed out turn Silver and cost a pause, so 6, already
                ' removed by 2, adds no delay when 3 runs.
                For j = i * 2 To count Step i '倍数を除く
                    If nokori(j) Then
                        nokori(j) = False
                        testlabel(j).BackColor = Color.Silver
                        Call Wait(Val(TextBox4.Text))
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer
        For i = 1 To count
            testlabel(i).BackColor = Color.White
            testlabel(i).ForeColor = Color.Black
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim txn As Integer
        Dim i As Integer
        For i = 1 To count
            testlabel(i).BackColor = Color.White
            testlabel(i).ForeColor = Color.Black
        Next

        txn = Val(TextBox3.Text)
        ' A value of 0 would make i Mod txn divide by zero, and an empty box also gives 0 through
        ' Val.
        If txn = 0 Then Exit Sub
        For i = 2 To count
            If i Mod txn = 0 Then '余りがないこと
                testlabel(i).BackColor = Color.Yellow
            End If
        Next
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress
        '数字のみ入力可能
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class

Public Class Form3 : Inherits Form2
    Public Sub New()
        count = 999 : Text = "999"
    End Sub
End Class

Public Class Form4 : Inherits Form2
    Public Sub New()
        count = 2000 : Text = "2000"
    End Sub
End Class
