''' <summary>
''' Draws y = ax² for ten values of a, one curve at a time, onto the shared grid from Form29.memori.
''' After each curve appears, its label is made visible. Between curves it pauses for TextBox1 × 100
''' ms.
''' </summary>
Public Class Form28
    Dim img As New Bitmap(420, 660)
    Dim g As Graphics = Graphics.FromImage(img)

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Label1 to Label5 name the curves for a = 1/4 to 4, Label6 to Label10 their negatives;
        ' a and -a share a colour.
        Dim a() As Single = {0.25, 0.5, 1, 2, 4, -0.25, -0.5, -1, -2, -4}
        Dim ra() As Label = {Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10}

        ' The button is disabled because Wait pumps messages, so a click mid-run would start a
        ' second run on the same bitmap.
        Button1.Enabled = False
        ' Redrawing the grid paints over the whole bitmap, which wipes the previous run's curves.
        Form29.memori(g)
        PictureBox1.Image = img
        Label13.Visible = False
        For i = 0 To 9
            ra(i).Visible = False
        Next

        For i = 0 To 9
            Wait(Val(TextBox1.Text) * 100)
            g.DrawCurve(New Pen(ra(i).ForeColor, 3), Form29.ten(a(i)), 0.5)
            ' The curve is drawn into the bitmap the PictureBox already shows, so Refresh is
            ' needed for it to appear before the next Wait.
            PictureBox1.Refresh()
            ra(i).Visible = True
        Next
        Label13.Visible = True
        Button1.Enabled = True
    End Sub

    Private Sub Form28_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form29.memori(g)
        PictureBox1.Image = img
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
