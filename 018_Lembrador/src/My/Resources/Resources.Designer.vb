Namespace My.Resources

    ''' <summary>The images of My/Resources/Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Lembrador.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property iDICA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iDICA"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
