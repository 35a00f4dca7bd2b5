Imports System.IO

''' <summary>
''' Create/Preview Maze: shows the current maze in the cell colours Save As Image uses, and
''' writes it in the format Save writes to name.aum in Form1.intpath, the folder the editor
''' started in, where the menu and the game find mazes.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Form1 shows the same default instance each time, so the preview is drawn whenever the
    ''' dialog is shown, not only on its first load.
    ''' </summary>
    Private Sub Form4_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        ' Index is the cell code: 0 empty, 1 wall, 2 start, 3 finish and 4 time-up.
        Dim colours() As Brush = {Brushes.White, Brushes.Black, Brushes.Green, Brushes.Blue, Brushes.Purple}
        Dim bMap As New Bitmap(Form1.x2 * 20, Form1.y2 * 20)
        Dim g As Graphics = Graphics.FromImage(bMap)
        For x = 0 To Form1.x2
            For y = 0 To Form1.y2
                If Form1.grid(x, y) >= 0 And Form1.grid(x, y) <= 4 Then
                    g.FillRectangle(colours(Form1.grid(x, y)), x * 20, y * 20, 20, 20)
                End If
            Next
        Next
        g.Dispose()
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = bMap
        PictureBox1.Size = bMap.Size
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text.Trim() = "" Then
            MsgBox("Please enter a name for the maze")
            Return
        End If
        ' Width, height, then the cell codes one per line with x in the outer loop, as Save writes
        ' and Open reads.
        Dim sw As New StreamWriter(Path.Combine(Form1.intpath, TextBox1.Text.Trim() & ".aum"))
        sw.WriteLine(Form1.x2)
        sw.WriteLine(Form1.y2)
        For i = 0 To Form1.x2
            For j = 0 To Form1.y2
                sw.WriteLine(Form1.grid(i, j))
            Next
        Next
        sw.Close()
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
