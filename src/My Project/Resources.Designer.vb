Namespace My.Resources
    ''' <summary>The project's own resources, from My Project/Resources.resx.</summary>
    Friend Module Resources
        Private ReadOnly manager As New Global.System.Resources.ResourceManager("SyvaNix.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property cikis32 As System.Drawing.Bitmap
            Get
                Return CType(manager.GetObject("cikis32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
