Imports System.IO
Imports System.Reflection

Public Class MenuTests
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Protected On... methods are called through reflection to raise mouse events without
        ' moving a real pointer.
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Sub PreviewFollowsPointer(button As Button, preview As Form, text As String)
        ' The move event has no buttons pressed and sits at (1, 1) on the button.
        Raise(button, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
        Assert.True(preview.Visible)
        Assert.Equal(text, preview.Text)
        ' Both preview forms are cast to Form101 to read Label1, so Form107 and Form3 must both be
        ' castable to it.
        Assert.Equal(text, CType(preview, 乗法除法.Form101).Label1.Text)
        ' The preview must not overlap the menu form.
        Assert.False(preview.Bounds.IntersectsWith(乗法除法.My.MyProject.Forms.Form1.Bounds))
        Raise(button, "OnMouseLeave", EventArgs.Empty)
        Assert.False(preview.Visible)
        preview.Close()
    End Sub

    <Fact>
    Public Sub DrillButtonShowsItsHeadingWhilePointed()
        Ui.Run(Sub()
                   Dim m = 乗法除法.My.MyProject.Forms.Form1
                   m.Show()
                   PreviewFollowsPointer(m.Button15, 乗法除法.My.MyProject.Forms.Form107, "累乗")
                   m.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramButtonShowsItsNameWhilePointed()
        Ui.Run(Sub()
                   Dim m = 乗法除法.My.MyProject.Forms.Form1
                   m.Show()
                   PreviewFollowsPointer(m.Button16, 乗法除法.My.MyProject.Forms.Form3, "素数")
                   m.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpButtonOpensOperatingGuide()
        Ui.Run(Sub()
                   Dim m = 乗法除法.My.MyProject.Forms.Form1
                   m.Show()
                   m.Button18.PerformClick()
                   Dim f = 乗法除法.My.MyProject.Forms.Form2
                   Assert.True(f.Visible)
                   Assert.Equal("操作説明", f.Text)
                   Assert.Contains("答え合わせ", f.Label2.Text)
                   f.Close()
                   m.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PrimeButtonStartsThePrimeProgram()
        Dim dir = Environment.CurrentDirectory
        ' The working directory is pointed at another build folder, relative to the test binaries,
        ' so that the relative data/素数.exe resolves; Finally puts it back even when an assertion
        ' fails.
        Environment.CurrentDirectory = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../002_part/src/bin/Debug/net48")
        Try
            Ui.Run(Sub()
                       Dim m = 乗法除法.My.MyProject.Forms.Form1
                       m.Show()
                       m.Button16.PerformClick()
                       m.Close()
                   End Sub)
            ' The one-second wait gives the started process time to show up in /proc.
            Threading.Thread.Sleep(1000)
            Dim exe = Path.GetFullPath("data/素数.exe")
            ' Each /proc entry's cmdline is searched for the full exe path, so the test needs a
            ' /proc file system; Single throws unless exactly one process matches.
            Dim started = Directory.GetDirectories("/proc").Single(Function(d) File.Exists(d + "/cmdline") AndAlso File.ReadAllText(d + "/cmdline").Contains(exe))
            Process.GetProcessById(CInt(Path.GetFileName(started))).Kill()
        Finally
            Environment.CurrentDirectory = dir
        End Try
    End Sub

    <Fact>
    Public Sub MissingProgramShowsMessage()
        Ui.Run(Sub()
                   Dim m = 乗法除法.My.MyProject.Forms.Form1
                   m.Show()
                   Dim shown = Ui.AnswerNextMessage(DialogResult.OK)
                   m.Button17.PerformClick()
                   ' The expected message quotes the full path of ./data/グラフ.exe resolved against
                   ' the current directory.
                   Assert.Equal("'" + Path.GetFullPath("./data/グラフ.exe") + "'は存在しません。", shown())
                   m.Close()
               End Sub)
    End Sub
End Class
