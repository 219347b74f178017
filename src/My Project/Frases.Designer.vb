Namespace My.Resources

    'Acceso a los recursos de Frases.resx
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Frases

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Gastos.Frases", GetType(Frases).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property nulo() As String
            Get
                Return ResourceManager.GetString("nulo")
            End Get
        End Property
    End Module
End Namespace
