Imports System.IO

''' <summary>
''' Remove Mazes: lists the maze files (*.aum) in the program folder, the working folder that
''' the editor's Create/Preview Maze writes them to, and deletes the chosen one.
''' </summary>
Public Class deletemaze

    Private Sub deletemaze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListMazes()
    End Sub

    Private Sub ListMazes()
        ListBox1.Items.Clear()
        For Each maze As String In Directory.GetFiles(Directory.GetCurrentDirectory, "*.aum")
            ListBox1.Items.Add(Path.GetFileName(maze))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Please choose a maze to delete")
            Return
        End If
        If MsgBox("Delete the maze " & ListBox1.SelectedItem & "?", MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.Yes Then
            File.Delete(ListBox1.SelectedItem)
            ListMazes()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
