Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents maze3d As System.Windows.Forms.Button
    Friend WithEvents mazeExchange As System.Windows.Forms.Button
    Friend WithEvents MazeE As System.Windows.Forms.Button
    Friend WithEvents OP As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents EX As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.   
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.EX = New System.Windows.Forms.Button
        Me.OP = New System.Windows.Forms.Button
        Me.MazeE = New System.Windows.Forms.Button
        Me.mazeExchange = New System.Windows.Forms.Button
        Me.maze3d = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.EX)
        Me.GroupBox1.Controls.Add(Me.OP)
        Me.GroupBox1.Controls.Add(Me.MazeE)
        Me.GroupBox1.Controls.Add(Me.mazeExchange)
        Me.GroupBox1.Controls.Add(Me.maze3d)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 346)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(16, 157)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(320, 40)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Remove Mazes"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(16, 249)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(320, 40)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Help"
        '
        'EX
        '
        Me.EX.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EX.Location = New System.Drawing.Point(16, 295)
        Me.EX.Name = "EX"
        Me.EX.Size = New System.Drawing.Size(320, 40)
        Me.EX.TabIndex = 6
        Me.EX.Text = "Quit"
        '
        'OP
        '
        Me.OP.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OP.Location = New System.Drawing.Point(16, 203)
        Me.OP.Name = "OP"
        Me.OP.Size = New System.Drawing.Size(320, 40)
        Me.OP.TabIndex = 4
        Me.OP.Text = "Options"
        '
        'MazeE
        '
        Me.MazeE.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MazeE.Location = New System.Drawing.Point(16, 111)
        Me.MazeE.Name = "MazeE"
        Me.MazeE.Size = New System.Drawing.Size(320, 40)
        Me.MazeE.TabIndex = 2
        Me.MazeE.Text = "Maze Editor"
        '
        'mazeExchange
        '
        Me.mazeExchange.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mazeExchange.Location = New System.Drawing.Point(16, 65)
        Me.mazeExchange.Name = "mazeExchange"
        Me.mazeExchange.Size = New System.Drawing.Size(320, 40)
        Me.mazeExchange.TabIndex = 1
        Me.mazeExchange.Text = "Maze Exchange"
        '
        'maze3d
        '
        Me.maze3d.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maze3d.Location = New System.Drawing.Point(16, 19)
        Me.maze3d.Name = "maze3d"
        Me.maze3d.Size = New System.Drawing.Size(320, 40)
        Me.maze3d.TabIndex = 0
        Me.maze3d.Text = "Start"
        Me.maze3d.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.smallmenu21
        Me.PictureBox1.Location = New System.Drawing.Point(8, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(362, 104)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 474)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "aMazing"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
