Namespace My.Resources

    ''' <summary>
    ''' The button images of Głowna, read from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private ReadOnly ResourceManager As New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trybiki() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trybiki"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("off"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SNS_HDR() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SNS_HDR"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
