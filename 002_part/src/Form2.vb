''' <summary>
''' 操作説明: how the menu, the drills and the lessons are operated, as plain text in labels.
''' </summary>
Public Class Form2
End Class
