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

        Friend ReadOnly Property msgDevolucionGastos_ConsultaGastos() As String
            Get
                Return ResourceManager.GetString("msgDevolucionGastos_ConsultaGastos")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucion_de() As String
            Get
                Return ResourceManager.GetString("msgDevolucion_de")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucion_a() As String
            Get
                Return ResourceManager.GetString("msgDevolucion_a")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucion_comprasDel() As String
            Get
                Return ResourceManager.GetString("msgDevolucion_comprasDel")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_ParaElProveedor() As String
            Get
                Return ResourceManager.GetString("msgLibro_ParaElProveedor")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_tipoImpuesto() As String
            Get
                Return ResourceManager.GetString("msgLibro_tipoImpuesto")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_diferido() As String
            Get
                Return ResourceManager.GetString("msgLibro_diferido")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_NoDiferido() As String
            Get
                Return ResourceManager.GetString("msgLibro_NoDiferido")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_Pagada() As String
            Get
                Return ResourceManager.GetString("msgLibro_Pagada")
            End Get
        End Property

        Friend ReadOnly Property msgLibro_NoPagada() As String
            Get
                Return ResourceManager.GetString("msgLibro_NoPagada")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucionGastos_ConsultaGastos2() As String
            Get
                Return ResourceManager.GetString("msgDevolucionGastos_ConsultaGastos2")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucionGASTOS_Contabilizada() As String
            Get
                Return ResourceManager.GetString("msgDevolucionGASTOS_Contabilizada")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucionGastos_Abierta() As String
            Get
                Return ResourceManager.GetString("msgDevolucionGastos_Abierta")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucion_pago_ordinario() As String
            Get
                Return ResourceManager.GetString("msgDevolucion_pago_ordinario")
            End Get
        End Property

        Friend ReadOnly Property msgDevolucionGastos_Diferido() As String
            Get
                Return ResourceManager.GetString("msgDevolucionGastos_Diferido")
            End Get
        End Property
    End Module
End Namespace
