' Acts as a launcher menu: buttons start another program, open a page or help file through the
' shell, or show another form. Program and site launches end this application at once, while
' options, help and delete keep the menu open.
Imports System.ComponentModel
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub mazeExchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub maze3d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maze3d.Click
        ' End exits right after starting the program, so the menu never stays open beside it.
        Process.Start("maze.exe")
        End
    End Sub

    Private Sub EX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EX.Click
        End
    End Sub

    Private Sub OP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OP.Click
        Dim x As Form2 = New Form2
        ' ShowDialog is modal, so the menu stays blocked until Form2 closes.
        x.ShowDialog()
    End Sub

    Private Sub mazeExchange_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mazeExchange.Click
        Process.Start("http://www.mazesite.example/mazeexchange")
        End
    End Sub

    Private Sub MazeE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MazeE.Click
        Process.Start("mazeeditor.exe")
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Process.Start("help.html")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shown modelessly through the default form instance, so the menu stays usable.
        deletemaze.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
