Namespace My.Resources

    ''' <summary>
    ''' The tool button images, each filled with the colour its tool paints, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("aMazing_Maze_Editor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("g"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bl"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
