Namespace My.Resources

    ''' <summary>The program's images (blank placeholders), from My Project/Resources.resx.</summary>
    Friend Module Resources

        Private _ResourceManager As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If _ResourceManager Is Nothing Then
                    _ResourceManager = New Global.System.Resources.ResourceManager(GetType(Resources).Namespace.Replace(".My.Resources", "") & ".Resources", GetType(Resources).Assembly)
                End If
                Return _ResourceManager
            End Get
        End Property

        Friend ReadOnly Property Printer As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Printer"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_all As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_all"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
