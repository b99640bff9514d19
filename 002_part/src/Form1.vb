''' <summary>
''' Serves as a menu window: each Click handler opens another form through its Visual Basic default
''' instance, and most buttons also show a hover form while the pointer moves over them and hide it
''' on MouseLeave. Button16 and Button17 instead launch external executables from a data folder
''' under the working directory, and each has its own hover form (Form3, Form4). Every hover pairing
''' needs a MouseMove handler and a MouseLeave handler that name the same form, so adding or
''' renaming a button means adding both handlers. The class keeps no fields; all shared state lives
''' in the default form instances.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Show on a default instance reuses the same form object, so clicking again does not open
        ' a second copy; the same pattern repeats for each button through Button15.
        Form11.Show()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form16.Show()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form17.Show()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form18.Show()
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form21.Show()
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Form19.Show()
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form29.Show()
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Form28.Show()
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Form27.Show()
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form25.Show()
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Form31.Show()
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Form41.Show()
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Form51.Show()
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Form61.Show()
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Form71.Show()
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves over the button, so Show is called many
    ''' times, but each call targets the same default instance rather than creating a new window.
    ''' </summary>
    Private Sub Button1_MouseMove(sender As Object, e As MouseEventArgs) Handles Button1.MouseMove
        Form101.Show()
    End Sub
    Private Sub Button5_MouseMove(sender As Object, e As MouseEventArgs) Handles Button5.MouseMove
        Form102.Show()
    End Sub
    Private Sub Button11_MouseMove(sender As Object, e As MouseEventArgs) Handles Button11.MouseMove
        Form103.Show()
    End Sub
    Private Sub Button12_MouseMove(sender As Object, e As MouseEventArgs) Handles Button12.MouseMove
        Form104.Show()
    End Sub
    Private Sub Button13_MouseMove(sender As Object, e As MouseEventArgs) Handles Button13.MouseMove
        Form105.Show()
    End Sub
    Private Sub Button14_MouseMove(sender As Object, e As MouseEventArgs) Handles Button14.MouseMove
        Form106.Show()
    End Sub
    Private Sub Button15_MouseMove(sender As Object, e As MouseEventArgs) Handles Button15.MouseMove
        Form107.Show()
    End Sub

    ''' <summary>
    ''' Hide rather than Close keeps the hover form's instance, so the next MouseMove can show it
    ''' again; if a leave handler is removed, its hover form stays on screen after the pointer moves
    ''' away.
    ''' </summary>
    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        Form101.Hide()
    End Sub
    Private Sub Button5_MouseLeave(sender As Object, e As EventArgs) Handles Button5.MouseLeave
        Form102.Hide()
    End Sub
    Private Sub Button11_MouseLeave(sender As Object, e As EventArgs) Handles Button11.MouseLeave
        Form103.Hide()
    End Sub
    Private Sub Button12_MouseLeave(sender As Object, e As EventArgs) Handles Button12.MouseLeave
        Form104.Hide()
    End Sub
    Private Sub Button13_MouseLeave(sender As Object, e As EventArgs) Handles Button13.MouseLeave
        Form105.Hide()
    End Sub
    Private Sub Button14_MouseLeave(sender As Object, e As EventArgs) Handles Button14.MouseLeave
        Form106.Hide()
    End Sub
    Private Sub Button15_MouseLeave(sender As Object, e As EventArgs) Handles Button15.MouseLeave
        Form107.Hide()
    End Sub

    ''' <summary>
    ''' Buttons 2–4 and 6–10 use a second series of hover forms, Form111 through Form118, with the
    ''' same show-on-move and hide-on-leave pairing.
    ''' </summary>
    Private Sub Button2_MouseMove(sender As Object, e As MouseEventArgs) Handles Button2.MouseMove
        Form111.Show()
    End Sub
    Private Sub Button3_MouseMove(sender As Object, e As MouseEventArgs) Handles Button3.MouseMove
        Form112.Show()
    End Sub
    Private Sub Button4_MouseMove(sender As Object, e As MouseEventArgs) Handles Button4.MouseMove
        Form113.Show()
    End Sub
    Private Sub Button6_MouseMove(sender As Object, e As MouseEventArgs) Handles Button6.MouseMove
        Form114.Show()
    End Sub
    Private Sub Button7_MouseMove(sender As Object, e As MouseEventArgs) Handles Button7.MouseMove
        Form115.Show()
    End Sub
    Private Sub Button8_MouseMove(sender As Object, e As MouseEventArgs) Handles Button8.MouseMove
        Form116.Show()
    End Sub
    Private Sub Button10_MouseMove(sender As Object, e As MouseEventArgs) Handles Button10.MouseMove
        Form117.Show()
    End Sub
    Private Sub Button9_MouseMove(sender As Object, e As MouseEventArgs) Handles Button9.MouseMove
        Form118.Show()
    End Sub
    ''' <summary>
    ''' Each leave handler here must hide the same form that its MouseMove counterpart above shows.
    ''' </summary>
    Private Sub Button2_MouseLeave(sender As Object, e As EventArgs) Handles Button2.MouseLeave
        Form111.Hide()
    End Sub
    Private Sub Button3_MouseLeave(sender As Object, e As EventArgs) Handles Button3.MouseLeave
        Form112.Hide()
    End Sub
    Private Sub Button4_MouseLeave(sender As Object, e As EventArgs) Handles Button4.MouseLeave
        Form113.Hide()
    End Sub
    Private Sub Button6_MouseLeave(sender As Object, e As EventArgs) Handles Button6.MouseLeave
        Form114.Hide()
    End Sub
    Private Sub Button7_MouseLeave(sender As Object, e As EventArgs) Handles Button7.MouseLeave
        Form115.Hide()
    End Sub
    Private Sub Button8_MouseLeave(sender As Object, e As EventArgs) Handles Button8.MouseLeave
        Form116.Hide()
    End Sub
    Private Sub Button10_MouseLeave(sender As Object, e As EventArgs) Handles Button10.MouseLeave
        Form117.Hide()
    End Sub
    Private Sub Button9_MouseLeave(sender As Object, e As EventArgs) Handles Button9.MouseLeave
        Form118.Hide()
    End Sub


    ''' <summary>
    ''' Button18 has no hover form; it only opens Form2.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Form2.Show()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' GetFullPath resolves the relative path against the process's current working directory,
        ' which is not necessarily the executable's folder; with a working directory of C:\app it
        ' gives C:\app\data\, and the trailing separator lets the file name be appended by plain
        ' string concatenation.
        Dim filePath As String = System.IO.Path.GetFullPath("./data/")

        Dim targetExe = filePath + "素数.exe"
        ' Checking for the file first turns a missing executable into a message naming the full
        ' path that was searched, instead of an exception from Process.Start.
        If System.IO.File.Exists(targetExe) Then
            'EXEファイルを起動
            System.Diagnostics.Process.Start(targetExe)
        Else
            '失敗
            MessageBox.Show("'" + targetExe + "'は存在しません。")
        End If
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Same launch pattern as Button16, with only the executable name differing; if the data
        ' folder moves, both handlers must be changed together.
        Dim filePath As String = System.IO.Path.GetFullPath("./data/")

        Dim targetExe = filePath + "グラフ.exe"
        If System.IO.File.Exists(targetExe) Then
            'EXEファイルを起動
            System.Diagnostics.Process.Start(targetExe)
        Else
            '失敗
            MessageBox.Show("'" + targetExe + "'は存在しません。")
        End If
    End Sub

    ''' <summary>
    ''' Form3 and Form4 are the hover forms for the two launcher buttons, shown and hidden with the
    ''' same pairing as the menu buttons.
    ''' </summary>
    Private Sub Button16_MouseLeave(sender As Object, e As EventArgs) Handles Button16.MouseLeave
        Form3.Hide()
    End Sub
    Private Sub Button16_MouseMove(sender As Object, e As MouseEventArgs) Handles Button16.MouseMove
        Form3.Show()
    End Sub

    Private Sub Button17_MouseLeave(sender As Object, e As EventArgs) Handles Button17.MouseLeave
        Form4.Hide()
    End Sub
    Private Sub Button17_MouseMove(sender As Object, e As MouseEventArgs) Handles Button17.MouseMove
        Form4.Show()
    End Sub
End Class
