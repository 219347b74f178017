Namespace My.Resources

    'Acceso a los recursos de Resources.resx
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Gastos.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property grabar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grabar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Carpeta_no_encontrada() As String
            Get
                Return ResourceManager.GetString("Carpeta_no_encontrada")
            End Get
        End Property

        Friend ReadOnly Property carpeta_no_localizada() As String
            Get
                Return ResourceManager.GetString("carpeta_no_localizada")
            End Get
        End Property

        Friend ReadOnly Property informar_administrador() As String
            Get
                Return ResourceManager.GetString("informar_administrador")
            End Get
        End Property
    End Module
End Namespace
