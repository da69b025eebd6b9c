Namespace My.Resources

    ''' <summary>
    ''' The images of My Project/Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GarriNo.Client.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ko() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ko"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Space() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Space"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property miridor() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("miridor"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
