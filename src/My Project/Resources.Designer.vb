Namespace My.Resources

    'A strongly-typed resource class for looking up the images in My Project/Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("solvatix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property coregui() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coregui"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
