Imports System.Reflection

''' <summary>
''' Devolución de gastos (frmDevolucionGastos), abierta como la abre el menú:
''' frmDevolucionGastos.Instance(bd, ut, False, False) sobre una base nueva con seis gastos.
''' Las fechas se guardan como el programa las escribe y filtra mientras su formato oculto
''' (StringTable.GetString(98)/(30298)/(5900)) salga en blanco: Format(fecha, "").
''' Queda sin prueba el diálogo de criterios, que para en un valor oculto: su diseñador crea
''' fuentes de tamaño ReadSingle = 0.
''' </summary>
Public Class FrmDevolucionGastosTests
    Implements IDisposable

    ''' <summary>
    ''' Connection of the test now running: each call to Abrir replaces it, and Filas and the
    ''' preparar callbacks use it, so Abrir must run first.
    ''' </summary>
    Private bd As ConexionBD.ConexionBD

    ''' <summary>
    ''' xUnit disposes the test class after each test, so windows a test leaves open do not carry
    ''' into the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarVentanas()
    End Sub

    'Gastos de hoy: 1 pagado, 2 devuelto al proveedor (estado 3) con vencimiento dentro de un año,
    '3 pendiente con recargo, 4 contabilizado, 6 una devolución; el 5 es de mañana y queda fuera
    Private Function Abrir(Optional preparar As Action = Nothing) As frmDevolucionGastos
        ' Each call starts over on a new connection, so the rows below are the only data the form
        ' sees apart from what preparar adds.
        bd = NuevaConexion()
        ' The insertion order matters: the gastos point to these suppliers as 1 and 2 through
        ' Campo_Proveedor, and gasto 2 is expected to show Ferretería Luna.
        bd.Insert_BD_Local("ProveedorGasto", "ProveedorGasto=Papelería Sol,", "")
        bd.Insert_BD_Local("ProveedorGasto", "ProveedorGasto=Ferretería Luna,", "")
        ' Only Tarjeta is inserted, yet the payment panel lists Efectivo before it, and choosing
        ' Tarjeta is expected to leave 2 in lblNomFPago.Tag.
        bd.Insert_BD_Local("formasPago", "nombre=Tarjeta,", "")
        ' Every gasto gets id_FPago=1, so this cash movement is what the deferred gasto 2 shows as
        ' its vencimiento.
        bd.Insert_BD_Local("movCaja", "idFPago=1,nombre=Recibo en efectivo,fecha=" & Today.ToString("yyyy-MM-dd") & ",", "")
        Dim hoy As String = Fecha(Today)
        ' Each string is a comma-separated list of field=value pairs. The common fields and the
        ' trailing comma that Insert_BD_Local receives are added below.
        For Each g In {"id=1,total=100,totalImpuesto=21,pagadoEnMetalico=100,pagadoConTarjeta=0,pagado=1,Concepto=Material de oficina,Campo_Proveedor=1",
                       "id=2,total=200,totalImpuesto=42,pagadoEnMetalico=0,pagadoConTarjeta=0,pagado=3,Concepto=Herramientas,Campo_Proveedor=2,Nombre_foto=factura2.png,Fecha_Vto=" & Fecha(Today.AddYears(1)),
                       "id=3,total=50,totalImpuesto=10,pagadoEnMetalico=0,pagadoConTarjeta=0,pagado=0,Concepto=Tornillos,Campo_Proveedor=2,Precio_Coste=5",
                       "id=4,total=10,totalImpuesto=2,pagadoEnMetalico=0,pagadoConTarjeta=0,pagado=2,Concepto=Sellos,Campo_Proveedor=1",
                       "id=5,total=999,totalImpuesto=0,pagado=0,Concepto=Mañana,Campo_Proveedor=1,Fecha=" & Fecha(Today.AddDays(1)),
                       "id=6,Precio=-121,Tarifa1=-21,pagado=1,Campo_Devolucion=1,Concepto=Devolución,Campo_Proveedor=2"}
            ' Only gasto 5 sets its own date. Fecha_Vto= does not contain the text Fecha=, so
            ' gasto 2 still gets today's date here.
            If Not g.Contains("Fecha=") Then g &= ",Fecha=" & hoy
            ' Base_Imp, PrcTarifa1 and id_FPago are the same for all six gastos; the per-gasto
            ' fields come first.
            bd.Insert_BD_Local("gastos", g & ",Base_Imp=21,PrcTarifa1=21,id_FPago=1,", "")
        Next
        ' Two payments for gasto 2 (idPadre=2), numbered 1 and 2. The history grid lists them as
        ' 100 and 50, and a later test deletes number 2.
        For Each p In {"numPago=1,ImportePago=100", "numPago=2,ImportePago=50"}
            bd.Insert_BD_Local("dBGastos", "idPadre=2,fecha=" & Today.ToString("yyyy-MM-dd") & ",FormaPago=Efectivo," & p & ",", "")
        Next
        ' preparar runs after the base data and before the form is created, so its inserts and its
        ' changes to bd (cliente, tienda) are already in place for the first load.
        If preparar IsNot Nothing Then preparar()
        Dim f = frmDevolucionGastos.Instance(bd, NuevasUtilidades(bd), False, False)
        ' The form must be shown: a child control's Visible and Focused stay False while its form
        ' is hidden, and the tests assert on both.
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Finds the row by numGasto rather than by position, because filtering and deletions change
    ''' row indexes; First throws if the gasto is not listed.
    ''' </summary>
    Private Function Fila(f As frmDevolucionGastos, id As Long) As DataGridViewRow
        Return f.gridGastos.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("numGasto").Value) = id)
    End Function

    Private Sub Elegir(f As frmDevolucionGastos, id As Long)
        PulsarCelda(f.gridGastos, f.gridGastos.Columns("numGasto").Index, Fila(f, id).Index)
    End Sub

    ''' <summary>
    ''' Counts the rows of a table in the current bd, straight from the database rather than from
    ''' the grid.
    ''' </summary>
    Private Function Filas(tabla As String) As Integer
        Return bd.ConsultaBD_DataTable("SELECT 1 FROM " & tabla).Rows.Count
    End Function

    <Fact>
    Public Sub ListaLosGastosDelPeriodoConSuEstadoVencimientoColorImportesYTotales()
        Dim f = Abrir()
        ' Gasto 5 is dated tomorrow, so it is missing from the list.
        Assert.Equal({1L, 2L, 3L, 4L, 6L}, f.gridGastos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells("numGasto").Value)).ToArray())
        Assert.Equal(Fecha(Today), f.lblHasta.Text)
        Assert.Equal("Abierta", Fila(f, 3).Cells("colEstado").Value)
        Assert.Equal("Contabilizada", Fila(f, 4).Cells("colEstado").Value)
        'Colores de la leyenda: pendiente, diferido (vence después de la fecha del gasto) y contabilizado
        Assert.Equal(f.Panel10.BackColor, Fila(f, 3).DefaultCellStyle.BackColor)
        ' Gasto 2 has a Fecha_Vto one year after its own date, which makes it deferred.
        Assert.Equal(f.Panel11.BackColor, Fila(f, 2).DefaultCellStyle.BackColor)
        Assert.Equal(f.Panel8.BackColor, Fila(f, 4).DefaultCellStyle.BackColor)
        'Vencimiento futuro: el movimiento de caja de su forma de pago
        Assert.Equal(Fecha(Today.AddYears(1)), Fila(f, 2).Cells("FechaPago").Value)
        Assert.Equal("Recibo en efectivo", Fila(f, 2).Cells("colVencimiento").Value)
        'Sin diferir: base 50 + cuota al 21 % (10,5) + recargo; diferido: el total lleva el 21 %
        Assert.Equal(60.5, CDbl(Fila(f, 3).Cells("colImporte").Value))
        ' 200 / 1.21 = 165.289256…, compared to six decimals.
        Assert.Equal(200 / 1.21, CDbl(Fila(f, 2).Cells("colBaseImp").Value), 6)
        ' Gasto 6 has no total field; its importe comes from Precio = -121.
        Assert.Equal(-121.0, CDbl(Fila(f, 6).Cells("importe").Value))
        'Totales: el impuesto suma el recargo; el pendiente es el total menos la deuda (lo pagado)
        Assert.Equal(360.0, CDbl(f.txtTotal.Text))
        Assert.Equal(80.0, CDbl(f.txtTotalImpuesto.Text))
        Assert.Equal(435.0, CDbl(f.txtTotalNeto.Text))
        Assert.Equal(100.0, CDbl(f.txtTotalPendiente.Text))
    End Sub

    'Con cliente y tienda solo salen y suman los gastos de ese cliente
    <Fact>
    Public Sub ConClienteYTiendaListaSoloLosGastosDeSuCliente()
        Dim f = Abrir(Sub()
                          bd.idCliente = 7
                          bd.tienda = 2
                          bd.Insert_BD_Local("clientes", "codigo=7,presSoloNombre=1,nombre=Ana,tienda=2,", "")
                          bd.Update_BD_Local("gastos", "cliente = 7, nombreCliente = 'Ana', tienda = 2, ", "id IN (1, 3)")
                      End Sub)
        Assert.Equal({1L, 3L}, f.gridGastos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells("numGasto").Value)).ToArray())
        ' 150 = 100 + 50, the totals of gastos 1 and 3.
        Assert.Equal(150.0, CDbl(f.txtTotal.Text))
    End Sub

    <Fact>
    Public Sub PulsarUnGastoLoMuestraConSusAccionesYDevolverSoloSiEstaDevueltoOEsUnaDevolucion()
        Dim f = Abrir()
        'Sin un gasto elegido no hay acciones (Eliminar gasto no tendría fila)
        Assert.False(f.frAcciones.Visible)
        Elegir(f, 2)
        ' 242 = total 200 + tax 42 of gasto 2.
        Assert.Equal({"2", Fecha(Today), "Ferretería Luna", "242"}, {f.lblNumero.Text, f.lblFecha.Text, f.lblNomProveedor.Text, f.lblImporteGasto.Text})
        Assert.True(f.frAcciones.Visible)
        ' Gasto 2 has pagado=3 (returned), so it can be returned; gasto 3 is pending and cannot,
        ' and gasto 6 can because it has Campo_Devolucion=1.
        Assert.True(f.cmdDevolverGasto.Visible)
        Assert.False(f.cmdDevolucion.Visible)
        Elegir(f, 3)
        Assert.Equal("Tornillos", Fila(f, 3).Cells("concepto").Value)
        Assert.True(f.frAcciones.Visible)
        Assert.False(f.cmdDevolverGasto.Visible)
        Elegir(f, 6)
        Assert.True(f.cmdDevolverGasto.Visible)
    End Sub

    <Fact>
    Public Sub DevolverAbreElPanelConFormasDePagoHistoricoYLineasDeImpuesto()
        'Una sola línea de impuesto: antes la rejilla leía su segunda fila y fallaba
        Dim f = Abrir(Sub() bd.Insert_BD_Local("Gastos_Detalles", "IdGasto=2,TipoImpuesto=21,PBase=100,BaseIvaIncluido=242,ImporteIva=42,BaseIRPF=0,", ""))
        Elegir(f, 2)
        f.cmdDevolverGasto.PerformClick()
        Assert.True(f.frCambioEstado.Visible)
        ' The history button stays hidden while the return panel is open and comes back after
        ' cmdSalir.
        Assert.False(f.cmdHistorial.Visible)
        Assert.Equal({"Ferretería Luna", "Herramientas", "242"}, {f.lblProveedor.Text, f.lblconcepto.Text, f.lblImporte.Text})
        Assert.Equal({"Efectivo", "Tarjeta"}, f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().Select(Function(b) b.TextoBoton).ToArray())
        Assert.Equal({100.0, 50.0}, f.gridHistPagos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells("ImportePago").Value)).ToArray())
        Assert.Equal(1, f.gridImpuesto.Rows.Count)
        Assert.Equal({200.0, 200.0}, {CDbl(f.gridImpuesto.Rows(0).Cells("BaseIva").Value), CDbl(f.gridImpuesto.Rows(0).Cells("Base").Value)})
        'La línea pulsada da el importe a pagar; el botón de la forma de pago la elige
        PulsarCelda(f.gridImpuesto, f.gridImpuesto.Columns("TotalIva").Index, 0)
        ' 242 is the BaseIvaIncluido of the only detail line; clicking it fills both the pending
        ' amount and the amount to pay.
        Assert.Equal({"242", "242"}, {f.lblPendientePago.Text, f.txtPago.Text})
        ' Last() is the Tarjeta entry; the click goes to the Button held in Controls(0) of the
        ' panel object.
        CType(f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().Last().Controls(0), Button).PerformClick()
        Assert.Equal("Tarjeta", f.lblNomFPago.Text)
        Assert.Equal(2L, CLng(f.lblNomFPago.Tag))
        f.cmdSalir.PerformClick()
        Assert.True(f.cmdHistorial.Visible)
    End Sub

    <Fact>
    Public Sub GuardarLaDevolucionEscribeElGastoDevueltoSusImpuestosYLaCaja()
        'El gasto tiene factura (factura2.png) y no se elige archivo en el panel: la devolución la nombra sin copiarla
        Dim f = Abrir(Sub() bd.Insert_BD_Local("Gastos_Detalles", "IdGasto=2,TipoImpuesto=21,PBase=100,BaseIvaIncluido=242,ImporteIva=42,BaseIRPF=0,", ""))
        ' The employee permissions must be set before saving.
        EmbeddedResources.AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
        Elegir(f, 2)
        f.cmdDevolverGasto.PerformClick()
        PulsarCelda(f.gridImpuesto, f.gridImpuesto.Columns("TotalIva").Index, 0)
        CType(f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().Last().Controls(0), Button).PerformClick()
        ' Only 121 of the pending 242 is returned.
        f.txtPago.Text = "121"
        f.cmdGuardarPago.PerformClick()
        ' Saving adds one gasto (the return, making 7), one gastosimp row and one caja movement.
        Assert.Equal({7, 1, 1}, {Filas("gastos"), Filas("gastosimp"), Filas("caja")})
        'Los 121 devueltos al 21 % de la línea: base 100 y cuota 21
        Dim impuestos = bd.ConsultaBD_DataTable("SELECT Base_Imponible, Impuesto1, Prc_Impuesto1 FROM gastosimp").Rows(0)
        ' The amounts are negative because they are returned: 121 / 1.21 = 100 base, and 100 × 21
        ' % = 21 tax.
        Assert.Equal({-100.0, -21.0, 21.0}, {CDbl(impuestos(0)), CDbl(impuestos(1)), CDbl(impuestos(2))})
        Assert.Equal(1, bd.ConsultaBD_DataTable("SELECT 1 FROM gastos WHERE Campo_Devolucion=1 AND Nombre_foto='factura2.png'").Rows.Count)
    End Sub

    <Fact>
    Public Sub GuardarSinFormaDePagoPideConfirmarYConMasDeLoPendienteAvisaSinGuardar()
        Dim f = Abrir()
        Elegir(f, 2)
        f.cmdDevolverGasto.PerformClick()
        Assert.Equal("242", f.lblPendientePago.Text)
        f.txtPago.Text = "100"
        ' Cancel declines the question, so nothing is saved. The first panel entry (Efectivo) is
        ' then chosen so the next check reaches the amount limit.
        Assert.Equal("No ha elegido forma de pago. ¿Desea cambiar el estado del gasto?", Mensaje(Sub() f.cmdGuardarPago.PerformClick(), DialogResult.Cancel))
        CType(f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().First().Controls(0), Button).PerformClick()
        ' 300 is more than the pending 242.
        f.txtPago.Text = "300"
        Assert.Equal("El importe a pagar no puede ser mayor que el pendiente de pago.", Mensaje(Sub() f.cmdGuardarPago.PerformClick()))
        ' The panel stays open and nothing is written: still 6 gastos and no caja row.
        Assert.True(f.frCambioEstado.Visible)
        Assert.Equal(6, Filas("gastos"))
        Assert.Equal(0, Filas("caja"))
    End Sub

    <Fact>
    Public Sub ModificarAbreLosCamposPorSusIconosLasFechasTomanElFocoYGuardarNoFalla()
        Dim f = Abrir()
        Elegir(f, 2)
        ' In modify mode, cmdDevolverGasto gets an image and opens the same panel with the labels
        ' of a modification.
        f.cmdModificar.PerformClick()
        Assert.NotNull(f.cmdDevolverGasto.Image)
        f.cmdDevolverGasto.PerformClick()
        Assert.Equal({"Importe pagado:", "Importe devuelto:"}, {f.Label17.Text, f.Label20.Text})
        Assert.True(f.frInfoModificacion.Visible)
        Assert.False(f.txtPago.Visible Or f.frFPago.Visible)
        Assert.True(f.PictureBox2.Visible And f.picCambiarFecha.Visible)
        Pulsar(f.picCambiaProveedor)
        Assert.True(f.cbProveedoresMod.Visible)
        Pulsar(f.picCambiaConcepto)
        Assert.True(f.txtConceptoMod.Visible)
        Assert.Equal("Herramientas", f.txtConceptoMod.Text)
        ' The field being edited turns yellow and goes back to white once another icon is clicked.
        Assert.Equal(Color.Yellow, f.txtConceptoMod.BackColor)
        Pulsar(f.picCambiaImporte)
        Assert.True(f.txtImporteMod.Visible)
        Assert.Equal("242", f.txtImporteMod.Text)
        Assert.Equal(Color.White, f.txtConceptoMod.BackColor)
        Pulsar(f.picCambiarFecha)
        Assert.True(f.dtpFechaGasto.Focused)
        Pulsar(f.PictureBox2)
        Assert.True(f.dtpFechaPago.Focused)
        'Sin importe a pagar (oculto en este modo) guardar no convierte el texto vacío ni guarda
        Assert.Null(Mensaje(Sub() f.cmdGuardarPago.PerformClick()))
        Assert.Equal(6, Filas("gastos"))
    End Sub

    <Fact>
    Public Sub EliminarQuitaElGastoTrasSuPanelYLaCeldaEliminarQuitaElPagoConfirmado()
        Dim f = Abrir()
        Elegir(f, 3)
        f.cmdEliminarGasto.PerformClick()
        Assert.True(f.frEliminarGasto.Visible)
        Assert.Equal({"3", "Ferretería Luna", "Tornillos", "50"}, {f.txtNumero.Text, f.txtProveedor.Text, f.txtConcepto.Text, f.txtImporte.Text})
        ' Cancel closes the panel without deleting: the table still has 6 gastos.
        f.cmdCancelar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Equal(6, Filas("gastos"))
        f.cmdEliminarGasto.PerformClick()
        ' Confirming removes gasto 3 from the table and from the grid.
        f.cmdEliminar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Equal(5, Filas("gastos"))
        Assert.DoesNotContain(3L, f.gridGastos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells("numGasto").Value)))

        Elegir(f, 2)
        f.cmdDevolverGasto.PerformClick()
        Dim borrar = f.gridHistPagos.Columns("Eliminar").Index
        ' The second history row is payment 2. Answering No keeps both rows.
        Assert.Equal("¿ Está usted seguro de que desea eliminar el pago 2?", Mensaje(Sub() PulsarCelda(f.gridHistPagos, borrar, 1), DialogResult.No))
        Assert.Equal(2, f.gridHistPagos.Rows.Count)
        Mensaje(Sub() PulsarCelda(f.gridHistPagos, borrar, 1), DialogResult.Yes)
        Assert.Equal(1, f.gridHistPagos.Rows.Count)
        ' Only payment number 1 of gasto 2 remains in dBGastos.
        Assert.Equal(1L, CLng(bd.ConsultaBD_DataTable("SELECT numPago FROM dBGastos").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub FacturaSinImagenOAusenteAvisaMovimientosVaYVuelveAyudaAvisaYSalirCierraPanelYVentana()
        Dim f = Abrir()
        Elegir(f, 3)
        ' Gasto 3 has no Nombre_foto.
        Assert.Equal("No hay imagen con ese securityKey 3.", Mensaje(Sub() f.cmdVerFactura.PerformClick()))
        Elegir(f, 2)
        ' Gasto 2's factura2.png is looked up under an Archivos folder, where it does not exist.
        Assert.Contains("Archivos\factura2.png>"" no existe", Mensaje(Sub() f.cmdVerFactura.PerformClick()))
        Assert.Equal("No se encuentra el manual devolución de gastos.pdf en la carpeta " & Application.StartupPath & "\Manuales",
                     Mensaje(Sub() f.cmdAyuda.PerformClick()))

        f.cmdVerMovimientos.PerformClick()
        ' The movements panel replaces the data panel, and Button3 swaps them back.
        Assert.True(f.frMovimientos.Visible)
        Assert.False(f.frDatos.Visible)
        Assert.Equal("Movimiento de la cuenta Nº2", f.Label31.Text)
        f.Button3.PerformClick()
        Assert.False(f.frMovimientos.Visible)
        Assert.True(f.frDatos.Visible)

        f.cmdDevolverGasto.PerformClick()
        ' The first cmdSalir closes only the return panel; the second one closes the window.
        f.cmdSalir.PerformClick()
        Assert.False(f.frCambioEstado.Visible)
        Assert.True(f.Visible)
        f.cmdSalir.PerformClick()
        Assert.Empty(Abiertas(Of frmDevolucionGastos)())
    End Sub
End Class
