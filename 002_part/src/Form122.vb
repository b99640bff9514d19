''' <summary>
''' Fades PictureBox2's image in on PictureBox1, then writes Form21's percentage and a score-band
''' message onto it and asks whether to go on. Yes shows Form22 with a white picture and resets
''' Form21.monsu to 1, while No closes Form21. Wait pumps events between the 100 fade steps, so
''' Button1_Click disables the button for the whole run.
''' </summary>
Public Class Form122

    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    Public Sub New()

        ' この呼び出しは(デザイナーで)必要です。
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Spins for waittime milliseconds, calling DoEvents so each fade step is painted; other
    ''' events run meanwhile.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long)
        Dim start As Long = timeGetTime()
        Do While timeGetTime() - start < waittime
            Application.DoEvents()
        Loop
    End Sub
    Private Sub Form122_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' jikou reads this size once at its start, so resizing the form mid-fade leaves its
        ' bitmaps unchanged.
        PictureBox1.Width = Me.Width
        PictureBox1.Height = Me.Height
    End Sub
    Public Sub jikou()
        Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim bmp2 As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim gr2 As Graphics = Graphics.FromImage(bmp2)
        ' bmp2 is PictureBox2's image stretched to PictureBox1's size, and it is the fixed source
        ' of every fade step.
        gr2.DrawImage(PictureBox2.Image, 0, 0, PictureBox1.Width, PictureBox1.Height)
        Dim cm As New System.Drawing.Imaging.ColorMatrix
        Dim rct As New Rectangle(0, 0, bmp2.Width, bmp2.Height)
        Dim ia As New System.Drawing.Imaging.ImageAttributes
        ' Step i scales red, green and blue by i/100 with alpha kept at 1, so i = 50 halves each
        ' channel; 100 steps of 100 ms take about 10 seconds.
        For i As Integer = 1 To 100
            cm.Matrix00 = i / 100
            cm.Matrix11 = i / 100
            cm.Matrix22 = i / 100
            cm.Matrix33 = 1
            cm.Matrix44 = 1
            ia.SetColorMatrix(cm)
            gr.DrawImage(bmp2, rct, 0, 0, bmp2.Width, bmp2.Height, GraphicsUnit.Pixel, ia)
            PictureBox1.Image = bmp
            Wait(100)
        Next
        bmp2.Dispose()
        gr2.Dispose()
        Dim maru As Integer
        Dim MOJI1 As String
        Dim MOJI2 As String
        Dim moji As New Font("ＭＳ　Ｐゴシック", 12)
        MOJI2 = ""
        ' The label text is converted to Integer here, and text that is not a number throws.
        maru = Form21.Label10.Text
        MOJI1 = "問題数100で正答率" & maru & "％です。"
        If maru = 100 Then
            MOJI2 = "とっても素晴らしい！よく出来ました！"
        End If
        ' Scores under 80 match no band and leave MOJI2 empty; 85, for example, picks the third
        ' message.
        If maru >= 90 And maru < 100 Then
            MOJI2 = "あともう一歩ミスに注意しましょう。"
        End If
        If maru >= 80 And maru < 90 Then
            MOJI2 = "ミス注意！あと少しの努力で成績アップ！"
        End If
        gr.DrawString(MOJI1, moji, Brushes.BlueViolet, 20, 40)
        gr.DrawString(MOJI2, moji, Brushes.Red, 20, 60)
        PictureBox1.Image = bmp
        gr.Dispose()
        moji.Dispose()
        ia.Dispose()
        Dim dr As DialogResult = MessageBox.Show("・続ける時は，「はい」を" & vbLf & "　ただし，記録は消去されます。" & vbLf & vbLf & "・終了するときは「いいえ」を" & vbLf & "　ただし，関係のフォームは全てクローズされます。", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If dr = DialogResult.Yes Then
            Form22.Show()
            Dim bm As New Bitmap(Form22.PictureBox1.Width, Form22.PictureBox1.Height)
            Dim grp As Graphics = Graphics.FromImage(bm)
            grp.FillRectangle(Brushes.White, 0, 0, Form22.PictureBox1.Width, Form22.PictureBox1.Height)
            Form22.PictureBox1.Image = bm
            grp.Dispose()
            Form21.monsu = 1
        ElseIf dr = DialogResult.No Then
            Form21.Close()
        End If

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Without this, a click handled inside Wait's DoEvents would start a nested jikou.
        Button1.Enabled = False
        jikou()
        Button1.Enabled = True
    End Sub
End Class
