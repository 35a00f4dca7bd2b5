Imports aMazing_Maze_Editor

''' <summary>
''' The maze editor's jobs, each through Form1's own menu items, buttons and mouse handlers.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own fresh temporary folder, because xUnit makes a new instance of the
    ''' class per test; Dispose deletes it together with every file the test wrote there.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' Holds the editor the test started last, so Dispose can close it even when an assertion fails
    ''' partway through.
    ''' </summary>
    Private editor As Form1

    Public Sub New()
        ' A WinForms context on the test thread would run the next test inside this one's dialogs.
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If editor IsNot Nothing Then editor.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub Start_AsksTheSizeAndShowsABlankGrid_OrNoGridOnCancel()
        ' A 10 by 8 cell maze at 20 pixels a cell gives a 200 by 160 canvas.
        editor = StartEditor(Size(10, 8))
        Assert.True(editor.picenable)
        Assert.Equal(New Size(200, 160), editor.PictureBox1.Image.Size)
        editor.Dispose()

        ' Cancel leaves the size at 0, so no canvas is enabled or shown.
        editor = StartEditor(Sub(d) CType(d, Form2).Button2.PerformClick())
        Assert.False(editor.picenable)
        Assert.False(editor.PictureBox1.Visible)
    End Sub

    <Fact>
    Public Sub New_AsksTheSizeAgainAndResetsGridToolAndPath()
        editor = StartEditor(Size(10, 8))
        ' Switches away from tool 0, so that the check after New can see the tool reset.
        editor.Button4.PerformClick()
        Form1.grid(1, 1) = 1
        editor.savedir = Path.Combine(dir, "old.aum")

        ' The size dialog is modal and PerformClick does not return until it closes, so its answer
        ' must be queued before the click.
        Answer(Size(5, 4))
        editor.NewToolStripMenuItem.PerformClick()

        ' 5 by 4 cells at 20 pixels each give 100 by 80.
        Assert.Equal(New Size(100, 80), editor.PictureBox1.Image.Size)
        Assert.Equal(0, Form1.grid(1, 1))
        Assert.Equal(0, editor.tool)
        Assert.Equal("", editor.savedir)
    End Sub

    <Fact>
    Public Sub Painting_FillsTheCellsUnderThePointerAlongADrag()
        editor = StartEditor(Size(10, 8))
        ' No tool was chosen, so tool 0 paints walls (code 1) in each cell the pointer crosses
        ' while the button is held.
        Drag(editor, New Point(2, 3), New Point(3, 3), New Point(3, 4))

        Assert.Equal(1, Form1.grid(2, 3))
        Assert.Equal(1, Form1.grid(3, 3))
        Assert.Equal(1, Form1.grid(3, 4))
        ' The drag never passed over (3, 2), so it stays empty.
        Assert.Equal(0, Form1.grid(3, 2))
        ' Pixel (50, 70) lies in cell (2, 3), since 50 / 20 = 2 and 70 / 20 = 3, and a wall is
        ' drawn black.
        Assert.Equal(Color.Black.ToArgb(), CType(editor.PictureBox1.Image, Bitmap).GetPixel(50, 70).ToArgb())
    End Sub

    <Fact>
    Public Sub Tools_PlaceOneStartOneFinishAndBoxesOnlyOnEmptyCells()
        editor = StartEditor(Size(10, 8))
        editor.Button3.PerformClick()
        Drag(editor, New Point(1, 1))
        ' A second start is ignored while one already exists, so (2, 2) stays 0.
        Drag(editor, New Point(2, 2))
        editor.Button4.PerformClick()
        Drag(editor, New Point(3, 3))
        Drag(editor, New Point(4, 4))
        editor.Button5.PerformClick()
        ' Boxes (code 4) fill (5, 5) and (6, 6), but (1, 1) keeps its start because boxes only go
        ' on empty cells.
        Drag(editor, New Point(5, 5), New Point(6, 6), New Point(1, 1))
        Assert.Equal({2, 0, 3, 0, 4, 4}, {Form1.grid(1, 1), Form1.grid(2, 2), Form1.grid(3, 3), Form1.grid(4, 4), Form1.grid(5, 5), Form1.grid(6, 6)})

        ' Button2 erases (1, 1), after which a start can be placed again at (2, 2).
        editor.Button2.PerformClick()
        Drag(editor, New Point(1, 1))
        editor.Button3.PerformClick()
        Drag(editor, New Point(2, 2))
        Assert.Equal({0, 2}, {Form1.grid(1, 1), Form1.grid(2, 2)})
    End Sub

    <Fact>
    Public Sub Save_AsksForAPathOnceAndSaveAs_AsksAgain()
        editor = StartEditor(Size(3, 2))
        Form1.grid(1, 1) = 1
        Dim first As String = Path.Combine(dir, "first.aum")
        ' Only one answer is queued, so the second Save must write to the same path without
        ' opening the dialog.
        Answer(Choose(editor.SaveFileDialog1, first))
        editor.SaveToolStripMenuItem.PerformClick()
        Form1.grid(2, 1) = 4
        editor.SaveToolStripMenuItem.PerformClick()
        ' Width, height, then the cells with x in the outer loop.
        Assert.Equal({"3", "2", "0", "0", "0", "0", "1", "0", "0", "4", "0", "0", "0", "0"}, File.ReadAllLines(first))

        Dim second As String = Path.Combine(dir, "second.aum")
        Answer(Choose(editor.SaveFileDialog1, second))
        ' Save As asks for a path even when one is known, then makes the new path the one Save
        ' uses.
        editor.SaveAsToolStripMenuItem.PerformClick()
        Assert.Equal(File.ReadAllLines(first), File.ReadAllLines(second))
        Assert.Equal(second, editor.savedir)
    End Sub

    <Fact>
    Public Sub Open_ReadsBackWhatSaveWrote_AndRejectsABadSize()
        editor = StartEditor(Size(3, 2))
        Form1.grid(1, 0) = 2
        ' (3, 2) is the last cell, because the grid runs from 0 to the size inclusive.
        Form1.grid(3, 2) = 4
        Dim saved As String = Path.Combine(dir, "maze.aum")
        ' Setting savedir directly lets Save write without a dialog.
        editor.savedir = saved
        editor.SaveToolStripMenuItem.PerformClick()
        Answer(Size(5, 5))
        editor.NewToolStripMenuItem.PerformClick()
        Dim other As String = Path.Combine(dir, "other.aum")
        ' New cleared savedir, so the 5 by 5 maze needs its own path.
        editor.savedir = other
        editor.SaveToolStripMenuItem.PerformClick()

        Answer(Choose(editor.OpenFileDialog1, saved))
        editor.OpenToolStripMenuItem.PerformClick()
        Assert.Equal({3, 2, 2, 4}, {Form1.x2, Form1.y2, Form1.grid(1, 0), Form1.grid(3, 2)})
        ' Pixel (30, 10) is in cell (1, 0), which holds the green start.
        Assert.Equal(Color.Green.ToArgb(), CType(editor.PictureBox1.Image, Bitmap).GetPixel(30, 10).ToArgb())
        ' Save after Open writes into the opened file and leaves the earlier one alone.
        Form1.grid(0, 0) = 1
        editor.SaveToolStripMenuItem.PerformClick()
        Assert.Equal("5", File.ReadAllLines(other)(0))
        Assert.Equal("1", File.ReadAllLines(saved)(2))

        Dim bad As String = Path.Combine(dir, "bad.aum")
        ' A width of 151 is past the 150 upper bound, so Open shows one message and keeps the
        ' current maze.
        File.WriteAllLines(bad, {"151", "2"})
        Dim seen As New List(Of String)
        Answer(Choose(editor.OpenFileDialog1, bad), Noted(seen))
        editor.OpenToolStripMenuItem.PerformClick()
        Assert.Equal({"MessageBoxForm"}, seen)
        Assert.Equal({3, 2, 2}, {Form1.x2, Form1.y2, Form1.grid(1, 0)})
    End Sub

    <Fact>
    Public Sub SaveAsImage_WritesTheCellColours()
        editor = StartEditor(Size(3, 2))
        Form1.grid(1, 0) = 1
        Form1.grid(2, 1) = 3
        Dim file As String = Path.Combine(dir, "maze.bmp")
        Answer(Choose(editor.SaveFileDialog2, file))
        editor.SaveAsImageToolStripMenuItem.PerformClick()

        Using image As New Bitmap(file)
            Assert.Equal(Imaging.ImageFormat.Bmp, image.RawFormat)
            ' 3 by 2 cells at 20 pixels give 60 by 40; (30, 10) is cell (1, 0), a black wall, and
            ' (50, 30) is cell (2, 1), the blue finish.
            Assert.Equal(New Size(60, 40), image.Size)
            Assert.Equal(Color.White.ToArgb(), image.GetPixel(10, 10).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), image.GetPixel(30, 10).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), image.GetPixel(50, 30).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAMaze_SavingAndGeneratingOnlyShowAMessage()
        editor = StartEditor(Sub(d) CType(d, Form2).Button2.PerformClick())
        Dim seen As New List(Of String)
        ' There is one Noted answer per menu item, since with no maze each item only shows a
        ' message.
        Answer(Noted(seen), Noted(seen), Noted(seen), Noted(seen))
        editor.SaveToolStripMenuItem.PerformClick()
        editor.SaveAsToolStripMenuItem.PerformClick()
        editor.SaveAsImageToolStripMenuItem.PerformClick()
        editor.CreateRandomMazeToolStripMenuItem.PerformClick()
        Assert.Equal({"MessageBoxForm", "MessageBoxForm", "MessageBoxForm", "MessageBoxForm"}, seen)
        ' No file dialog opened, so nothing was written.
        Assert.Empty(Directory.GetFiles(dir))
    End Sub

    <Fact>
    Public Sub RandomMaze_AsksFirstThenReplacesTheMazeWithWalls()
        editor = StartEditor(Size(12, 10))
        Form1.grid(5, 5) = 2
        ' Answering No leaves the maze untouched, so the start placed at (5, 5) survives.
        Answer(Reply(DialogResult.No))
        editor.CreateRandomMazeToolStripMenuItem.PerformClick()
        Assert.Equal(2, Form1.grid(5, 5))

        Answer(Reply(DialogResult.Yes))
        editor.CreateRandomMazeToolStripMenuItem.PerformClick()
        Assert.NotEqual(2, Form1.grid(5, 5))
        ' After Yes, columns 0 and 11 and rows 0 and 9, the edge of a 12 by 10 grid counted from
        ' 0, are all walls.
        For i = 0 To 11
            Assert.Equal({1, 1}, {Form1.grid(i, 0), Form1.grid(i, 9)})
        Next
        For j = 0 To 9
            Assert.Equal({1, 1}, {Form1.grid(0, j), Form1.grid(11, j)})
        Next
    End Sub

    <Fact>
    Public Sub CreateMaze_WritesTheNamedMazeIntoTheEditorsFolder_NotWithoutAName()
        editor = StartEditor(Size(3, 2))
        ' Points the editor's start folder at the temporary folder, so Create Maze writes there.
        Form1.intpath = dir
        Form1.grid(1, 1) = 3
        Dim seen As New List(Of String)
        ' OK with an empty name brings up a message and leaves the dialog open; the third answer
        ' then names the maze and presses OK.
        Answer(Sub(d) CType(d, Form4).Button1.PerformClick(),
               Noted(seen),
               Sub(d)
                   CType(d, Form4).TextBox1.Text = "first"
                   CType(d, Form4).Button1.PerformClick()
               End Sub)
        editor.CreateMazeToolStripMenuItem.PerformClick()
        Assert.Equal({"MessageBoxForm"}, seen)
        Assert.Equal({Path.Combine(dir, "first.aum")}, Directory.GetFiles(dir))

        editor.savedir = Path.Combine(dir, "saved.aum")
        editor.SaveToolStripMenuItem.PerformClick()
        ' Saving the same maze with Save gives identical lines, so both commands write one format.
        Assert.Equal(File.ReadAllLines(editor.savedir), File.ReadAllLines(Path.Combine(dir, "first.aum")))
    End Sub

    <Fact>
    Public Sub Help_TellsOfEachTool()
        editor = StartEditor(Size(3, 2))
        Dim text As String = ""
        Answer(Sub(d)
                   text = CType(d, Helpform).TextBox1.Text
                   CType(d, Helpform).Button1.PerformClick()
               End Sub)
        editor.HelpToolStripMenuItem.PerformClick()
        ' Each tool button's caption must appear somewhere in the help text.
        For Each tool In {editor.Button1, editor.Button2, editor.Button3, editor.Button4, editor.Button5}
            Assert.Contains(tool.Text, text)
        Next
    End Sub

    <Fact>
    Public Sub About_ShowsTheVersion()
        editor = StartEditor(Size(3, 2))
        Dim text As String = ""
        Answer(Sub(d)
                   text = CType(d, AboutBox1).LabelVersion.Text
                   CType(d, AboutBox1).OKButton.PerformClick()
               End Sub)
        editor.AboutToolStripMenuItem1.PerformClick()
        ' The version is shown as four dot-separated numbers.
        Assert.Matches("^Version \d+\.\d+\.\d+\.\d+$", text)
    End Sub

    <Fact>
    Public Sub Closing_AsksFirst()
        editor = StartEditor(Size(3, 2))
        ' Answering No to the closing question keeps the window open; Yes closes and disposes it.
        Answer(Reply(DialogResult.No))
        editor.Close()
        Assert.True(editor.Visible)
        Answer(Reply(DialogResult.Yes))
        editor.Close()
        Assert.True(editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub Exit_EndsAtOnce()
        ' Exit ends the whole process, so it runs in a child process and not in the test runner.
        RunChild("Exit")
    End Sub
End Class
