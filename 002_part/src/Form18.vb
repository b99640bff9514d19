''' <summary>
''' Runs an animated lesson on the signs of products, reading each product as speed × time on a grid
''' of hours against km/h. Clicking Button1 redraws the grid and then walks through four quadrants
''' of six steps each. Each step types explanation lines into Label7 to Label11 through hyouji, then
''' grows a colored rectangle whose area is the distance, before writing a sign rule and a summary.
''' The shared canvas bitmap holds every drawing and fill until the next run clears it. Every pause
''' goes through Wait and is scaled by ti, which the click handler must set before any typing
''' starts.
''' </summary>
Public Class Form18
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    ''' <summary>
    ''' Fills and captions from earlier steps stay on this bitmap. The 500 by 420 size leaves room
    ''' around the grid, whose border reaches x=490 and y=410.
    ''' </summary>
    Public canvas As New Bitmap(500, 420)
    ''' <summary>
    ''' Lives as long as the form and draws the fills and captions. keisen makes and disposes its
    ''' own Graphics on the same bitmap.
    ''' </summary>
    Public gg As Graphics = Graphics.FromImage(canvas)

    Public ti As Integer
    ''' <summary>
    ''' Busy-waits on the system millisecond clock and calls DoEvents on each pass. The click
    ''' handler runs on the UI thread, so without DoEvents the labels and picture would not repaint
    ''' until the whole lesson ended.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long)
        Dim start As Long = timeGetTime()
        While timeGetTime() - start < waittime
            Application.DoEvents()
        End While
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The parsed value is thrown away here, and ti is converted from the text again further
        ' down.
        If Not Integer.TryParse(TextBox1.Text, Nothing) Then
            MessageBox.Show("整数を入力して下さい")
            Exit Sub
        End If
        Dim ss As String
        Dim font As New Font("ＭＳ　Ｐゴシック", 18.0F)
        Dim i As Integer

        ' The button stays disabled for the whole run. Wait keeps handling input, so a second
        ' click could otherwise start a nested run on the same canvas.
        Button1.Text = "説明中"
        Button1.BackColor = Color.Yellow
        Button1.Enabled = False
        Label13.Text = ""
        Label14.Text = ""

        ' A run starts from the empty canvas again, without the last run's areas and text.
        gg.Clear(Color.Transparent)
        ' The grid is drawn before the first fill. It is redrawn after each fill so the lines stay
        ' visible on top of the color.
        Call keisen()
        PictureBox1.Image = canvas

        ' Text that is not an integer, an empty box included, was refused above. Every delay
        ' scales with ti: at 3, a character types every 30 ms, a step pauses 300 ms and a fill
        ' pauses 900 ms.
        ti = TextBox1.Text

        ss = "距離は，速さ×時間だから"
        Call hyouji(ss, Label6)
        Wait(500)

        For i = 1 To 6

            ss = "東へ時速40kmで+" + CType(i, String) + "時間進むと"
            Call hyouji(ss, Label7)
            Wait(ti * 100)

            ss = "計算式は，(+40)×(+" + CType(i, String) + ")"
            Call hyouji(ss, Label8)
            Wait(ti * 100)

            ss = "距離は東へ" + CType(i * 40, String) + "kmより，+" + CType(i * 40, String)
            Call hyouji(ss, Label9)
            Wait(ti * 100)

            ss = "よって，(+40)×(+" + CType(i, String) + ")=+" + CType(i * 40, String)
            Call hyouji(ss, Label10)
            Wait(ti * 100)

            ss = "グラフでは，黄色の部分"
            Label11.BackColor = Color.Yellow
            Call hyouji(ss, Label11)
            Wait(ti * 100)

            ' One cell is 40 px, standing for 1 hour across and 10 km/h up. The strip from y=50
            ' down to the axis at y=210 is 4 cells, so +40 km/h. At i=3 the rectangle is 120 px
            ' wide, 3 hours to the right of x=250, with area 40×3=120, the distance shown in
            ' Label9.
            gg.FillRectangle(Brushes.Yellow, 250, 50, i * 40, 160)
            Call keisen()
            PictureBox1.Image = canvas
            Wait(ti * 300)

            ' The step labels are emptied so the next hour's lines type in from blank.
            Label7.Text = ""
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""
            Label11.Text = ""

        Next

        ss = "（＋）×（＋）＝（＋）"
        ' The rule is written inside the yellow quadrant, right of the vertical axis and above the
        ' horizontal one.
        gg.DrawString(ss, font, Brushes.Black, 270.0F, 100.0F)
        ss = "絶対値は2数の積"
        gg.DrawString(ss, font, Brushes.Black, 270.0F, 130.0F)
        PictureBox1.Image = canvas

        For i = 1 To 6

            ss = "東へ時速30kmで" + CType(i, String) + "時間前だと"
            Call hyouji(ss, Label7)
            Wait(ti * 100)

            ss = "計算式は，(+30)×(-" + CType(i, String) + ")"
            Call hyouji(ss, Label8)
            Wait(ti * 100)

            ss = "距離は西" + CType(i * 30, String) + "kmより，-" + CType(i * 30, String)
            Call hyouji(ss, Label9)
            Wait(ti * 100)

            ss = "よって，(+30)×(-" + CType(i, String) + ")=-" + CType(i * 30, String)
            Call hyouji(ss, Label10)
            Wait(ti * 100)

            ss = "グラフでは，オレンジ色の部分"
            Label11.BackColor = Color.Orange
            Call hyouji(ss, Label11)
            Wait(ti * 100)

            ' Grows leftward from the vertical axis into negative time. The top at y=90 is 3 cells
            ' above the axis, or +30 km/h. At i=2 it spans x=170 to 250, which is -2 hours.
            gg.FillRectangle(Brushes.Orange, 250 - i * 40, 90, 40 * i, 120)
            Call keisen()
            PictureBox1.Image = canvas
            Wait(ti * 300)

            Label7.Text = ""
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""
            Label11.Text = ""

        Next

        ss = "（＋）×（－）＝（－）"
        gg.DrawString(ss, font, Brushes.Black, 20.0F, 100.0F)
        ss = "絶対値は2数の積"
        ' White text, so it reads against the orange fill underneath.
        gg.DrawString(ss, font, Brushes.White, 20.0F, 130.0F)
        PictureBox1.Image = canvas

        For i = 1 To 6

            ss = "西へ時速30kmで+" + CType(i, String) + "時間進むと"
            Call hyouji(ss, Label7)
            Wait(ti * 100)

            ss = "計算式は，(-30)×(+" + CType(i, String) + ")"
            Call hyouji(ss, Label8)
            Wait(ti * 100)

            ss = "距離は西へ" + CType(i * 30, String) + "kmより，-" + CType(i * 30, String)
            Call hyouji(ss, Label9)
            Wait(ti * 100)

            ss = "よって，(-30)×(+" + CType(i, String) + ")=-" + CType(i * 30, String)
            Call hyouji(ss, Label10)
            Wait(ti * 100)

            ss = "グラフでは，水色の部分"
            Label11.BackColor = Color.DeepSkyBlue
            Call hyouji(ss, Label11)
            Wait(ti * 100)

            ' Starts at the horizontal axis and extends 3 cells down, or -30 km/h, and rightward
            ' into positive time.
            gg.FillRectangle(Brushes.DeepSkyBlue, 250, 210, i * 40, 120)
            Call keisen()
            PictureBox1.Image = canvas
            Wait(ti * 300)

            Label7.Text = ""
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""
            Label11.Text = ""

        Next

        ss = "（－）×（＋）＝（－）"
        gg.DrawString(ss, font, Brushes.Black, 270.0F, 260.0F)
        ss = "絶対値は2数の積"
        gg.DrawString(ss, font, Brushes.White, 270.0F, 290.0F)
        PictureBox1.Image = canvas

        For i = 1 To 6

            ss = "西へ時速40kmで" + CType(i, String) + "時間前だと"
            Call hyouji(ss, Label7)
            Wait(ti * 100)

            ss = "計算式は，(-40)×(-" + CType(i, String) + ")"
            Call hyouji(ss, Label8)
            Wait(ti * 100)

            ss = "距離は東" + CType(i * 40, String) + "kmより，+" + CType(i * 40, String)
            Call hyouji(ss, Label9)
            Wait(ti * 100)

            ss = "よって，(-40)×(-" + CType(i, String) + ")=+" + CType(i * 40, String)
            Call hyouji(ss, Label10)
            Wait(ti * 100)

            ss = "グラフでは，緑色の部分"
            Label11.BackColor = Color.LimeGreen
            Call hyouji(ss, Label11)
            Wait(ti * 100)

            ' Below and left of both axes: 4 cells down (-40 km/h) times i hours back, so both
            ' factors are negative.
            gg.FillRectangle(Brushes.LimeGreen, 250 - i * 40, 210, 40 * i, 160)
            Call keisen()
            PictureBox1.Image = canvas
            Wait(ti * 300)

            Label7.Text = ""
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""
            Label11.Text = ""

        Next

        ss = "（－）×（－）＝（＋）"
        gg.DrawString(ss, font, Brushes.Black, 20.0F, 260.0F)
        ss = "絶対値は2数の積"
        gg.DrawString(ss, font, Brushes.Black, 20.0F, 290.0F)
        PictureBox1.Image = canvas

        Label6.Text = ""
        Wait(ti * 300)

        ' Each summary line is preceded by a Wait(ti*300) pause, which spaces the lines apart more
        ' than the steps were.
        ss = "２数の乗法のまとめ"
        Call hyouji(ss, Label6)
        Wait(ti * 100)

        Wait(ti * 300)
        ss = "符号について"
        Label7.ForeColor = Color.Fuchsia
        Call hyouji(ss, Label7)
        Wait(ti * 100)

        Wait(ti * 300)
        ss = "　　同符号・・正の符号"
        Call hyouji(ss, Label8)
        Wait(ti * 100)

        Wait(ti * 300)
        ss = "　　異符号・・負の符号"
        Call hyouji(ss, Label9)
        Wait(ti * 100)

        Wait(ti * 300)
        ss = "絶対値について"
        Call hyouji(ss, Label10)
        Wait(ti * 100)

        Wait(ti * 300)
        ss = "　　２数の絶対値の積"
        ' Returns Label11 to the default color after the last quadrant left it lime green.
        Label11.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Call hyouji(ss, Label11)
        Wait(ti * 100)

        Label14.Text = "時間と速さのグラフでは" & vbLf & "                  面積が距離"
        Label13.Text = "等速運動：速さが一定の運動" & vbLf & vbLf & "等速直線運動：速さが一定で一直線上を動く運動"

        Label15.Text = "等加速度運動：速さが時間に比例した運動"

        ' The run is finished, so the button is enabled again for a fresh run.
        Button1.Text = "説明終了"
        Button1.BackColor = Color.Red
        Button1.Enabled = True

    End Sub
    ''' <summary>
    ''' Draws a 12 by 10 grid of 40 px cells on the canvas, with thick axes at x=250 and y=210 and
    ''' scale labels.
    ''' </summary>
    Sub keisen()

        Dim h, v As Integer
        Dim ss As String
        Dim gg As Graphics = Graphics.FromImage(canvas)
        Dim font As New Font("ＭＳ　Ｐ明朝", 9.0F)
        Dim penB As New System.Drawing.Pen(Color.Black, 3.0F)
        Dim penW As New System.Drawing.Pen(Color.Black, 1.0F)

        gg.DrawRectangle(penB, 10, 10, 480, 400)

        ' h from 0 to 12 gives 13 vertical lines, from x=10 to x=490.
        For h = 0 To 12
            gg.DrawLine(penW, 10 + h * 40, 10, 10 + h * 40, 410)
        Next h
        For v = 0 To 10
            gg.DrawLine(penW, 10, 10 + v * 40, 490, 10 + v * 40)
        Next v

        gg.DrawLine(penB, 250, 10, 250, 410)
        gg.DrawLine(penB, 10, 210, 490, 210)

        ' Hour labels run from -6 to +6. Positive values get an explicit '+', while negative
        ' values already carry '-' from ToString.
        For h = 0 To 12
            If h - 6 > 0 Then
                ss = "+" + (h - 6).ToString()
            Else
                ss = (h - 6).ToString()
            End If
            gg.DrawString(ss, font, Brushes.Black, h * 40 + 2, 210)
        Next h
        ' Speed labels are (5-v)*10. v=0 gives +50 at the top and v=10 gives -50 at the bottom.
        For v = 0 To 10
            If 5 - v > 0 Then
                ss = "+" + ((5 - v) * 10).ToString()
            Else
                ss = ((5 - v) * 10).ToString()
            End If
            ' The zero label is left blank on the vertical scale.
            If 5 - v = 0 Then
                ss = ""
            End If
            gg.DrawString(ss, font, Brushes.Black, 226, 40 * v - 4)
        Next v
        ' Everything made here is disposed, unlike the form-level gg, which stays in use between
        ' calls.
        gg.Dispose()
        font.Dispose()
        penB.Dispose()
        penW.Dispose()
    End Sub
    ''' <summary>
    ''' Shows ss one character longer per pass, pausing ti*10 ms each time. At ti=3 a 12-character
    ''' line takes about 360 ms. An empty ss leaves the label as it was.
    ''' </summary>
    Private Sub hyouji(ByVal ss As String, ByVal lab As Label)
        Dim i As Integer

        For i = 1 To ss.Length
            lab.Text = Microsoft.VisualBasic.Strings.Left(ss, i)
            Wait(ti * 10)
        Next i
    End Sub

    ''' <summary>
    ''' Empties every explanation label and sets starting text colors. Label10 starts in fuchsia,
    ''' and Label6 in purple for headings.
    ''' </summary>
    Private Sub Form18_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label13.Text = ""
        Label14.Text = ""
        Label15.Text = ""

        Label6.ForeColor = Color.Purple
        Label7.ForeColor = Color.Black
        Label8.ForeColor = Color.Black
        Label9.ForeColor = Color.Black
        Label10.ForeColor = Color.Fuchsia
        Label11.ForeColor = Color.Black


    End Sub

    ''' <summary>
    ''' Typed input is limited to digits and Backspace, so a minus sign cannot be typed. The
    ''' TryParse check in Button1_Click still covers other text in the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Label15 only gets its text at the end of a run. Clicking it opens Form19's default instance.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        Form19.Show()
    End Sub
End Class
