Partial Public Class frmDevolucionGastos

    'Manuales de ayuda, en la carpeta del programa
    Private Const RUTA_MANUALES As String = "\Manuales\"

    'Tabla de gastos (BD_Local.sql) y condición sobre su número de gasto
    Private Const TABLA_GASTOS As String = "gastos"
    Private Const CONDICIONES_DE As String = TABLA_GASTOS & "."
    Private Const DB_NUMGASTO As String = "id"
    Private Const ESIGUAL As String = "="

    'Sin forma de pago elegida el Tag de lblNomFPago vale 0
    Private Const FORMAPAGO_POR_DEFECTO As Long = 0
    Private Const TOTALGASTO As Double = 0

    'Mensajes
    Private Const ERROR_IMPORTEPAGO As String = "El importe a pagar no puede ser mayor que el pendiente de pago."
    Private Const TITULO_ATENCION As String = "Atención"
    Private Const CONFIRMAR_CAMBIO_ESTADO As String = "No ha elegido forma de pago. ¿Desea cambiar el estado del gasto?"
    Private Const TITULO_CONFIRMACION As String = "Confirmación"

    'Importe pagado de un gasto: SELECT SUM(importe) AS importePagado, id FROM pagoGastos WHERE id=...
    Private Const IMPORTE_PAGADO As String = "importePagado"
    Private Const SELECT_DB As String = "SELECT SUM(importe) AS " & IMPORTE_PAGADO & ", "
    Private Const FROM_DB As String = " FROM "
    Private Const TABLA_PAGOGASTOS As String = "pagoGastos"
    Private Const WHERE As String = " WHERE "
    Private Const AND_CLIENTE As String = " AND idCliente="
    Private Const TIENDA As String = " AND tienda="
    Private Const TODAS_TIENDAS As Long = 0

    'Campos del gasto pagado: pagado=1, id_FPago=n, 
    Private Const CAMPO_ESTADO_PAGADO As String = "pagado=1, "
    Private Const CAMPO_FORMAPAGO As String = "id_FPago="
    Private Const FIN_CAMPO As String = ", "

End Class

''' <summary>
''' Nombres de las columnas de gridGastos (alias de la consulta msgDevolucionGastos_ConsultaGastos).
''' </summary>
Friend NotInheritable Class GastosTPV
    Friend Const NumGasto As String = "numGasto"
    Friend Const EstadoGasto As String = "estado"
    Friend Const CodigoGasto As String = "numFactura"
    Friend Const FechaEntrada As String = "fecha"
    Friend Const NombreProveedor As String = "proveedor"
    Friend Const ImporteDevolucion As String = "importe"
    Friend Const EstadoDevolucion As String = "devolucion"
End Class

''' <summary>
''' Estado del gasto (gastos.pagado): 0 pendiente, 1 pagado, 2 contabilizado, 3 devuelto al proveedor.
''' </summary>
Friend NotInheritable Class EstadosGasto
    Friend Const Devuelto As Integer = 3
End Class

Friend NotInheritable Class FunAuxiliares
    'Proveedor de un gasto sin proveedor
    Friend Const NOMBRE_DB_EMPRESAS As String = "Varios"
    'gastos.Campo_Devolucion de una devolución
    Friend Const ESTADO_DEVUELTO As Integer = 1
    'Manual del formulario: Manuales\<título sin "Manual de ">.pdf
    Friend Const MANUAL As String = "Manual de "
    Friend Const EXTENSION_MANUALES As String = ".pdf"
    Friend Const MENSAJE As String = "No se encuentra el manual "
    Friend Const EXTENSION_MANUALES_NOEXISTE As String = ".pdf en la carpeta "
    Friend Const CARPETA_MANUALES As String = "\Manuales"
    Friend Const TITULO_NOEXISTE As String = "Manual no encontrado"
End Class
