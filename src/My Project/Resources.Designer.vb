Namespace My.Resources

    ''' <summary>
    ''' The images in Resources.resx, read through My.Resources.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("systemOfEquations.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property grayButtonPress() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grayButtonPress"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grayButtonLinear() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grayButtonLinear"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property systemPanelBackground() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("systemPanelBackground"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolStripColor() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toolStripColor"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolBarColor_copy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toolBarColor_copy"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
