''' <summary>
''' What the lessons Form16, Form19, Form28 and Form29 share: Wait on timeGetTime and typing text into a label.
''' </summary>
Public Class Lesson
    Inherits Form
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    ' The delay from the 遅延 box, in ms a character.
    Public ti As Integer

    Public Sub Wait(ByVal waittime As Long)
        Dim start As Long = timeGetTime()
        While timeGetTime() - start < waittime
            Application.DoEvents()
        End While
    End Sub

    ' Adds ss to lab's text one character at a time.
    Public Sub hyouji(ByVal ss As String, ByVal lab As Label)
        For Each c As Char In ss
            lab.Text &= c
            Wait(ti)
        Next
    End Sub
End Class
