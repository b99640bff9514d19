Public Class Form29
    Dim img As New Bitmap(420, 660)
    Dim g As Graphics = Graphics.FromImage(img)

    ''' <summary>
    ''' Puts Form27's grid (its memori) on g, so Form28 and Form29 show the same grid as Form27.
    ''' </summary>
    Public Shared Sub memori(g As Graphics)
        Using f As New Form27
            f.memori()
            g.DrawImage(f.img, 0, 0)
        End Using
    End Sub

    ''' <summary>
    ''' The 13 samples of y = ax² at x = -6 to 6, placed as Form27 places them: 40 px per unit,
    ''' origin at pixel (210, 330), 40 * a rounded to whole pixels.
    ''' </summary>
    Public Shared Function ten(a As Single) As Point()
        Dim xk As Integer = CType(40 * a, Integer)
        Dim pts(12) As Point
        For x = -6 To 6
            pts(x + 6) = New Point(x * 40 + 210, 330 - x * x * xk)
        Next
        Return pts
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim a As Single

        ' As in Form27: an empty box is a = 1 and a lone "-" is a = -1.
        If TextBox1.Text = "" Then
            a = 1
        ElseIf TextBox1.Text = "-" Then
            a = -1
        Else
            Single.TryParse(TextBox1.Text, a) ' text that is not a number leaves a = 0, refused below
        End If

        If Math.Abs(a) > 11 Or a = 0 Then
            MessageBox.Show("絶対値が0より大きく11以下の値にして下さい")
            Exit Sub
        End If

        Button1.Enabled = False
        memori(g)
        PictureBox1.Image = img
        Label5.Text = ""
        Label6.Text = ""

        Dim pts() As Point = ten(a)
        For x = -6 To 6
            Label5.Text &= "x = " & x & " のとき y = " & a * x * x & vbCrLf
        Next
        For Each p In pts
            Wait(Val(TextBox2.Text) * 100)
            g.FillEllipse(Brushes.Red, p.X - 4, p.Y - 4, 8, 8)
            PictureBox1.Refresh()
        Next
        Wait(Val(TextBox2.Text) * 100)
        g.DrawCurve(New Pen(Color.Blue, 3), pts, 0.5)
        PictureBox1.Refresh()

        Label6.Text = "頂点は原点(0, 0)" & vbCrLf & "y軸について対称" & vbCrLf
        If a > 0 Then
            Label6.Text &= "a > 0 なので上に開いた形"
        Else
            Label6.Text &= "a < 0 なので下に開いた形"
        End If
        Button1.Enabled = True
    End Sub

    Private Sub Form29_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        memori(g)
        PictureBox1.Image = img
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If ((e.KeyChar < CChar("0") OrElse "9" < e.KeyChar) AndAlso
            (e.KeyChar <> vbBack) AndAlso (e.KeyChar <> CChar("-"))) AndAlso
            e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
