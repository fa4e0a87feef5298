Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("interSpect.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property accept() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("accept"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_open"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("information"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_key() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_key"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property table() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("table"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
