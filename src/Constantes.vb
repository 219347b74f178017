''' <summary>
''' Valores de los criterios de búsqueda que fija frmCriteriosBusqueda y filtra frmHistoricoGastos.
''' </summary>
Friend NotInheritable Class Constantes
    'Con el marco de estado oculto la búsqueda empieza en los gastos pendientes
    Friend Const NoPagado As Integer = 0
    Friend Const cadPendiente As String = "PENDIENTE"
    Friend Const cadPagado As String = "PAGADO"
    'Las facturas son los gastos fijos y los tickets los variables
    Friend Const facturas As String = "FIJO"
    Friend Const tickets As String = "VARIABLE"
End Class

''' <summary>
''' Valor de los botones del panel táctil que no llevan registro: al pulsarlos no cambia la selección.
''' </summary>
Friend NotInheritable Class ObjectSlot
    Friend Shared ReadOnly Value As Object = DBNull.Value
End Class
