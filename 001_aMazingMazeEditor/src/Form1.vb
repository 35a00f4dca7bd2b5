' Runs a grid-based maze editor in which each cell of the shared grid array holds a code: 0 empty,
' 1 wall, 2 start, 3 finish and 4 time-up, drawn as white, black, green, blue and purple 20-pixel
' squares. A maze comes from the Form2 size dialog, from a text file, or from the random
' generator. Each of these paths rebuilds the PictureBox bitmap at the shared x2 by y2 size and
' then paints the cells. The tool buttons set the tool code, and the mouse-drag loop reads that
' code to decide what to write into grid and paint. Saving writes the size and the cell codes back
' one number per line, and the picenable flag holds back saving and generation until a maze
' exists.
Imports System
Imports System.IO
Imports System.Windows.Forms

Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Maze width and height in cells, shared and read back after the size dialog closes; a zero in
    ''' either is taken here as no maze chosen.
    ''' </summary>
    Public Shared x2, y2 As Integer
    ''' <summary>
    ''' Cell codes indexed (x, y) with bounds 0 to 150 in each dimension, which is why Open rejects
    ''' sizes above 150; the editor works on the 0..x2 by 0..y2 corner.
    ''' </summary>
    Public Shared grid(150, 150) As Int32
    ''' <summary>
    ''' Active drawing tool, 0 to 4, set by Button1 through Button5 and read on every pass of the
    ''' drag loop; New resets it to 0.
    ''' </summary>
    Public tool As Integer
    ''' <summary>
    ''' True once a canvas exists; the save, image export and maze-generation commands check it
    ''' before using grid or the bitmap.
    ''' </summary>
    Public picenable As Boolean
    ''' <summary>
    ''' Path that Save writes to; when it is empty, Save asks for a file first. Save As, Open and
    ''' Save set it, and New clears it.
    ''' </summary>
    Public savedir As String
    Public Shared intpath As String
    ''' <summary>
    ''' Drag flag, set by MouseDown and cleared by MouseUp or MouseLeave, which can run only because
    ''' the drag loop calls Application.DoEvents.
    ''' </summary>
    Public _mousedown As Boolean
    ''' <summary>
    ''' Last cursor position in PictureBox client coordinates, refreshed by GetMouseLocation on each
    ''' drag pass.
    ''' </summary>
    Private _mouseLocation As Point

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intpath = Directory.GetCurrentDirectory

        Me.Text = "aMazing Maze Editor"
        ToolStripStatusLabel1.Text = "Tool: Add Wall"
        Button1.Select()
        ' The size dialog is modal, so the canvas below is built only after it closes, from
        ' whatever x2 and y2 hold at that point.
        Dim fo As New Form2
        fo.ShowDialog()
        If x2 <> 0 And y2 <> 0 Then
            picenable = True
            ' The previous bitmap is disposed before it is replaced so that its graphics resources
            ' are released.
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If

            ' Each cell is 20 pixels square, so a 10 by 8 maze gives a 200 by 160 pixel bitmap and
            ' PictureBox.
            Dim bMap As New Bitmap(x2 * 20, y2 * 20)
            PictureBox1.Width = x2 * 20
            PictureBox1.Height = y2 * 20

            PictureBox1.Image = bMap
            Dim m_g As Graphics = Graphics.FromImage(PictureBox1.Image)
            ' The background is painted white, then x2+1 vertical and y2+1 horizontal light gray
            ' lines are drawn at multiples of 20 pixels to mark cell borders.
            m_g.FillRectangle(Brushes.White, 0, 0, x2 * 20, y2 * 20)
            Dim x1, y1 As Integer
            For x1 = 0 To x2
                m_g.DrawLine(Pens.LightGray, x1 * 20, 0, x1 * 20, y2 * 20)
            Next
            For y1 = 0 To y2
                m_g.DrawLine(Pens.LightGray, 0, y1 * 20, x2 * 20, y1 * 20)
            Next
            PictureBox1.BorderStyle = BorderStyle.FixedSingle
            PictureBox1.Refresh()

            m_g.Dispose()
        Else
            ' With no size there is nothing to edit, so the canvas is hidden and picenable stays
            ' False, and the save commands show a message instead.
            PictureBox1.Hide()
            picenable = False

        End If
        ' A flat style marks the selected tool's button; Add Wall (tool 0) starts out selected.
        Button1.FlatStyle = FlatStyle.Flat
    End Sub

    ''' <summary>
    ''' While the left button is held it keeps polling the cursor and
    ''' painting, so a drag paints every cell it passes. The loop ends only when MouseUp or
    ''' MouseLeave clears _mousedown.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' brushcolor is read only when doit is 1, and every branch that sets doit to 1 also sets
        ' brushcolor.
        Dim brushcolor As Brush
        Dim doit As Byte = 0
        ' One Graphics on the PictureBox bitmap serves the whole drag and is disposed after the
        ' loop ends.
        Dim g As Graphics = Graphics.FromImage(PictureBox1.Image)
        If e.Button = MouseButtons.Left Then
            _mousedown = True

            While _mousedown = True
                ' The cursor is polled on each pass because e holds only the press position.
                ' DoEvents then processes pending messages, so MouseUp or MouseLeave can clear
                ' _mousedown and end the loop.
                GetMouseLocation()
                Application.DoEvents()
                ' Pixels map to cells by dividing by 20 and flooring: X = 47 gives 2.35, which is
                ' column 2, and X = 40 is the first pixel of column 2.
                Dim mousex As Integer = Math.Floor(_mouseLocation.X / 20)
                Dim mousey As Integer = Math.Floor(_mouseLocation.Y / 20)
                Dim mouseoobpic As Boolean
                ' Negative cells, and cells beyond the bitmap size divided by 20, are skipped; the
                ' loop keeps going until the button is released or the cursor leaves.
                If mousex < 0 Or mousey < 0 Or mousex > PictureBox1.Image.Size.Width / 20 Or mousey > PictureBox1.Image.Size.Height / 20 Then
                    mouseoobpic = True
                Else
                    mouseoobpic = False
                End If
                If mouseoobpic = False Then
                    ' The Wall and Remove tools overwrite whatever the cell held, including start,
                    ' finish and time-up cells.
                    If tool = 0 Then
                        brushcolor = Brushes.Black
                        grid(mousex, mousey) = 1
                        doit = 1
                    ElseIf tool = 1 Then
                        brushcolor = Brushes.White
                        grid(mousex, mousey) = 0
                        doit = 1
                    ElseIf tool = 2 Then
                        ' Start goes only on an empty cell, and only if no cell in the 0..x2 by
                        ' 0..y2 range already holds 2, so this tool never adds a second start. The
                        ' scan repeats on every pass, so its cost grows with x2 × y2 while
                        ' dragging.
                        If grid(mousex, mousey) = 0 Then
                            Dim issp = False
                            For a = 0 To x2
                                For b = 0 To y2
                                    If grid(a, b) = 2 Then issp = True
                                Next
                            Next
                            If issp = False Then
                                brushcolor = Brushes.Green
                                grid(mousex, mousey) = 2
                                doit = 1
                            End If
                        End If
                    ElseIf tool = 3 Then
                        ' The finish cell (code 3) follows the same rule as the start tool.
                        If grid(mousex, mousey) = 0 Then
                            Dim isfinish = False
                            For a = 0 To x2
                                For b = 0 To y2
                                    If grid(a, b) = 3 Then isfinish = True
                                Next
                            Next
                            If isfinish = False Then
                                brushcolor = Brushes.Blue
                                grid(mousex, mousey) = 3
                                doit = 1
                            End If

                        End If
                    ElseIf tool = 4 Then
                        ' Time-up cells can be placed any number of times, but only on empty
                        ' cells.
                        If grid(mousex, mousey) = 0 Then
                            brushcolor = Brushes.Purple
                            grid(mousex, mousey) = 4
                            doit = 1
                        End If
                    End If
                    If doit = 1 Then
                        ' The square is inset by one pixel and is 19 wide, so the gray border
                        ' lines stay visible: cell 2 fills pixels 41 to 59 and leaves the lines at
                        ' 40 and 60.
                        g.FillRectangle(brushcolor, (mousex * 20) + 1, (mousey * 20) + 1, 19, 19)
                    End If
                    ' Refresh runs on every pass, so each newly painted cell appears while the
                    ' drag is still under way.
                    PictureBox1.Refresh()
                End If
                ' doit is reset so that the next pass paints only if its own tool rule allows it.
                doit = 0
            End While
        End If
        g.Dispose()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each tool button sets the code the drag loop reads, names the tool in the status bar,
        ' and makes only its own button flat.
        tool = 0
        ToolStripStatusLabel1.Text = "Tool: Add Wall"
        Button1.FlatStyle = FlatStyle.Flat
        Button2.FlatStyle = FlatStyle.Standard
        Button3.FlatStyle = FlatStyle.Standard
        Button4.FlatStyle = FlatStyle.Standard
        Button5.FlatStyle = FlatStyle.Standard
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        tool = 1
        ToolStripStatusLabel1.Text = "Tool: Remove"
        Button1.FlatStyle = FlatStyle.Standard
        Button2.FlatStyle = FlatStyle.Flat
        Button3.FlatStyle = FlatStyle.Standard
        Button4.FlatStyle = FlatStyle.Standard
        Button5.FlatStyle = FlatStyle.Standard

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        tool = 2
        ToolStripStatusLabel1.Text = "Tool: Set Start Box"
        Button1.FlatStyle = FlatStyle.Standard
        Button2.FlatStyle = FlatStyle.Standard
        Button3.FlatStyle = FlatStyle.Flat
        Button4.FlatStyle = FlatStyle.Standard
        Button5.FlatStyle = FlatStyle.Standard
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        tool = 3
        ToolStripStatusLabel1.Text = "Tool: Set Finish Box"
        Button1.FlatStyle = FlatStyle.Standard
        Button2.FlatStyle = FlatStyle.Standard
        Button3.FlatStyle = FlatStyle.Standard
        Button4.FlatStyle = FlatStyle.Flat
        Button5.FlatStyle = FlatStyle.Standard
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        tool = 4
        ToolStripStatusLabel1.Text = "Tool: Add Time Up Box"
        Button1.FlatStyle = FlatStyle.Standard
        Button2.FlatStyle = FlatStyle.Standard
        Button3.FlatStyle = FlatStyle.Standard
        Button4.FlatStyle = FlatStyle.Standard
        Button5.FlatStyle = FlatStyle.Flat
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        If picenable = True Then
            ' Cancelling the dialog leaves savedir and every file untouched.
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
            If SaveFileDialog1.FileName <> "" Then
                ' Storing the chosen path lets a later Save write here without asking again.
                savedir = SaveFileDialog1.FileName
                ' FileMode.Create truncates an existing file. The format is a width line, a height
                ' line, then one cell code per line with x in the outer loop, so x2 = 3 and y2 = 2
                ' give 2 + 4 × 3 = 14 lines. Open reads in the same nesting order.
                Dim sr As New System.IO.StreamWriter(System.IO.File.Open(SaveFileDialog1.FileName, IO.FileMode.Create))
                sr.WriteLine(x2)
                sr.WriteLine(y2)
                For i = 0 To x2
                    For j = 0 To y2
                        sr.WriteLine(grid(i, j))
                    Next
                Next
                sr.Flush()
                ' Close also releases the file handle, so the same file can be opened again
                ' straight away.
                sr.Close()
            End If
        Else
            MsgBox("Please create maze first")
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' Clearing the path makes the next Save ask for a file instead of writing over the
        ' previous maze's file.
        savedir = ""
        ToolStripStatusLabel1.Text = "Tool: Add Wall"
        tool = 0
        ToolStripStatusLabel1.Text = "Tool: Add Wall"
        Button1.FlatStyle = FlatStyle.Flat
        Button2.FlatStyle = FlatStyle.Standard
        Button3.FlatStyle = FlatStyle.Standard
        Button4.FlatStyle = FlatStyle.Standard
        Button5.FlatStyle = FlatStyle.Standard
        Button1.Select()
        Dim f2 As New Form2
        f2.ShowDialog()
        ' The canvas is built the same way as at load, and the grid is then cleared so cells from
        ' the previous maze do not come back.
        If x2 <> 0 And y2 <> 0 Then
            PictureBox1.Show()
            picenable = True
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If

            Dim bMap As New Bitmap(x2 * 20, y2 * 20)
            PictureBox1.Width = x2 * 20
            PictureBox1.Height = y2 * 20

            PictureBox1.Image = bMap
            Dim m_g As Graphics = Graphics.FromImage(PictureBox1.Image)
            m_g.FillRectangle(Brushes.White, 0, 0, x2 * 20, y2 * 20)
            Dim x, y As Integer
            For x = 0 To x2
                m_g.DrawLine(Pens.LightGray, x * 20, 0, x * 20, y2 * 20)
            Next
            For y = 0 To y2
                m_g.DrawLine(Pens.LightGray, 0, y * 20, x2 * 20, y * 20)
            Next

            PictureBox1.BorderStyle = BorderStyle.FixedSingle
            PictureBox1.Refresh()

            m_g.Dispose()
            'zero out grid
            For i = 0 To 150
                For j = 0 To 150
                    grid(i, j) = 0
                Next
            Next
        Else
            ' When the dialog leaves a zero size, the canvas is hidden and picenable is set False,
            ' which blocks saving and generation until a maze exists again.
            PictureBox1.Hide()
            picenable = False
        End If
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' Reads the format written by Save and Save As.
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        If OpenFileDialog1.FileName <> "" Then
            ' Using closes the reader even when Return exits early after a bad size.
            Using sr As New System.IO.StreamReader(System.IO.File.Open(OpenFileDialog1.FileName, IO.FileMode.Open))
                Dim filex As Integer = CInt(sr.ReadLine)
                Dim filey As Integer = CInt(sr.ReadLine)
                ' The size is checked before x2 and y2 change, so a rejected file leaves the
                ' current maze as it was; 1 to 150 matches the grid bounds.
                If filex < 1 Or filey < 1 Or filex > grid.GetUpperBound(0) Or filey > grid.GetUpperBound(1) Then
                    MsgBox("The maze file has an invalid size")
                    Return
                End If
                x2 = filex
                y2 = filey
                ' Cells are read x-outer and y-inner, matching the loops that write them.
                For oi = 0 To x2
                    For oj = 0 To y2
                        grid(oi, oj) = CInt(sr.ReadLine)
                    Next
                Next
            End Using
            ' Save now writes back into the opened file.
            savedir = OpenFileDialog1.FileName
            'setup the image
            PictureBox1.Show()
            picenable = True
            ' The canvas is rebuilt at the file's size, and then non-empty cells are painted with
            ' the same inset squares as the drag loop.
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If

            Dim bMap As New Bitmap(x2 * 20, y2 * 20)
            PictureBox1.Width = x2 * 20
            PictureBox1.Height = y2 * 20

            PictureBox1.Image = bMap
            Dim m_g As Graphics = Graphics.FromImage(PictureBox1.Image)
            m_g.FillRectangle(Brushes.White, 0, 0, x2 * 20, y2 * 20)
            Dim x, y As Integer
            For x = 0 To x2
                m_g.DrawLine(Pens.LightGray, x * 20, 0, x * 20, y2 * 20)
            Next
            For y = 0 To y2
                m_g.DrawLine(Pens.LightGray, 0, y * 20, x2 * 20, y * 20)
            Next
            'draw stuff onscreen if it is there
            For xx = 0 To x2
                For yy = 0 To y2
                    ' Code 0 needs no fill because the background was just painted white; any
                    ' value outside 1 to 4 is left unpainted.
                    If grid(xx, yy) <> 0 Then
                        If grid(xx, yy) = 1 Then
                            m_g.FillRectangle(Brushes.Black, xx * 20 + 1, yy * 20 + 1, 19, 19)
                        ElseIf grid(xx, yy) = 2 Then
                            m_g.FillRectangle(Brushes.Green, xx * 20 + 1, yy * 20 + 1, 19, 19)
                        ElseIf grid(xx, yy) = 3 Then
                            m_g.FillRectangle(Brushes.Blue, xx * 20 + 1, yy * 20 + 1, 19, 19)
                        ElseIf grid(xx, yy) = 4 Then
                            m_g.FillRectangle(Brushes.Purple, xx * 20 + 1, yy * 20 + 1, 19, 19)
                        End If
                    End If
                Next
            Next

            PictureBox1.BorderStyle = BorderStyle.FixedSingle
            PictureBox1.Refresh()

            m_g.Dispose()
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If picenable = True Then

            ' With no stored path, Save acts like Save As; if that dialog is cancelled, savedir
            ' stays empty and nothing is written.
            If savedir = "" Then
                If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    savedir = SaveFileDialog1.FileName
                End If
            End If
            If savedir <> "" Then
                ' Writes the same format as Save As and replaces the contents of the file at
                ' savedir.
                Dim sr As New System.IO.StreamWriter(System.IO.File.Open(savedir, IO.FileMode.Create))
                sr.WriteLine(x2)
                sr.WriteLine(y2)
                For i = 0 To x2
                    For j = 0 To y2
                        sr.WriteLine(grid(i, j))
                    Next
                Next
                sr.Flush()
                sr.Close()
            End If
        Else
            MsgBox("Please create maze first")
        End If
    End Sub

    Private Sub SaveAsImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsImageToolStripMenuItem.Click
        If picenable = True Then
            If SaveFileDialog2.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
            If SaveFileDialog2.FileName <> "" Then
                ' The exported image fills whole 20 by 20 cells with no gray borders, unlike the
                ' on-screen canvas, and paints every cell, empty ones in white.
                Dim nbMap As New Bitmap(x2 * 20, y2 * 20)
                Dim g As Graphics = Graphics.FromImage(nbMap)
                Dim xp, yp As Integer
                For xp = 0 To x2
                    For yp = 0 To y2
                        If grid(xp, yp) = 0 Then
                            g.FillRectangle(Brushes.White, xp * 20, yp * 20, 20, 20)
                        ElseIf grid(xp, yp) = 1 Then
                            g.FillRectangle(Brushes.Black, xp * 20, yp * 20, 20, 20)
                        ElseIf grid(xp, yp) = 2 Then
                            g.FillRectangle(Brushes.Green, xp * 20, yp * 20, 20, 20)
                        ElseIf grid(xp, yp) = 3 Then
                            g.FillRectangle(Brushes.Blue, xp * 20, yp * 20, 20, 20)
                        ElseIf grid(xp, yp) = 4 Then
                            g.FillRectangle(Brushes.Purple, xp * 20, yp * 20, 20, 20)
                        End If
                    Next
                Next
                ' Saved as BMP whatever extension was typed in the dialog.
                nbMap.Save(SaveFileDialog2.FileName, Imaging.ImageFormat.Bmp)
                g.Dispose()
                nbMap.Dispose()
            End If
        Else
            MsgBox("Please create maze first")
        End If
    End Sub
    Private Sub GetMouseLocation()
        ' Control.MousePosition is in screen coordinates; PointToClient makes it relative to the
        ' PictureBox's top-left corner, which is what the drag loop divides by 20.
        _mouseLocation = PictureBox1.PointToClient(Control.MousePosition)
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Helpform.ShowDialog()
    End Sub


    Private Sub CreateMazeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMazeToolStripMenuItem.Click
        If picenable = True Then
            ' Form4 opens modally only once a maze exists; without one the command does nothing.
            Form4.ShowDialog()
        End If

    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave

        ' Leaving the picture ends the drag loop, so drawing again after coming back in needs a
        ' fresh button press.
        _mousedown = False
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        _mousedown = False
    End Sub

    ''' <summary>
    ''' Setting Cancel keeps the editor open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MsgBoxExit As MsgBoxResult
        MsgBoxExit = MsgBox("Are you sure you want to exit the maze editor? All unsaved work will be lost!", MsgBoxStyle.YesNo, "Are you sure?")
        ' Only an explicit No cancels; Yes lets the form close.
        If MsgBoxExit = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub
    Private Sub CreateRandomMazeToolStrip()

    End Sub

    Private Sub CreateRandomMazeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateRandomMazeToolStripMenuItem.Click
        If picenable = True Then
            ' Answering No leaves the grid untouched. Generation sets every cell in range to 0 or
            ' 1, so any start, finish and time-up cells are lost.
            If MsgBox("WARNING DOING THIS ACTION WILL DELETE THE CURRENT MAZE!!! Continue?", MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.No Then Return

            ' The Object elements start as Nothing, which the = 1 tests treat as not equal to 1
            ' and which CInt later turns into 0, so unmarked cells end up open. Indices in use run
            ' from 1, one higher than in grid.
            Dim maze(151, 151) As Object 'makes our maze
            Dim walkerx As Integer 'x pos of the walker
            Dim walkery As Integer 'y pos of the walker
            Dim carvex As Integer 'x pos of the carver
            Dim carvey As Integer 'y pos of the carver
            Dim direction As Integer 'where to carve
            Dim pathlength As Integer
            Dim pathwidth As Integer
            Dim x As Integer 'counter
            Dim y As Integer 'same as above
            Dim offset As Integer
            Dim corx As Integer
            Dim cory As Integer
            Dim n As Integer
            Dim W As Integer
            Dim d As Integer 'direction
            Dim dx(3) As Integer 'delta x array
            Dim dy(3) As Integer 'delta y array
            Dim max(4) As Integer
            Dim i As Integer
            ' The seed is the current millisecond, so there are at most 1000 distinct seeds.
            Dim rng As New Random(DateTime.Now.Millisecond)
            ' With pathwidth 1, the lookahead checks one cell beyond the step and one cell to each
            ' side, which keeps a one-cell gap between walls.
            pathwidth = 1
            corx = x2
            cory = y2
            ' Direction deltas are 0 right, 1 down, 2 left and 3 up, and unset entries stay 0.
            ' Adding or subtracting 1 and masking with And 3 gives the two perpendicular
            ' directions: (0 - 1) And 3 = 3.
            dx(0) = 1
            dy(1) = 1
            dx(2) = -1
            dy(3) = -1
            ' The outer ring of the maze array, at rows and columns 1 and at x2 or y2, becomes
            ' wall, and carvers grow new walls outward from it.
            For x = 1 To corx
                maze(x, 1) = 1
                maze(x, cory) = 1
            Next x
            For y = 1 To cory
                maze(1, y) = 1
                maze(corx, y) = 1
            Next y

            walkery = 1
            walkerx = 1
            ' i becomes 1 and serves as the step length. With i = 1 the divide and multiply below
            ' change nothing, so walkerx = rng.Next(1, x2 + 2) - 1, which lies in 0..x2.
            i += 1
            ' maxspace caps the work: the outer loop ends once more than x2 × y2 picked cells
            ' turned out to be wall, so a 5 by 4 maze stops on the 21st wall hit.
            Dim maxspace As Integer = corx * cory
            Dim controlmazex As Integer = corx + i + 1
            Dim controlmazey As Integer = cory + i + 1
            While True
                walkerx = rng.Next(i, controlmazex)
                walkery = rng.Next(i, controlmazey)
                walkerx = ((walkerx / i) * i) - 1
                walkery = ((walkery / i) * i) - 1
                If walkerx > corx Then walkerx = corx
                If walkery > cory Then walkery = cory
                ' Only a cell that already holds wall starts a carver, so each new wall stays
                ' joined to the border or to an earlier wall.
                If maze(walkerx, walkery) = 1 Then
                    n += 1
                    If n > maxspace Then Exit While
                    carvex = walkerx
                    carvey = walkery
                    direction = rng.Next(0, 4)
                    Do
                        W = 0
                        ' For each direction, the code looks up to i + pathwidth = 2 cells ahead.
                        ' The direction is blocked if a step leaves the maze, lands on wall, or
                        ' has wall beside it on either perpendicular side, and setting pathlength
                        ' to 9999 marks it blocked.
                        For d = 0 To 3
                            For pathlength = 1 To i + pathwidth
                                x = carvex + dx(d) * pathlength
                                y = carvey + dy(d) * pathlength
                                If x <= 0 Or y <= 0 Or x > corx Or y > cory Then
                                    pathlength = 9999
                                    Exit For
                                End If
                                If maze(x, y) = 1 Then
                                    pathlength = 9999
                                    Exit For
                                End If
                                For offset = 1 To pathwidth
                                    If maze(x + dx((d + 1) And 3) * offset, y + dy((d + 1) And 3) * offset) = 1 Then
                                        pathlength = 9999
                                        Exit For
                                    End If
                                    If maze(x + dx((d - 1) And 3) * offset, y + dy((d - 1) And 3) * offset) = 1 Then
                                        pathlength = 9999
                                        Exit For
                                    End If
                                Next
                            Next
                            ' An unblocked probe ends with pathlength 3, so the test is True,
                            ' which is -1 in VB, and negating it gives 1. A blocked probe ends at
                            ' 9999, or at 10000 when the inner Exit For is followed by the loop's
                            ' increment, giving 0.
                            max(d) = -(pathlength < 9999)
                            If max(d) <> 0 Then W = 1
                        Next
                        ' Each step has a 1 in maxspace chance of stopping this carver early,
                        ' which varies the wall lengths.
                        If rng.Next(maxspace) = 1 Then
                            Exit Do
                        End If
                        ' When all four directions are blocked, the carver stops and the outer
                        ' loop picks another random cell.
                        If W = 0 Then Exit Do
                        ' The direction turns left, stays the same, or turns right at random, and
                        ' And 3 wraps it so that -1 becomes 3 (up).
                        direction = (direction + rng.Next(-1, 2)) And 3
                        ' If the chosen direction is blocked, nothing is carved on this pass and
                        ' the Do loop tries another turn.
                        If max(direction) = 1 Then
                            ' The carver advances i cells and marks each one as wall; the
                            ' lookahead above already found these cells in range and free.
                            For pathlength = 1 To i
                                carvex = carvex + dx(direction)
                                carvey = carvey + dy(direction)
                                maze(carvex, carvey) = 1
                            Next
                        End If
                    Loop
                End If
            End While

            For cellx = 0 To x2
                For celly = 0 To y2
                    ' maze is copied into grid shifted by one: maze(1, 1) becomes grid(0, 0), and
                    ' the border at maze column x2 lands on grid column x2 - 1, the last drawn
                    ' column.
                    grid(cellx, celly) = CInt(maze(cellx + 1, celly + 1))
                Next
            Next

            PictureBox1.Show()
            picenable = True
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If

            ' The canvas is rebuilt and painted the same way as after Open, and only codes 0 and 1
            ' occur here.
            Dim bMap As New Bitmap(x2 * 20, y2 * 20)
            PictureBox1.Width = x2 * 20
            PictureBox1.Height = y2 * 20

            PictureBox1.Image = bMap
            Dim m_g As Graphics = Graphics.FromImage(PictureBox1.Image)
            m_g.FillRectangle(Brushes.White, 0, 0, x2 * 20, y2 * 20)
            Dim x1, y1 As Integer
            For x1 = 0 To x2
                m_g.DrawLine(Pens.LightGray, x1 * 20, 0, x1 * 20, y2 * 20)
            Next
            For y1 = 0 To y2
                m_g.DrawLine(Pens.LightGray, 0, y1 * 20, x2 * 20, y1 * 20)
            Next
            For dx1 = 0 To x2
                For dy1 = 0 To y2
                    If grid(dx1, dy1) <> 0 Then
                        If grid(dx1, dy1) = 1 Then
                            m_g.FillRectangle(Brushes.Black, dx1 * 20 + 1, dy1 * 20 + 1, 19, 19)
                        ElseIf grid(dx1, dy1) = 2 Then
                            m_g.FillRectangle(Brushes.Green, dx1 * 20 + 1, dy1 * 20 + 1, 19, 19)
                        ElseIf grid(dx1, dy1) = 3 Then
                            m_g.FillRectangle(Brushes.Blue, dx1 * 20 + 1, dy1 * 20 + 1, 19, 19)
                        ElseIf grid(dx1, dy1) = 4 Then
                            m_g.FillRectangle(Brushes.Purple, dx1 * 20 + 1, dy1 * 20 + 1, 19, 19)
                        End If
                    End If
                Next
            Next
            PictureBox1.BorderStyle = BorderStyle.FixedSingle
            PictureBox1.Refresh()

            m_g.Dispose()
        Else
            MsgBox("Please create a new maze")
        End If
    End Sub
End Class
