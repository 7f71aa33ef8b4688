Namespace My.Resources

    'Typed access to the resources in Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Anna_Loadmanager.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Loadmanager_Background() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Loadmanager_Background"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
