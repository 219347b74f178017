Imports System.IO
Imports System.Reflection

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

    'Una fecha escrita como la escribe y filtra el programa mientras su formato oculto salga en blanco
    Friend Function Fecha(d As Date) As String
        Return Format(d, "")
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
    ''' Ejecuta una acción que abre una ventana modal y, en cuanto aparece la primera que cumple
    ''' buscar, se la pasa a responder, que la cierra. Devuelve la ventana que se mostró, o Nothing.
    ''' </summary>
    Friend Function AlAparecer(accion As Action, buscar As Func(Of Form, Boolean), responder As Action(Of Form)) As Form
        Dim visto As Form = Nothing
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(buscar)
                                   If d IsNot Nothing Then
                                       visto = d
                                       reloj.Stop()
                                       responder(d)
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

    ''' <summary>
    ''' Ejecuta una acción que abre un diálogo modal de tipo T y lo cierra en cuanto aparece, o le
    ''' pasa el diálogo a responder, que lo cierra. Devuelve el diálogo que se mostró, o Nothing.
    ''' </summary>
    Friend Function CerrarDialogo(Of T As Form)(accion As Action, Optional responder As Action(Of T) = Nothing) As T
        Return CType(AlAparecer(accion, Function(x) TypeOf x Is T,
                                Sub(d)
                                    If responder Is Nothing Then d.Close() Else responder(CType(d, T))
                                End Sub), T)
    End Function

    'Da de alta un proveedor en el mantenimiento de proveedores que abre la acción
    Friend Sub AltaProveedor(accion As Action, nombre As String)
        CerrarDialogo(Of Proveedores.frmPrincipal)(accion, Sub(d)
                                                               d.Controls.OfType(Of TextBox)().Single().Text = nombre
                                                               CType(d.AcceptButton, Button).PerformClick()
                                                           End Sub)
    End Sub

    'Pulsa una celda como el ratón: la celda pasa a ser la actual y salta CellClick
    Friend Sub PulsarCelda(rejilla As DataGridView, columna As Integer, fila As Integer)
        rejilla.CurrentCell = rejilla.Rows(fila).Cells(columna)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla, {New DataGridViewCellEventArgs(columna, fila)})
    End Sub

    'Lanza el Click del control aunque no se vea
    Friend Sub Pulsar(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    'Teclea un carácter en la caja; devuelve el que deja pasar su KeyPress
    Friend Function Tecla(caja As TextBox, c As Char) As Char
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(caja, {e})
        Return e.KeyChar
    End Function

    'Ejecuta la acción y responde al MsgBox que muestre con el botón dado; devuelve su texto, o Nothing
    Friend Function Mensaje(accion As Action, Optional respuesta As DialogResult = DialogResult.OK) As String
        Dim texto As String = Nothing
        AlAparecer(accion, Function(x) x.GetType().Name = "MessageBoxForm",
                   Sub(d)
                       texto = CStr(d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
                       d.GetType().GetMethod(respuesta.ToString() & "Click", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).Invoke(d, {Nothing, EventArgs.Empty})
                   End Sub)
        Return texto
    End Function
End Module
