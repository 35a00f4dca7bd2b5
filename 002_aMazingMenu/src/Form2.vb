Imports System.IO

''' <summary>
''' Options: which maze the game plays. The game is started with no arguments and reads the
''' chosen file name from options.txt, one line, in the program folder (the working folder).
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each maze As String In Directory.GetFiles(Directory.GetCurrentDirectory, "*.aum")
            ListBox1.Items.Add(Path.GetFileName(maze))
        Next
        If File.Exists("options.txt") Then ListBox1.SelectedItem = File.ReadAllText("options.txt").Trim()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Please choose a maze")
            Return
        End If
        File.WriteAllText("options.txt", ListBox1.SelectedItem & vbCrLf)
        Close()
    End Sub
End Class
