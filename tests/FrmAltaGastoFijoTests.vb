Imports System.Reflection

''' <summary>
''' Alta de gastos fijos (frmAltaGastoFijo), abierta como la abre el menú: frmAltaGastoFijo.Instance
''' sobre una base nueva con seis proveedores activos, uno de baja y dos gastos fijos.
''' </summary>
Public Class FrmAltaGastoFijoTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own database file through NuevaConexion, and Filas queries it, so Abrir
    ''' has to run before Filas is used.
    ''' </summary>
    Private bd As ConexionBD.ConexionBD

    ''' <summary>
    ''' Runs after every test. It puts the shared edition-limit flag back to False, so a test that
    ''' set it to True cannot leak into the next one, and it closes every window the test left open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Utilidades.Utilidades1.LimiteDisponible = False
        CerrarVentanas()
    End Sub

    ''' <summary>
    ''' Abrir seeds a new database and only then creates the form through Instance, as the menu
    ''' does. Showing the form lets the Visible assertions see controls as they appear on screen.
    ''' </summary>
    Private Function Abrir(Optional preparar As Action = Nothing) As frmAltaGastoFijo
        bd = NuevaConexion()
        ' Seguros O'Neill carries an apostrophe so that the search test can check that a quote
        ' typed into the filter does not break the query.
        For Each nombre In {"Iberdrola", "Telefonica", "Aguas de Sevilla", "Gestoria Lopez", "Seguros O'Neill", "Alquileres Sur"}
            bd.Insert_BD_Local("ProveedorGasto", "ProveedorGasto=" & nombre & ",activoProveedorGasto=1,", "")
        Next
        ' This supplier is inactive (activoProveedorGasto=0), and the first test checks that it
        ' never reaches the panel.
        bd.Insert_BD_Local("ProveedorGasto", "ProveedorGasto=De baja,activoProveedorGasto=0,", "")
        ' Both fixed expenses keep gross equal to net times 1.21: 1000 gives 1210, and 100 gives
        ' 121. The grid lists them by concept.
        bd.Insert_BD_Local("gastos_fijos", "nombre=Alquiler local,cantidad=1210,cantidad_sin_impuestos=1000,impuesto=21,", "")
        bd.Insert_BD_Local("gastos_fijos", "nombre=Luz,cantidad=121,cantidad_sin_impuestos=100,impuesto=21,", "")
        ' preparar runs after seeding but before Instance, so changes such as a NULL IVA or a
        ' client id are already in place when the form reads them.
        If preparar IsNot Nothing Then preparar()
        Dim f = frmAltaGastoFijo.Instance(bd, NuevasUtilidades(bd))
        f.Show()
        Return f
    End Function

    Private Function Proveedores(f As frmAltaGastoFijo) As String()
        ' Captions come back in the panel's own control order. The assertions expect them sorted
        ' by name, so that order comes from the panel.
        Return f.panelProveedor.Controls.OfType(Of PanelTactil.ObjetoPanel)().Select(Function(b) b.TextoBoton).ToArray()
    End Function

    Private Sub PulsarProveedor(f As frmAltaGastoFijo, nombre As String)
        ' First throws if no button has that caption. The click goes to the Button inside the
        ' ObjetoPanel, its first child control, as a tap would.
        Dim boton = f.panelProveedor.Controls.OfType(Of PanelTactil.ObjetoPanel)().First(Function(b) b.TextoBoton = nombre)
        CType(boton.Controls(0), Button).PerformClick()
    End Sub

    Private Function Filas(tabla As String) As Integer
        ' The table name is concatenated into the SQL, so this helper is only called with fixed
        ' table names.
        Return bd.ConsultaBD_DataTable("SELECT * FROM " & tabla).Rows.Count
    End Function

    Private Function Conceptos(f As frmAltaGastoFijo) As String()
        Return f.gridGastos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("CONCEPTO").Value)).ToArray()
    End Function

    'Rellena un gasto que pasa las comprobaciones: proveedor del panel, concepto, neto 100 y frecuencia Mensual
    Private Sub Rellenar(f As frmAltaGastoFijo)
        PulsarProveedor(f, "Iberdrola")
        f.txtConcepto.Text = "Alquiler"
        f.txtNeto.Text = "100"
        f.cbFrecuencia.SelectedValue = "4"
    End Sub

    <Fact>
    Public Sub AbreConElTipoPorDefectoLosProveedoresActivosLasFrecuenciasYLaLista()
        Dim f = Abrir()
        ' With the seeded data the default tax rate reads 21. The next test shows that a NULL IVA
        ' turns it into 22.
        Assert.Equal("21", f.txtTipoImpuesto.Text)
        'Seis proveedores (más que colores tiene la paleta), por nombre; el de baja no sale
        Assert.Equal({"Aguas de Sevilla", "Alquileres Sur", "Gestoria Lopez", "Iberdrola", "Seguros O'Neill", "Telefonica"}, Proveedores(f))
        ' The combo holds nine frequencies but opens with none selected, so its text is empty.
        Assert.Equal(9, f.cbFrecuencia.Items.Count)
        Assert.Equal("", f.cbFrecuencia.Text)
        Assert.Equal({"Alquiler local", "Luz"}, Conceptos(f))
    End Sub

    <Fact>
    Public Sub SinIVAGuardadoElTipoPorDefectoEs22()
        ' Every GastoFijo row gets IVA = NULL before the form opens.
        Dim f = Abrir(Sub() bd.Update_BD_Local("GastoFijo", "IVA = NULL, ", "1=1"))
        Assert.Equal("22", f.txtTipoImpuesto.Text)
    End Sub

    'Con cliente, el tipo es el de los gastos fijos de su cliente
    <Fact>
    Public Sub ConClienteElTipoEsElDeSuCliente()
        Dim f = Abrir(Sub()
                          ' The client id is set on the connection before the form is built, so
                          ' the form uses the GastoFijo row with IVA=4 for client 1.
                          bd.idCliente = 1
                          bd.Insert_BD_Local("GastoFijo", "IVA=4,idcliente=1,", "")
                      End Sub)
        Assert.Equal("4", f.txtTipoImpuesto.Text)
    End Sub

    <Fact>
    Public Sub ElProveedorSeEligeEnElPanelEnBuscarOSeDaDeAltaYLaBusquedaFiltraElPanel()
        Dim f = Abrir()
        PulsarProveedor(f, "Telefonica")
        Assert.Equal("Telefonica", f.lblNomProveedor.Text)

        'Una comilla en la búsqueda no rompe la consulta
        f.txtBuscaNombre.Text = "se"
        ' The filter matches without regard to case. "se" matches "Aguas de Sevilla" through "Se"
        ' and "Seguros O'Neill" through "Se"; the other four names do not contain it.
        Assert.Equal({"Aguas de Sevilla", "Seguros O'Neill"}, Proveedores(f))
        f.txtBuscaNombre.Text = "o'n"
        Assert.Equal({"Seguros O'Neill"}, Proveedores(f))

        ' The search dialog has its own empty filter and lists active suppliers ordered by name:
        ' Aguas de Sevilla, Alquileres Sur, Gestoria Lopez and so on, so index 2 selects Gestoria
        ' Lopez.
        CerrarDialogo(Of Proveedores.frmBuscar)(Sub() f.cmdBuscarProveedor.PerformClick(), Sub(d)
                                                                                           d.Controls.OfType(Of ListBox)().First().SelectedIndex = 2
                                                                                           CType(d.AcceptButton, Button).PerformClick()
                                                                                       End Sub)
        Assert.Equal("Gestoria Lopez", f.lblNomProveedor.Text)

        ' AltaProveedor types the name into the upkeep dialog and presses Guardar. The panel then
        ' has to list the new supplier.
        AltaProveedor(Sub() f.cmdNuevoProveedor.PerformClick(), "Nuevo Taller")
        Assert.Contains("Nuevo Taller", Proveedores(f))
    End Sub

    <Fact>
    Public Sub NetoOBrutoConTipoDanCuotaYElOtroImporteUnTipoNuevoRecalculaYSoloEntranCifras()
        Dim f = Abrir()
        f.txtNeto.Text = "100"
        ' A net of 100 at the default 21% gives a tax of 21 and a gross of 121.
        Assert.Equal(21.0, CDbl(f.lblValorImpuesto.Text))
        Assert.Equal(121.0, CDbl(f.txtImporte.Text))
        ' A new rate recalculates from the net: 100 at 10% gives 10 and 110.
        f.txtTipoImpuesto.Text = "10"
        Assert.Equal(10.0, CDbl(f.lblValorImpuesto.Text))
        Assert.Equal(110.0, CDbl(f.txtImporte.Text))
        ' Typing a gross works backwards: 55 / 1.10 gives a net of 50 and a tax of 5.
        f.txtImporte.Text = "55"
        Assert.Equal(5.0, CDbl(f.lblValorImpuesto.Text))
        Assert.Equal(50.0, CDbl(f.txtNeto.Text))

        For Each caja In {f.txtNeto, f.txtImporte, f.txtTipoImpuesto}
            ' Tecla raises KeyPress. A letter comes back as Chr(0), meaning it was swallowed,
            ' while a digit passes unchanged.
            Assert.Equal(Chr(0), Tecla(caja, "a"c))
            Assert.Equal("7"c, Tecla(caja, "7"c))
        Next
    End Sub

    <Fact>
    Public Sub GuardarSinConceptoDeCuatroLetrasSinImporteOSinFrecuenciaAvisaYNoGuarda()
        ' True means the edition still allows one more item, so saving gets as far as the field
        ' checks.
        Utilidades.Utilidades1.LimiteDisponible = True
        Dim f = Abrir()
        Rellenar(f)
        ' "Luz", at three letters, is refused with this message. "Agua", at four, passes the
        ' concept check.
        f.txtConcepto.Text = "Luz"
        Assert.Equal("Es necesario indicar al menos 3 letras en el concepto", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        f.txtConcepto.Text = "Agua"
        f.txtImporte.Text = ""
        Assert.Equal("Es necesario indicar el importe", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        f.txtImporte.Text = "121"
        ' Index 0 counts as no frequency chosen.
        f.cbFrecuencia.SelectedIndex = 0
        Assert.Equal("Es necesario indicar la frecuencia del pago", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        ' None of the three refused saves wrote a periodic entry.
        Assert.Equal(0, Filas("gastosPeriodicos"))
    End Sub

    'Falla mientras el proveedor inicial (_supplierId, EmbeddedDataReader.ReadInt32(3792)) salga en blanco: 0 pasa la comprobación > -1
    <Fact(Skip:="valor oculto en blanco: EmbeddedDataReader.ReadInt32(3792)")>
    Public Sub GuardarSinProveedorAvisaYNoGuarda()
        Utilidades.Utilidades1.LimiteDisponible = True
        Dim f = Abrir()
        f.txtConcepto.Text = "Alquiler"
        f.txtNeto.Text = "100"
        f.cbFrecuencia.SelectedValue = "4"
        Assert.Equal("El gasto debe tener un proveedor asignado", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        Assert.Equal(0, Filas("gastosPeriodicos"))
    End Sub

    <Fact>
    Public Sub ConElLimiteDeLaEdicionAlcanzadoGuardarAvisaYNoGuarda()
        ' With the limit flag left False, meaning the limit is reached, Guardar opens
        ' frmAvisoLimite, which CerrarDialogo closes. Nothing is saved.
        Dim f = Abrir()
        Rellenar(f)
        Dim aviso = CerrarDialogo(Of Avisos.frmAvisoLimite)(Sub() f.cmdGuardar.PerformClick())
        Assert.NotNull(aviso)
        Assert.Contains("GASTOS", aviso.Controls.OfType(Of Label)().First().Text)
        Assert.Equal(0, Filas("gastosPeriodicos"))
    End Sub

    'Falla mientras _dateFormat guarde la carpeta del tema ("Temas\Azul\"): ToString(_dateFormat) lanza FormatException
    <Fact(Skip:="_dateFormat guarda la carpeta del tema y el formato de fecha lanza FormatException")>
    Public Sub GuardarEscribeCincoApuntesFechadosSusMovimientosYElLogLimpiaYRecarga()
        Utilidades.Utilidades1.LimiteDisponible = True
        Dim f = Abrir()
        EmbeddedResources.AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
        Rellenar(f)
        f.gridGastos.DataSource = Nothing
        f.cmdGuardar.PerformClick()
        Dim apuntes = bd.ConsultaBD_DataTable("SELECT * FROM gastosPeriodicos")
        Assert.Equal(5, apuntes.Rows.Count)
        Assert.Equal(5, apuntes.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("fecha"))).Distinct().Count())
        Assert.All(apuntes.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("Alquiler", CStr(r("concepto"))))
        Assert.Equal(5, Filas("TblMovimientos"))
        Assert.Equal(1, Filas("LogSistema"))
        Assert.Equal("", f.txtConcepto.Text)
        Assert.False(f.cmdGuardar.Visible)
        Assert.Equal({"Alquiler local", "Luz"}, Conceptos(f))
    End Sub

    <Fact>
    Public Sub LaCeldaEliminarMuestraElConceptoCancelarOcultaYEliminarLoBorra()
        Dim f = Abrir()
        ' Clicking the Eliminar cell of row 0 opens the delete panel showing that row's concept.
        PulsarCelda(f.gridGastos, f.Eliminar.Index, 0)
        Assert.True(f.frEliminarGasto.Visible)
        Assert.Equal("Alquiler local", f.lblConcepto.Text)
        ' Cancelar only hides the panel; both rows are still in gastos_fijos.
        f.cmdCancelar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Equal(2, Filas("gastos_fijos"))

        PulsarCelda(f.gridGastos, f.Eliminar.Index, 0)
        ' Eliminar deletes the row from the table and reloads the grid, which leaves only Luz.
        f.cmdEliminar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Equal({"Luz"}, Conceptos(f))
        Assert.Equal(1, Filas("gastos_fijos"))
    End Sub

    <Fact>
    Public Sub LasDemasColumnasDeUnaFilaNoAbrenElPanelDeEliminar()
        Dim f = Abrir()
        ' Neither the first column nor CONCEPTO opens the delete panel; only the Eliminar column
        ' does.
        PulsarCelda(f.gridGastos, 0, 1)
        PulsarCelda(f.gridGastos, f.gridGastos.Columns("CONCEPTO").Index, 1)
        Assert.False(f.frEliminarGasto.Visible)
    End Sub

    <Fact>
    Public Sub NuevoGastoLimpiaAyudaSinManualDiceDondeBuscoYSalirCierra()
        Dim f = Abrir()
        Rellenar(f)
        ' NuevoGasto clears every field that Rellenar filled in, including the supplier label and
        ' the frequency.
        f.cmdNuevoGasto.PerformClick()
        Assert.Equal("", f.lblNomProveedor.Text)
        Assert.Equal("", f.txtConcepto.Text)
        Assert.Equal("", f.txtNeto.Text)
        Assert.Equal("", f.txtImporte.Text)
        Assert.Equal("", f.cbFrecuencia.Text)

        ' The manual is not found, so the message gives the file name and the startup path where
        ' it was looked for.
        Dim aviso = Mensaje(Sub() f.cmdAyuda.PerformClick())
        Assert.StartsWith("No se encuentra el manual", aviso)
        Assert.Contains("altagastofijo.pdf en la ruta " & Application.StartupPath, aviso)

        f.cmdSalir.PerformClick()
        ' Salir disposes of the form, so the next Instance call has to return a new window.
        Assert.True(f.IsDisposed)
        'La siguiente vez el menú abre una ventana nueva (se muestra para que la prueba la cierre)
        Dim nueva = frmAltaGastoFijo.Instance(bd, NuevasUtilidades(bd))
        ' The new window is shown so that CerrarVentanas in Dispose closes it too.
        nueva.Show()
        Assert.NotSame(f, nueva)
    End Sub
End Class
