Imports aMazing_Menu

''' <summary>
''' The menu's jobs, through its own buttons, in the program folder that the tests run in: it
''' holds aMazingMenu.exe, mazeeditor.exe, maze.exe and help.html as the build lays them out.
''' </summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh menu is shown for each test.
    ''' </summary>
    Private ReadOnly menu As Form1

    Public Sub New()
        ' A WinForms context on the test thread would run the next test inside this one's dialogs.
        WindowsFormsSynchronizationContext.AutoInstall = False
        ' The menu and the game find mazes, options.txt and the programs through the working
        ' folder, so it must be the folder that holds the build.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        ' a.aum is 1 by 1 (four cells) and b.aum is 3 by 2 (twelve cells), both in the editor's
        ' save format.
        File.WriteAllLines("a.aum", {"1", "1", "0", "0", "0", "0"})
        File.WriteAllLines("b.aum", {"3", "2", "0", "0", "0", "0", "1", "0", "0", "4", "0", "0", "0", "0"})
        menu = New Form1
        menu.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        menu.Dispose()
        ' Removes every maze and the options file, so each test starts with only a.aum and b.aum.
        For Each name In Directory.GetFiles(".", "*.aum").Concat({"options.txt"})
            File.Delete(name)
        Next
    End Sub

    <Fact>
    Public Sub Start_RunsTheGameOnTheMazeChosenInOptionsAndQuits()
        ' Options writes b.aum to options.txt, and the game started by the child process reads
        ' that file from the same folder.
        Answer(Sub(d)
                   CType(d, Form2).ListBox1.SelectedItem = "b.aum"
                   CType(d, Form2).Button1.PerformClick()
               End Sub)
        menu.OP.PerformClick()

        Assert.Equal("Playing maze b.aum, 3 x 2 cells.", RunChild("maze3d").StandardOutput.ReadToEnd().Trim())
    End Sub

    <Fact>
    Public Sub MazeEditor_StartsTheEditorAndQuits()
        RunChild("MazeE")
        ' The editor runs in a process of its own, found by its command line under /proc, and is
        ' killed so it does not outlive the test.
        Dim editor As Process = Process.GetProcesses().FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("mazeeditor.exe"))
        Assert.NotNull(editor)
        editor.Kill()
    End Sub

    <Fact>
    Public Sub RemoveMazes_DeletesTheChosenMazeOnlyAfterAYes()
        menu.Button2.PerformClick()
        ' Remove Mazes opens without being modal, so it is looked up among the open forms.
        Dim remover As deletemaze = Application.OpenForms.OfType(Of deletemaze)().Single()
        Assert.Equal({"a.aum", "b.aum"}, remover.ListBox1.Items.Cast(Of String)())

        Dim seen As New List(Of String)
        ' With nothing selected, Delete only shows a message.
        Answer(Noted(seen))
        remover.Button1.PerformClick()
        Assert.Equal({"MessageBoxForm"}, seen)

        remover.ListBox1.SelectedItem = "a.aum"
        ' No keeps the file, and Yes deletes it and lists the mazes again.
        Answer(Reply(DialogResult.No))
        remover.Button1.PerformClick()
        Assert.True(File.Exists("a.aum"))
        Answer(Reply(DialogResult.Yes))
        remover.Button1.PerformClick()
        Assert.False(File.Exists("a.aum"))
        Assert.Equal({"b.aum"}, remover.ListBox1.Items.Cast(Of String)())

        remover.Button2.PerformClick()
        Assert.True(remover.IsDisposed)
    End Sub

    <Fact>
    Public Sub Options_SavesTheChosenMaze_ShowsItAgain_AndCancelKeepsIt()
        Dim seen As New List(Of String)
        ' OK with nothing selected shows a message and keeps the dialog open for the third answer.
        Answer(Sub(d) CType(d, Form2).Button1.PerformClick(),
               Noted(seen),
               Sub(d)
                   CType(d, Form2).ListBox1.SelectedItem = "b.aum"
                   CType(d, Form2).Button1.PerformClick()
               End Sub)
        menu.OP.PerformClick()
        Assert.Equal({"MessageBoxForm"}, seen)
        Assert.Equal({"b.aum"}, File.ReadAllLines("options.txt"))

        Dim shown As Object = Nothing
        ' Reopening Options shows the saved choice selected, and Cancel leaves options.txt as it
        ' was.
        Answer(Sub(d)
                   shown = CType(d, Form2).ListBox1.SelectedItem
                   CType(d, Form2).ListBox1.SelectedItem = "a.aum"
                   CType(d, Form2).Button2.PerformClick()
               End Sub)
        menu.OP.PerformClick()
        Assert.Equal("b.aum", shown)
        Assert.Equal({"b.aum"}, File.ReadAllLines("options.txt"))
    End Sub

    <Fact>
    Public Sub Help_PageShipsBesideTheMenuAndTellsOfEachButton()
        Dim page As String = File.ReadAllText("help.html")
        ' Every button in the group must be described in the help page.
        For Each button As Control In menu.GroupBox1.Controls
            Assert.Contains(button.Text, page)
        Next
    End Sub

    <Fact>
    Public Sub Quit_Ends()
        ' EX ends the menu's process, so it runs in a child process.
        RunChild("EX")
    End Sub
End Class
