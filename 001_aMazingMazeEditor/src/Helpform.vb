''' <summary>
''' Help > Help: tells how to use the tools and the File and Maze menus.
''' </summary>
Public Class Helpform

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub
End Class
