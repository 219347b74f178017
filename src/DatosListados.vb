''' <summary>
''' Una fila de los listados que se imprimen en frmGrafico_Nube (frmHistoricoGastos.CrearListadoGastos).
''' Son propiedades para que el origen de datos del informe las lea por nombre.
''' </summary>
Public Class DatosListados
    Public Property Fecha3 As Date
    Public Property Texto1 As String
    Public Property Texto2 As String
    Public Property Texto3 As String
    Public Property Texto4 As String
    Public Property Texto5 As String
    Public Property Texto10 As String
    Public Property Texto20 As String
    Public Property Texto22 As String
    Public Property Texto33 As String
    Public Property Texto34 As String
    Public Property Texto35 As String
    Public Property Numerico2 As Double
    Public Property Numerico3 As Double
    Public Property Numerico4 As Double
    Public Property Numerico5 As Double
    Public Property Numerico6 As Double
    Public Property Numerico10 As Double
End Class
