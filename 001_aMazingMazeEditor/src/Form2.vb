''' <summary>
''' The maze size dialog shown by Form1 at start and by File > New. It hands the size back in
''' Form1.x2 and Form1.y2; from 1 to 150, the grid's upper bound that Open also enforces.
''' </summary>
Public Class Form2

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.x2 = NumericUpDown1.Value
        Form1.y2 = NumericUpDown2.Value
        Close()
    End Sub

    ''' <summary>
    ''' Cancel stores 0 in both, so Form1 leaves the canvas hidden.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.x2 = 0
        Form1.y2 = 0
        Close()
    End Sub
End Class
