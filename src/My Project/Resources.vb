Namespace My.Resources
    Friend Module Resources
        ''' <summary>
        ''' This is created on first use by ResourceManager and then reused for every lookup.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built lazily and reads the resources named Easyintimer.Resources
                ' from this module's assembly.
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Easyintimer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property 群二维码() As System.Drawing.Bitmap
            Get
                ' GetObject gives Nothing for a missing resource, so the property then returns
                ' Nothing rather than failing.
                Return CType(ResourceManager.GetObject("群二维码"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
