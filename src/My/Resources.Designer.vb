Namespace My.Resources

    ''' <summary>
    ''' Las imágenes del proyecto, leídas de Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("CUIL.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property copiar() As System.Drawing.Bitmap
            Get
                Return resourceMan.GetObject("copiar")
            End Get
        End Property

        Friend ReadOnly Property mini_tarjeta() As System.Drawing.Bitmap
            Get
                Return resourceMan.GetObject("mini_tarjeta")
            End Get
        End Property

        Friend ReadOnly Property ayuda() As System.Drawing.Bitmap
            Get
                Return resourceMan.GetObject("ayuda")
            End Get
        End Property

    End Module

End Namespace
