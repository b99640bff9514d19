' Stands in for the separate グラフ program, which is not part of this source: the menu's グラフ
' button starts ./data/グラフ.exe, and this stand-in only opens a window titled グラフ.
Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Form With {.Text = "グラフ"}
        End Sub
    End Class
End Namespace
