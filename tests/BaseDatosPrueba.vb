Imports System.IO
Imports System.Threading

'Deja que las pruebas con ventanas corran de una en una: WinForms de Mono no admite varias a la vez
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Apoyo de las pruebas: una base de datos SQLite nueva (con el esquema del programa) para cada
''' prueba, y el cierre de las ventanas que la prueba deja abiertas.
''' </summary>
Friend Module BaseDatosPrueba

    Friend Function NuevaConexion() As ConexionBD.ConexionBD
        Environment.SetEnvironmentVariable("GASTOS_BD", Path.Combine(Path.GetTempPath(), "gastos-" & Guid.NewGuid().ToString("N") & ".db"))
        Return ConexionBD.ConexionBD.AbrirConexion()
    End Function

    Friend Function NuevasUtilidades(bd As ConexionBD.ConexionBD) As Utilidades.Utilidades1
        Return New Utilidades.Utilidades1(bd.conexion, "333", "", "", AppDomain.CurrentDomain.BaseDirectory)
    End Function

    'Ventanas abiertas de un tipo
    Friend Function Abiertas(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    Friend Sub CerrarVentanas()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Ejecuta una acción que abre un diálogo modal de tipo T y lo cierra en cuanto aparece.
    ''' Devuelve el diálogo que se mostró, o Nothing si no se mostró ninguno.
    ''' </summary>
    Friend Function CerrarDialogo(Of T As Form)(accion As Action) As T
        Dim visto As T = Nothing
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim d = Abiertas(Of T)().FirstOrDefault()
                                   If d IsNot Nothing Then
                                       visto = d
                                       reloj.Stop()
                                       d.Close()
                                   End If
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
            reloj.Dispose()
        End Try
        Return visto
    End Function
End Module
