Imports aMazing_Maze_Editor

' The tests drive real windows, and the editor keeps its maze in shared fields: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the programs' windows as a user does: answers the modal windows they open, starts
''' the editor, paints cells with the pointer and runs the buttons that end the process in a
''' child process.
''' </summary>
Module Ui

    ''' <summary>
    ''' Answers the modal windows that the next steps open, in order: each action gets the next
    ''' modal window (a form of the program, a message box or a file dialog) that comes to the top.
    ''' </summary>
    Sub Answer(ByVal ParamArray acts As Action(Of Form)())
        Dim queue As New Queue(Of Action(Of Form))(acts)
        Dim seen As Form = Nothing
        Dim last As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                               If top Is Nothing OrElse top Is last Then Return
                               ' Let a window finish coming up for one tick before answering it.
                               If top IsNot seen Then
                                   seen = top
                                   Return
                               End If
                               last = top
                               If queue.Count = 1 Then t.Stop()
                               ' Run once this tick is over, so that the timer ticks again in a
                               ' window that the action opens.
                               top.BeginInvoke(queue.Dequeue(), top)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Closes a message box or file dialog with the given answer.
    ''' </summary>
    Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(d) d.DialogResult = result
    End Function

    ''' <summary>
    ''' Notes the kind of window that comes up (MessageBoxForm for a message) and presses OK.
    ''' </summary>
    Function Noted(ByVal seen As List(Of String)) As Action(Of Form)
        Return Sub(d)
                   seen.Add(d.GetType().Name)
                   d.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>
    ''' Types the file's name into the file dialog that comes up, opened in the file's folder,
    ''' and presses Open or Save (Mono's dialog keeps them in fileNameComboBox and openSaveButton).
    ''' </summary>
    Function Choose(ByVal dialog As FileDialog, ByVal file As String) As Action(Of Form)
        ' Else Mono opens it in the last folder used, which an earlier test has deleted.
        dialog.InitialDirectory = Path.GetDirectoryName(file)
        Return Sub(d)
                   Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                   CType(field("fileNameComboBox"), ComboBox).Text = Path.GetFileName(file)
                   CType(field("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Fills in the editor's size dialog and presses OK.
    ''' </summary>
    Function Size(ByVal width As Integer, ByVal height As Integer) As Action(Of Form)
        Return Sub(d)
                   Dim sizeDialog As Form2 = d
                   sizeDialog.NumericUpDown1.Value = width
                   sizeDialog.NumericUpDown2.Value = height
                   sizeDialog.Button1.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Starts the editor as the program does, with an empty grid, answering its size dialog.
    ''' </summary>
    Function StartEditor(ByVal answer As Action(Of Form)) As Form1
        Array.Clear(Form1.grid, 0, Form1.grid.Length)
        Ui.Answer(answer)
        Dim editor As New Form1
        editor.Show()
        Return editor
    End Function

    ''' <summary>
    ''' Presses the left button over the first cell, moves the pointer over the others in turn
    ''' while it is held, and lets go.
    ''' </summary>
    Sub Drag(ByVal editor As Form1, ByVal ParamArray cells As Point())
        Dim place = Sub(i As Integer) Cursor.Position = editor.PictureBox1.PointToScreen(New Point(cells(i).X * 20 + 10, cells(i).Y * 20 + 10))
        place(0)
        Application.DoEvents()
        Dim n As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               n += 1
                               If n < cells.Length Then
                                   place(n)
                               Else
                                   t.Stop()
                                   editor._mousedown = False
                               End If
                           End Sub
        t.Start()
        Dim down = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        down.Invoke(editor.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    ''' <summary>
    ''' Runs this assembly in a child process in the test folder, the program folder copy that
    ''' holds the built programs, to click the named button (see Child), and waits for it to end.
    ''' </summary>
    Function RunChild(ByVal button As String) As Process
        Dim info As New ProcessStartInfo("mono", "aMazing.Tests.exe " & button)
        info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim child As Process = Process.Start(info)
        Dim ended As Boolean = child.WaitForExit(30000)
        If Not ended Then child.Kill()
        Assert.True(ended, button & " did not end the program")
        Return child
    End Function
End Module
