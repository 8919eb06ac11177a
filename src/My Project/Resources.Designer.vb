Namespace My.Resources

    ''' <summary>
    ''' Reads the project's resources from Resources.resx, embedded under the root namespace.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Dism_.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Clipboard02() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clipboard02"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
