' Plays a result screen: clicking the button fades PictureBox2's picture in from black, then
' writes the score from Form51.Label10 and a remark over it. A Yes/No prompt then either shows
' Form52 with a blank white picture and sets Form51.monsu to 1, or closes Form51. Wait pumps
' messages during the fade, so Button1_Click disables the button to block a second run.
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Public Class Form125
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger
    Private Sub Wait(ByVal waittime As Long)
        Dim StartTime As Long = timeGetTime()

        ' Busy-waits waittime milliseconds on the multimedia timer, calling DoEvents so each frame
        ' repaints.
        Do While timeGetTime() - StartTime < waittime
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub


    Private Sub Form125_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' PictureBox1 follows the form's outer size, which sets the bitmap size jikou uses.
        PictureBox1.Width = Width
        PictureBox1.Height = Height
    End Sub

    Public Sub jikou()
        Dim bmpA As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim gA As Graphics = Graphics.FromImage(bmpA)
        Dim bmpB As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim gB As Graphics = Graphics.FromImage(bmpB)

        gB.DrawImage(PictureBox2.Image, 0, 0, PictureBox1.Width, PictureBox1.Height)
        Dim cm As ColorMatrix = New ColorMatrix()
        Dim srcRect As Rectangle = New Rectangle(0, 0, bmpB.Width, bmpB.Height)
        Dim ia As ImageAttributes = New ImageAttributes()
        Dim i As Integer

        ' Each pass scales red, green and blue by i/100 with alpha kept at 1, e.g. i = 25 draws a
        ' quarter-bright frame; 100 passes of 100 ms give about a ten-second fade.
        For i = 1 To 100
            cm.Matrix00 = CSng(i / 100)
            cm.Matrix11 = CSng(i / 100)
            cm.Matrix22 = CSng(i / 100)
            cm.Matrix33 = 1
            cm.Matrix44 = 1

            ia.SetColorMatrix(cm)

            gA.DrawImage(bmpB, srcRect, 0, 0, bmpB.Width, bmpB.Height, GraphicsUnit.Pixel, ia)
            PictureBox1.Image = bmpA
            Wait(100)
        Next

        ' bmpB is no longer needed once the fade ends; gA stays open for the text overlay.
        bmpB.Dispose()
        gB.Dispose()
        Dim tadasii As Integer
        Dim hiduke As String
        Dim comment As String
        Dim f3 As New Font("ＭＳ　Ｐゴシック", 12)
        comment = ""
        ' Label10 must hold a number, or CInt throws; a fraction is rounded.
        tadasii = CInt(Form51.Label10.Text)
        hiduke = "問題数100で正答率" & tadasii & "％です。"
        ' Scores below 80 get no remark; comment stays empty and only the score line shows.
        If tadasii = 100 Then comment = "とっても素晴らしい！よく出来ました！"
        If tadasii >= 90 And tadasii < 100 Then comment = "あともう一歩ミスに注意しましょう。"
        If tadasii >= 80 And tadasii < 90 Then comment = "ミス注意！あと少しの努力で成績アップ！"
        gA.DrawString(hiduke, f3, System.Drawing.Brushes.BlueViolet, 20, 40)
        gA.DrawString(comment, f3, System.Drawing.Brushes.Red, 20, 60)
        PictureBox1.Image = bmpA
        gA.Dispose()
        f3.Dispose()
        ia.Dispose()
        Dim myResult As DialogResult
        myResult = MessageBox.Show("・続ける時は，「はい」を" & Chr(10) & "　ただし，記録は消去されます。" + Chr(10) + Chr(10) +
            "・終了するときは「いいえ」を" & Chr(10) & "　ただし，関係のフォームは全てクローズされます。", "", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
        ' Yes shows Form52 with its picture reset to white; No closes Form51.
        If myResult = vbYes Then
            Form52.Show()
            Dim M As Bitmap
            M = New Bitmap(Form52.PictureBox1.Width, Form52.PictureBox1.Height)
            Dim g As Graphics
            g = Graphics.FromImage(M)

            g.FillRectangle(Brushes.White, 0, 0, Form52.PictureBox1.Width, Form52.PictureBox1.Height)
            Form52.PictureBox1.Image = M
            g.Dispose()
            Form51.monsu = 1

        ElseIf myResult = vbNo Then
            Form51.Close()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        jikou()
        Button1.Enabled = True
    End Sub
End Class
