' Stand-in for the outside library Utilidades: the suite's session helpers (terminal name,
' edition limits, numeric settings) and a date helper.
Imports System.Data.Common

Namespace Utilidades

    Public Class Utilidades1

        Public terminal As String = Environment.MachineName
        Public disco_num As String = ""
        Public proc As String = ""

        ' The edition limit answer. Nothing here sets it to True; a test may.
        Public Shared LimiteDisponible As Boolean = False

        Public Sub New(conexion As DbConnection, usuario As String, clave As String, x As String, ruta As String)
        End Sub

        ' True when the edition still allows one more item; False means "limit reached".
        Public Function ComprobarLimiteItems(item As String, fecha As Date) As Boolean
            Return LimiteDisponible
        End Function

        ' Numeric settings are not stored: every setting reads as 0.
        Public Function DevuelveConfiguracion(clave As String) As Integer
            Return 0
        End Function

    End Class

    Public Class UsoGeneral

        ' Days elapsed from the given date to today (negative for a future date).
        Public Shared Function DiasDesdeFecha(fecha As Object) As Integer
            Return (Date.Today - CDate(fecha).Date).Days
        End Function

    End Class

End Namespace
