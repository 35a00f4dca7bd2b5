<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Helpform
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(460, 300)
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "The maze is a grid of 20-pixel cells. At start, and with File > New, choose its width and height (1 to 150 cells); Cancel leaves no grid." & vbCrLf & vbCrLf & _
            "Pick a tool on the left, then click a cell or drag across cells:" & vbCrLf & _
            "  Add - paints walls (black)." & vbCrLf & _
            "  Remove - makes a cell empty again (white)." & vbCrLf & _
            "  Start Box - the one start cell (green), on an empty cell. To move it, remove it first." & vbCrLf & _
            "  Finish Box - the one finish cell (blue), by the same rule." & vbCrLf & _
            "  Time Up Box - time-up cells (purple), as many as you like, on empty cells." & vbCrLf & vbCrLf & _
            "File menu:" & vbCrLf & _
            "  New - a blank maze of a new size." & vbCrLf & _
            "  Open - opens a maze file (*.aum)." & vbCrLf & _
            "  Save - saves to the file chosen the first time; Save As - saves to a new file." & vbCrLf & _
            "  Save As Image - saves the maze as a BMP picture." & vbCrLf & _
            "  Exit - ends the editor at once, without asking." & vbCrLf & vbCrLf & _
            "Maze menu:" & vbCrLf & _
            "  Create/Preview Maze - shows the maze and saves it under a name in the editor's folder, where the aMazing menu and game find it." & vbCrLf & _
            "  Create Random Maze - replaces the whole maze with random walls."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(397, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Close"
        '
        'Helpform
        '
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(484, 357)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Helpform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "aMazing Maze Editor Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
