Namespace My.Resources

    ''' <summary>
    ''' The menu's banner image, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("aMazing_Menu.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property smallmenu21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallmenu21"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
