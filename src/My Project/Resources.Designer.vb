Namespace My.Resources
    ''' <summary>
    ''' The program's images, read from Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SuiviVelmetraJalrevik.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Annulation() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Annulation", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Camion() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Camion", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Impression() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Impression", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Recherche() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Recherche", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Validation1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Validation1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
