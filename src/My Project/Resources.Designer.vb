Namespace My.Resources

    '''<summary>
    '''  A strongly typed resource class for the project's own resources (My Project\Resources.resx).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication4.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PCMagazin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PCMagazin"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
