Namespace My.Resources
    ' The program's images, kept in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Trivia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Img_Title() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Title"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Entrar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Entrar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Entrar2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Entrar2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Salir() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Salir"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Salir2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Salir2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Jugar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Jugar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Jugar2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Jugar2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Reiniciar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Reiniciar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Reiniciar2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Reiniciar2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Iniciar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Iniciar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Iniciar2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Iniciar2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Continuar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Continuar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Continuar2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Continuar2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Si() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Si"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Img_Si2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Img_Si2"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
