''' <summary>
''' Entry point of the test assembly when a test runs it as a child process: it clicks the
''' button or menu item named by args(0), one of those that End the program at once, then runs
''' the window as the program does, so the process stays if the click did not end it.
''' </summary>
Module Child
    Sub Main(ByVal args As String())
        If args(0) = "Exit" Then
            Dim editor As New aMazing_Maze_Editor.Form1
            editor.ExitToolStripMenuItem.PerformClick()
            Application.Run(editor)
        Else
            Dim menu As New aMazing_Menu.Form1
            menu.Show()
            CType(menu.GroupBox1.Controls(args(0)), Button).PerformClick()
            Application.Run(menu)
        End If
    End Sub
End Module
