' Plays a fade-in of the picture in PictureBox2 and then reports a score. Clicking Button1 runs
' jikou, which stretches that picture to PictureBox1's size and redraws it 200 times through a
' ColorMatrix of rising brightness, using Wait between frames. It then writes the percentage from
' Form71.Label10 and a matching remark over the last frame. A Yes/No prompt either blanks Form72's
' picture and resets Form71.monsu, or closes Form71.
Option Explicit On

Imports System.Drawing.Imaging

Public Class Form127

    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    ''' <summary>
    ''' Busy-waits waittime milliseconds by polling the multimedia timer, calling DoEvents each pass
    ''' so the form keeps painting and handling input.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long)
        Dim loopSt As Long

        loopSt = timeGetTime
        Do While timeGetTime - loopSt < waittime
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' jikou sizes its bitmaps from PictureBox1 only when it starts, so a resize during a run
    ''' doesn't change them.
    ''' </summary>
    Private Sub Form127_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        PictureBox1.Width = Me.Width
        PictureBox1.Height = Me.Height
    End Sub

    Sub jikou()
        Dim MAbmp As Bitmap
        Dim MAgr As Graphics
        Dim g2bmp As Bitmap
        Dim g2gr As Graphics
        Dim cm As New System.Drawing.Imaging.ColorMatrix()
        Dim r As Rectangle
        Dim ia As New System.Drawing.Imaging.ImageAttributes()
        Dim i, answer As Integer
        Dim message As String
        Dim wfont As New Font("ＭＳ　Ｐゴシック", 12)
        Dim result As String

        MAbmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)

        'MAgrの定義
        MAgr = Graphics.FromImage(MAbmp)

        'g2bmpの定義
        g2bmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)

        'g2grの定義
        g2gr = Graphics.FromImage(g2bmp)

        'g2grにイメージ描画
        g2gr.DrawImage(PictureBox2.Image, 0, 0, PictureBox1.Width, PictureBox1.Height)

        '矩形を指定
        '(このRectangleオブジェクトは描画先の範囲を指定します。
        r = New Rectangle(0, 0, g2bmp.Width, g2bmp.Height)

        ''徐々に明るくする

        For i = 1 To 200
            ' Red, green and blue are scaled by i/100, from 0.01 to 2.0. At i = 50 the picture is
            ' at half brightness, at i = 100 it shows its own colours, and beyond that it is
            ' brightened. At 100 ms a step the fade takes about 20 seconds.
            cm.Matrix00 = i / 100.0!
            cm.Matrix11 = i / 100.0!
            cm.Matrix22 = i / 100.0!
            cm.Matrix33 = 1.0!
            cm.Matrix44 = 1.0!
            '  'ColorMatrixを設定する
            ia.SetColorMatrix(cm)

            ''ColorMatrixを使用して描画
            MAgr.DrawImage(g2bmp, r, 0, 0, g2bmp.Width, g2bmp.Height, GraphicsUnit.Pixel, ia)

            PictureBox1.Image = MAbmp
            Wait(100)

        Next i
        g2bmp.Dispose()
        g2gr.Dispose()

        ' Label10 must hold a number; other text makes CInt throw, and a fraction is rounded.
        answer = CInt(Form71.Label10.Text)
        result = "問題数100で正答率" & answer & "％です。"

        ' Only scores of 80 and up get a remark; for example, 85 takes the 80–89 branch, and lower
        ' scores draw an empty string.
        If answer = 100 Then
            message = "とっても素晴らしい！よく出来ました！"
        ElseIf answer >= 90 And answer < 100 Then
            message = "あともう一歩ミスに注意しましょう。"
        ElseIf answer >= 80 And answer < 90 Then
            message = "ミス注意！あと少しの努力で成績アップ！"
        Else
            message = ""

        End If

        ' Result and remark go 20 pixels apart onto the final, brightest frame.
        MAgr.DrawString(result, wfont, Brushes.BlueViolet, 20, 40)

        MAgr.DrawString(message, wfont, Brushes.Red, 20, 60)

        PictureBox1.Image = MAbmp

        MAgr.Dispose()
        wfont.Dispose()
        ia.Dispose()
        Dim ret As DialogResult = MessageBox.Show(
                    "・続ける時は，「はい」を" & ControlChars.Lf &
            "　ただし，記録は消去されます。" & ControlChars.Lf & ControlChars.Lf &
            "・終了するときは「いいえ」を" & ControlChars.Lf &
            "　ただし，関係のフォームは全てクローズされます。",
                    "",
                     MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If ret = DialogResult.Yes Then
            Form72.Show()
            Dim MAbmp5 As Bitmap
            Dim MAgr5 As Graphics
            MAbmp5 = New Bitmap(Form72.PictureBox1.Width, Form72.PictureBox1.Height)
            MAgr5 = Graphics.FromImage(MAbmp5)
            MAgr5.FillRectangle(Brushes.White, 0, 0, Form72.PictureBox1.Width, Form72.PictureBox1.Height)
            Form72.PictureBox1.Image = MAbmp5

            MAgr5.Dispose()
            Form71.monsu = 1
            Return
        ElseIf ret = DialogResult.No Then
            Form71.Close()
        Else
            Return
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The button stays disabled because DoEvents in Wait would otherwise let a second click
        ' start jikou again.
        Button1.Enabled = False
        jikou()
        Button1.Enabled = True
    End Sub
End Class
