Namespace My.Resources

    'The project's resources (My/Resources.resx); the picture is a blank placeholder.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("MiceTravelers.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property mouse_app() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mouse_app"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
