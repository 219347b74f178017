''' <summary>
''' Criterios de búsqueda de los listados de gastos: los rellena frmCriteriosBusqueda y los leen
''' frmHistoricoGastos y frmDevolucionGastos. Por defecto, del primer día del mes a hoy.
''' </summary>
Public Class CriteriosBusqueda
    Public desde As Date = New Date(Today.Year, Today.Month, 1)
    Public hasta As Date = Today
    Public codProveedor As Long
    Public tipoImpuesto As Double
    Public tipoGasto As String = ""
    Public estadoPago As String = ""
End Class
