' Animates the graph of y = a·x for an integer a typed into TextBox1. A button click checks the
' entry, clears the display with hyoukyo, draws the grid and line with gra1, and then moves a dot
' label along the line. As it moves, a red horizontal bar and a blue vertical bar follow its
' coordinates, while other labels show x, y and the sign rule for the product. A note is then
' revealed one character at a time. All timing goes through Wait, which pumps window events, so
' the button stays disabled for the whole run.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Drawing2D.Matrix

Public Class Form17
    ''' <summary>
    ''' Returns milliseconds since system start as an unsigned 32-bit count; Wait measures elapsed
    ''' time against it.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" Alias "timeGetTime" () As UInteger

    'Timer 作成
    Private Sub Wait(ByVal waittime As Long)
        Dim T As Int64
        T = timeGetTime()
        ' The loop polls elapsed milliseconds; DoEvents keeps the window painting, and other
        ' events are handled before Wait returns.
        Do While timeGetTime() - T < waittime
            'タイマーに指定された時間が経過するまで待機する
            Application.DoEvents() '処理中もウインドウイベントを処理する
        Loop
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only tests that the text parses as an Integer and discards the value, so empty or
        ' out-of-range text stops here before any conversion below.
        If Not Integer.TryParse(TextBox1.Text, Nothing) Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If
        Button1.Text = "説明中"
        Button1.BackColor = Color.Yellow
        ' Wait calls DoEvents, so a click could otherwise start a nested run while this one is
        ' still animating.
        Button1.Enabled = False

        ' hyoukyo must run before gra1, because gra1 shows Label3 and Label4 after hyoukyo has
        ' hidden them.
        hyoukyo()
        gra1()
        Dim a, b As Integer
        ' Implicit conversion: "+40" becomes 40; text that is not an integer was refused above.
        a = TextBox1.Text
        ' Zero takes the Else branch, so it animates with the negative-a layout.
        If a > 0 Then TextBox1.Text = "+" & a
        If a > 0 Then
            Label6.Text = "●"
            Label11.BackColor = Color.Red
            Label12.BackColor = Color.Blue
            ' b moves one pixel per step at 40 pixels per unit, so x = (b-200)/40 runs from -5 to
            ' +5. With a=3 and b=300, x shows "+2.5" and y shows "+7.5". The dot climbs up and to
            ' the right.
            For b = 0 To 400
                Label6.Left = 34 + b
                Label6.Top = 455 - b
                Label11.Width = Math.Abs(200 - b)
                Label11.Height = 3
                ' Left of the axis the bar keeps its right end at 240, and right of it the bar
                ' starts at 240, so it always spans from the axis to the dot's column.
                If b < 200 Then
                    Label11.Left = 40 + b
                Else
                    Label11.Left = 240
                End If
                Label11.Top = 460 - b
                Label12.Width = 3
                Label12.Height = Math.Abs(200 - b)
                ' The vertical bar is anchored near the x-axis row (259/260) and stretches to the
                ' dot, upward for positive y.
                If b < 200 Then
                    Label12.Top = 259
                Else
                    Label12.Top = 460 - b
                End If
                Label12.Left = b + 38
                ' Label13 receives the positive-product rule and Label17 the negative one. Neither
                ' is cleared inside the loop, so both stay visible once the dot has crossed x = 0.
                If b - 200 > 0 Then
                    Label8.Text = "+" & (b - 200) / 40
                    Label13.Text = "（＋）×（＋）＝（＋）"
                Else
                    Label8.Text = (b - 200) / 40
                    Label17.Text = "（＋）×（－）＝（－）"
                End If

                If b - 200 > 0 Then
                    Label10.Text = "+" & (b - 200) * a / 40
                Else
                    Label10.Text = (b - 200) * a / 40
                End If
                Wait(30)
            Next

        Else

            Label6.Text = "●"
            Label11.BackColor = Color.Red
            Label12.BackColor = Color.Blue

            ' With a not above zero, the dot runs from the top-left down to the bottom-right.
            For b = 0 To 400
                Label6.Left = 34 + b
                Label6.Top = 54 + b
                Label11.Width = Math.Abs(200 - b)
                Label11.Height = 3
                If b < 200 Then
                    Label11.Left = 40 + b
                Else
                    Label11.Left = 240
                End If
                Label11.Top = 58 + b
                Label12.Width = 3
                Label12.Height = Math.Abs(200 - b)
                If b < 200 Then
                    Label12.Top = 58 + b
                Else
                    Label12.Top = 259
                End If

                Label12.Left = b + 38

                If b - 200 > 0 Then
                    Label8.Text = "+" & (b - 200) / 40
                    Label17.Text = "（－）×（＋）＝（－）"
                Else
                    Label8.Text = (b - 200) / 40
                    Label13.Text = "（－）×（－）＝（＋）"
                End If

                ' The "+" sign is used when x < 0, because a negative a times a negative x gives a
                ' positive y.
                If b - 200 < 0 Then
                    Label10.Text = "+" & (b - 200) * a / 40
                Else
                    Label10.Text = (b - 200) * a / 40
                End If

                Wait(30)
            Next
        End If
        Dim hosoku As String = "補足" & vbLf & "時間と距離のグラフは，" & vbLf & "   速さが一定のとき，" & vbLf & "　　　時間と距離は比例する" & vbLf & "比例するとき，傾きが一定" & vbLf & vbLf & "グラフの傾きはｙの値÷xの値" & vbLf & "  速さ＝距離÷時間より" & vbLf & "  グラフの傾きが速さである。"
        Dim n As Integer = hosoku.Length

        ' Each step shows one more character of the note, and the vbLf breaks wrap it inside
        ' Label16, at about 100 ms per character.
        For s = 1 To n

            Label16.Text = Strings.Left(hosoku, s)
            Wait(100)

        Next s

        Button1.Text = "説明終了"
        Button1.BackColor = Color.Red
        Button1.Enabled = True

    End Sub

    Public Sub gra1()
        Dim a As Integer
        Dim canvas As Bitmap
        Dim g As Graphics
        Dim ft9 As Font
        Dim p2 As Pen
        Dim p3 As Pen
        Dim up As String
        Dim down As String

        ft9 = New Font("ＭＳ　Ｐ明朝", 9)
        canvas = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        g = Graphics.FromImage(canvas)
        p2 = New Pen(Color.Black, 3)
        p3 = New Pen(Color.Black, 1)
        Label3.Show()
        Label4.Show()
        ' The vertical labels are scaled by |a|, so the drawn line always runs corner to corner;
        ' only the numbers change.
        a = TextBox1.Text

        g.DrawRectangle(p2, 10, 10, 400, 400)
        Dim i As Integer


        For i = 1 To 10
            g.DrawLine(p3, 40 * i + 10, 10, 40 * i + 10, 410)
            g.DrawLine(p3, 10, 40 * i + 10, 410, 40 * i + 10)

        Next


        g.DrawLine(p2, 210, 10, 210, 410)
        g.DrawLine(p2, 10, 210, 410, 210)

        Dim k As Integer

        For k = 0 To 10

            ' Each grid column k is labelled k-5 just below the x-axis, from -5 at the left to +5
            ' at the right.
            If k - 5 > 0 Then
                down = "+" & k - 5
            Else
                down = k - 5
            End If

            g.DrawString(down, ft9, Brushes.Red, 40 * k + 2, 215)


            ' Rows run top-down, so k=0 gets +5·|a|; for a=3 that is "+15", and k=10 gives "-15".
            If k - 5 < 0 Then
                up = "+" & (k - 5) * Math.Abs(a) * -1
            Else
                up = (k - 5) * Math.Abs(a) * -1
            End If

            ' The zero label is dropped, and shorter labels are padded with spaces to roughly
            ' right-align against the axis at x 180. Labels of five or more characters are left
            ' unpadded.
            If up = "0" Then up = ""
            Select Case up.Length
                Case 0
                    up = ""
                Case 1
                    up = "   " & up
                Case 2
                    up = "  " & up
                Case 3
                    up = " " & up
                Case 4
                    up = up
            End Select

            g.DrawString(up, ft9, Brushes.Blue, 180, 40 * k - 2)
        Next


        If a > 0 Then
            g.DrawLine(p2, 410, 10, 10, 410)

        Else
            g.DrawLine(p2, 10, 10, 410, 410)
        End If
        PictureBox1.Image = canvas
        g.Dispose()
        ft9.Dispose()
        p2.Dispose()
        p3.Dispose()

    End Sub

    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        hyoukyo()
    End Sub

    Private Sub Form17_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Suppresses any typed character that is not a digit, backspace, '+' or '-'.
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back Then
                If e.KeyChar <> "+"c AndAlso
                    e.KeyChar <> "-"c Then e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets all display labels and bar colours so that nothing from a previous run remains.
    ''' </summary>
    Public Sub hyoukyo()
        Label3.Hide()
        Label4.Hide()
        Label6.Text = ""
        Label8.Text = ""
        Label10.Text = ""
        Label13.Text = ""
        Label16.Text = ""
        Label17.Text = ""
        Label11.BackColor = Control.DefaultBackColor
        Label12.BackColor = Control.DefaultBackColor
    End Sub
End Class
