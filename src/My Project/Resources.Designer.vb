Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Paylocity.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ' The picture at the top of the window.
        Friend ReadOnly Property header__Heartland() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("header__Heartland"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
