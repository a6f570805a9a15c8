' The program's own resources (My.Resources): the images the screens read by name.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Constructor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property EstrellaGris() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EstrellaGris"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EstrellaAmarilla() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EstrellaAmarilla"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property barra_izquierda_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("barra_izquierda_logo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
