Namespace My.Resources

    ''' <summary>
    ''' The tile images and the map background of My Project/Resources.resx. The images are plain
    ''' one-colour placeholders (see README).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication11.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property jiten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("jiten"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minka() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minka"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property danti() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("danti"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gakko() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gakko"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property koban() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("koban"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sinryojo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sinryojo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shoubou() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shoubou"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kouen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kouen"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kaisha() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kaisha"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property koujou() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("koujou"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yakuba() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yakuba"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sibafu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sibafu"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mura() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mura"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
