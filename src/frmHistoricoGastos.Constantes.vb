Partial Public Class frmHistoricoGastos

    'Columnas de gridGastos (alias de ConexionBD.ConsultaGasMasGastos)
    Private Const EstadoGasto As String = "estado"
    Private Const EstadoPendiente As String = "PENDIENTE"
    Private Const FechaGasto As String = "fecha"
    Private Const IdProveedor As String = "codProveedor"
    Private Const Origen As String = "origen"
    Private Const CrmAppOriginManual As String = "MANUAL"
    Private Const Numero_gasto As String = "numGasto"
    Private Const cnNomArchivo As String = "nomArchivo"
    Private Const cnidproveedor As String = "codProveedor"
    Private Const idproveedorgasto As String = "codProveedor"
    Private Const ffechaGasto As String = "fecha"
    Private Const cnfechaPago As String = "FechaEstimadaPago"
    Private Const ccidgasto As String = "numGasto"
    'Sin venta: el saldo del gasto cuenta todos sus movimientos
    Private ReadOnly ccbase As Long? = 0

    'Pagos del gasto: grgastoscargos (BD_Local.sql), campos "nombre=valor,"
    Private Const Cons_gastosPagados_BD_Local_Tabla As String = "grgastoscargos"
    Private Const Cons_gastosPagados_BD_Local_Insert As String = "idgasto="
    Private Const Cons_gastosPagados_BD_Local_Insert_saldo As String = "saldo="
    Private Const Cons_gastosPagados_BD_Local_Insert_fecha As String = "fecha="
    Private Const Cons_gastosPagados_BD_Local_Insert_idFormaPago As String = "idFormaPago="
    Private Const Cons_gastosPagados_BD_Local_Insert_importe As String = "importe="
    Private Const Cons_gastosPagados_BD_Local_Insert_codEmpleado As String = "codEmpleado="
    Private Const Cons_gastosPagados_BD_Local_Insert_terminal As String = "terminal="
    Private Const CRM_APP_ORIGIN_PAGOS_Avanzados_Insert As String = "origen="
    Private Const separadorBD_Local As String = ","
    Private Const Cons_gastosPagados_BD_Local_Update_estado_pago As String = "estado='PENDIENTE', "
    Private Const Cons_gastosPagados_BD_Local_Where As String = "idgasto="

    'Gasto del listado: gastosVar
    Private Const Cons_gastos_BD_Local_Tabla As String = "gastosVar"
    Private Const Cons_gastos_BD_Local_Where As String = "id="

    'Formas de pago del panel táctil
    Private Const Cons_SqLite_fmPago As String = "SELECT idFPago, nombre FROM formasPago"
    Private Const F_Cliente As String = " WHERE idCliente="
    Private Const F_Tienda As String = " AND idTienda="
    Private Const ValorFormasPago_FPago As String = "nombre"
    Private Const idFormaPago_FPago As String = "idFPago"
    Private Const tamanioLetraBoton As Integer = 10
    'Número de colores de _buttonColors
    Private Const longitudArrayFixed As Integer = 4

    Private Const cero As Integer = 0
    Private Const ZERO As Double = 0

    'Manuales de ayuda, en la carpeta del programa
    Private Const CARPETA_MANUAL As String = "\Manuales\"
    Private Const EXTENSION_PDF As String = ".pdf"

    Private Const PROVEEDOR As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Private Const BBDD As String = "\Gastos.mdb"
    Private Const DIRECIEMTORIOARCHIVOINICIAL As String = "C:\"

    'Fila sin línea de gasto
    Private Const DEFAULT_ENTERO_NEGATIVO As Integer = -1
    Private Const MOSTRAR_CONTROL As Boolean = True
    'Las cabeceras dan RowIndex -1
    Private Const FILA_CABECERA As Integer = -1
    'Texto3 del listado: los primeros caracteres de la línea de gasto
    Private Const INICIO_LINEA_GASTO As Integer = 1
    Private Const LONGITUD_LINEA_GASTO As Integer = 50

    'Valor de la columna esBanco
    Private Const GASTO_IMPORTE_NORMAL As Integer = 0
    Private Const GASTO_IMPORTE_FIJO As Integer = 1

    ''' <summary>
    ''' Muestra u oculta el control.
    ''' </summary>
    Private Sub celdaOcultarMostrar(control As Control, mostrar As Boolean)
        control.Visible = mostrar
    End Sub

    ''' <summary>
    ''' Mono no deja ocultar la fila de la posición del origen de datos (aunque no sea la celda
    ''' actual): la posición pasa a otra fila visible. Si no queda ninguna, Mono devolvería la
    ''' posición a la primera fila visible, esta, salvo que la celda actual ya esté en ella.
    ''' </summary>
    Private Sub LiberarPosicion(fila As DataGridViewRow)
        Dim posicion As BindingManagerBase = gridGastos.BindingContext(gridGastos.DataSource)
        If posicion.Position <> fila.Index OrElse gridGastos.Rows.Count < 2 Then Exit Sub
        Dim otra As DataGridViewRow = gridGastos.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) r.Visible AndAlso r.Index <> fila.Index)
        If otra Is Nothing Then
            gridGastos.CurrentCell = fila.Cells(0)
            posicion.Position = (fila.Index + 1) Mod gridGastos.Rows.Count
        Else
            posicion.Position = otra.Index
        End If
    End Sub

    ''' <summary>
    ''' Carga la configuración de la ventana: la lista de proveedores del panel de modificación.
    ''' </summary>
    Private Sub RecogerConfiguracion()
        cargarcbProveedoresMod()
    End Sub

End Class

''' <summary>
''' Estados del gasto que fija frmHistoricoGastos en sus criterios.
''' </summary>
Friend NotInheritable Class DevStatGasto
    Friend Const PAGADO As String = "PAGADO"
End Class

''' <summary>
''' Modo en que no se muestran la ayuda ni el vídeo.
''' </summary>
Friend NotInheritable Class DevInstruccionesAyuda
    Friend Const REC_V5 As String = "REC_V5"
End Class

Friend NotInheritable Class DevInstruccionesManual
    Friend Const REC_V5 As String = "REC_V5"
End Class

''' <summary>
''' Nombres de columnas de gridGastos (alias de ConexionBD.ConsultaGasMasGastos).
''' </summary>
Friend NotInheritable Class VistaGastos
    Friend Const Id As String = "numGasto"
    Friend Const esBanco As String = "esBanco"
    Friend Const IdLitGasto As String = "IdLitGasto"
    Friend Const Proveedor As String = "Proveedor"
    Friend Const Importe As String = "importe"
End Class
