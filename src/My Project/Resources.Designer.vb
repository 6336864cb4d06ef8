Namespace My.Resources

    'Stark typisierte Ressourcenklasse für "My Project/Resources.resx".
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BHconn_popupRDY3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BHconn_popupRDY3"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
