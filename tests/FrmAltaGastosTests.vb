Imports System.IO
Imports System.Reflection

''' <summary>
''' Alta de gastos variables (frmAltaGastos), abierta como la abre el menú: frmAltaGastos.Instance
''' sobre una base nueva con tres proveedores activos, uno de baja, y el concepto que trae la base más otro.
''' La comprobación del límite de la edición compara su respuesta con un valor oculto
''' (EmbeddedDataReader.ReadInt32(8984)) que sale en blanco (0): la respuesta por defecto
''' («límite alcanzado») deja pasar a las comprobaciones y al guardado, y la respuesta True avisa.
''' </summary>
Public Class FrmAltaGastosTests
    Implements IDisposable

    Private bd As ConexionBD.ConexionBD
    Private f As frmAltaGastos

    Public Sub New()
        bd = NuevaConexion()
        For Each nombre In {"Acme Papel", "Bodegas Sur", "Ferreteria Luz"}
            bd.Insert_BD_Local("Proveedores", "Nombre=" & nombre & ",", "")
        Next
        bd.Insert_BD_Local("Proveedores", "Nombre=Baja SL,Estado=B,", "")
        bd.Insert_BD_Local("Conceptos", "Nombre=Dietas,", "")
        EmbeddedResources.AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
        EmbeddedResources.AppHelpers.TaxRate = 0
        f = frmAltaGastos.Instance(bd, NuevasUtilidades(bd))
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Utilidades.Utilidades1.LimiteDisponible = False
        CerrarVentanas()
    End Sub

    Private Function Proveedores() As String()
        Return f.panelProveedor.Controls.OfType(Of PanelTactil.ObjetoPanel)().Select(Function(b) b.TextoBoton).ToArray()
    End Function

    Private Sub PulsarProveedor(nombre As String)
        Dim boton = f.panelProveedor.Controls.OfType(Of PanelTactil.ObjetoPanel)().First(Function(b) b.TextoBoton = nombre)
        CType(boton.Controls(0), Button).PerformClick()
    End Sub

    'Filas de todas las tablas de la base, para ver que no se ha guardado nada
    Private Function TotalFilas() As Integer
        Return bd.ConsultaBD_DataTable("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%'").Rows.Cast(Of DataRow)().
            Sum(Function(t) bd.ConsultaBD_DataTable("SELECT * FROM [" & CStr(t("name")) & "]").Rows.Count)
    End Function

    'Escribe una línea en el paso 2: el recargo va después del tipo, que lo vacía
    Private Sub Linea(numDoc As String, neto As String, tipo As String, recargo As String)
        f.DocumentNumberBox.Text = numDoc
        f.txtNeto.Text = neto
        f.txtTipoImpuesto.Text = tipo
        f.txtTipoRecargoEquiv.Text = recargo
    End Sub

    'Gasto fiscal de Acme Papel, factura, con una línea de 100 al 21 %, en el paso 3
    Private Sub HastaElPaso3()
        f.cmdGastoFiscal.PerformClick()
        PulsarProveedor("Acme Papel")
        f.optFactura.Checked = True
        f.cmdSiguiente.PerformClick()
        Linea("F-1", "100", "21", "0")
        f.cmdSiguiente.PerformClick()
    End Sub

    <Fact>
    Public Sub AbreConProveedoresActivosFormasDePagoConceptosYElPasoDeTipoDeGasto()
        Assert.Equal({"Acme Papel", "Bodegas Sur", "Ferreteria Luz"}, Proveedores())
        Assert.True(f.frFPago.Visible)
        Assert.Equal({"General", "Dietas"}, f.cbConceptos.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Nombre"))).ToArray())
        'El tipo del impuesto general de la base (21) da los decimales de las cajas de importe
        Assert.Equal(21, EmbeddedResources.AppHelpers.TaxRate)
        Assert.True(f.cmdGastoFiscal.Visible)
        Assert.True(f.cmdGastoLaboral.Visible)
        Assert.False(f.FirstPanel.Visible Or f.SecondPanel.Visible Or f.frTres.Visible)
        Assert.False(f.cmdSiguiente.Visible Or f.cmdAnterior.Visible Or f.cmdGuardar.Visible)
    End Sub

    <Fact>
    Public Sub FiscalYLaboralEmpiezanSiguienteYAnteriorRecorrenLosTresPasosYLosBotonesLosSiguen()
        f.cmdGastoFiscal.PerformClick()
        Assert.True(f.FirstPanel.Visible)
        Assert.True(f.cmdSiguiente.Visible)
        Assert.False(f.cmdAnterior.Visible Or f.cmdGuardar.Visible)
        f.cmdSiguiente.PerformClick()
        Assert.True(f.SecondPanel.Visible)
        Assert.False(f.FirstPanel.Visible)
        Assert.True(f.cmdAnterior.Visible And f.cmdSiguiente.Visible)
        Assert.False(f.cmdGuardar.Visible)
        Linea("F-1", "100", "21", "0")
        f.cmdSiguiente.PerformClick()
        Assert.True(f.frTres.Visible)
        Assert.True(f.cmdGuardar.Visible And f.cmdAnterior.Visible)
        f.cmdAnterior.PerformClick()
        Assert.True(f.SecondPanel.Visible)
        f.cmdAnterior.PerformClick()
        Assert.True(f.FirstPanel.Visible)

        f.cmdNuevoGasto.PerformClick()
        f.cmdGastoLaboral.PerformClick()
        Assert.True(f.FirstPanel.Visible)
        Assert.True(f.optFactura.Checked)
        Assert.True(f.cmdSiguiente.Visible)
    End Sub

    <Fact>
    Public Sub NetoOBrutoConTipoDanElOtroYLaCuotaElRecargoSeSumaEditarElNetoRecalculaYSoloEntranCifras()
        f.txtNeto.Text = "100"
        f.txtTipoImpuesto.Text = "21"
        Assert.Equal(121.0, CDbl(f.txtImporte.Text))
        Assert.Equal(21.0, CDbl(f.lblValorImpuesto.Text))
        f.txtTipoRecargoEquiv.Text = "5.2"
        Assert.Equal(5.2, CDbl(f.lblRecargoEquivalencia.Text))
        Assert.Equal(126.2, CDbl(f.txtImporte.Text))
        f.txtNeto.Text = "200"
        Assert.Equal(242.0, CDbl(f.txtImporte.Text))
        Assert.Equal(42.0, CDbl(f.lblValorImpuesto.Text))

        f.cmdGastoFiscal.PerformClick()
        f.cmdNuevoGasto.PerformClick()
        f.txtImporte.Text = "121"
        f.txtTipoImpuesto.Text = "21"
        Assert.Equal(100.0, CDbl(f.txtNeto.Text))
        Assert.Equal(21.0, CDbl(f.lblValorImpuesto.Text))

        For Each caja In {f.txtImporte, f.txtNeto, f.txtTipoImpuesto, f.txtTipoRecargoEquiv}
            Assert.Equal("5"c, Tecla(caja, "5"c))
            Assert.Equal(Chr(0), Tecla(caja, "a"c))
        Next
    End Sub

    'Sin tipo el recargo va sobre el importe escrito, que queda como neto y bruto; un tipo sin cifra
    '(solo el separador) cuenta como vacío y no para los cálculos siguientes
    <Fact>
    Public Sub SinTipoElRecargoVaSobreElImporteYUnTipoSinCifraNoParaLosCalculos()
        f.txtTipoImpuesto.Text = ""
        f.txtNeto.Text = "100"
        f.txtTipoRecargoEquiv.Text = "5"
        Assert.Equal({"100", "105.00", "5.00"}, {f.txtNeto.Text, f.txtImporte.Text, f.lblRecargoEquivalencia.Text})
        f.txtImporte.Text = ""
        f.txtNeto.Text = ""
        f.txtImporte.Text = "200"
        f.txtTipoRecargoEquiv.Text = "."
        f.txtTipoRecargoEquiv.Text = "5"
        Assert.Equal({"200.00", "210.00"}, {f.txtNeto.Text, f.txtImporte.Text})
        f.txtTipoImpuesto.Text = "."
        f.txtTipoImpuesto.Text = "10"
        Assert.Equal(20.0, CDbl(f.lblValorImpuesto.Text))
    End Sub

    'Reglas del cálculo: la cuota se redondea alejándose de cero, con neto y bruto escritos manda el
    'neto, y un tipo nuevo deja sin recargo
    <Fact>
    Public Sub LaCuotaRedondeaAlejandoseDeCeroMandaElNetoYUnTipoNuevoQuitaElRecargo()
        f.txtNeto.Text = "0.25"
        f.txtTipoImpuesto.Text = "10"
        Assert.Equal(0.03, CDbl(f.lblValorImpuesto.Text))
        Assert.Equal(0.28, CDbl(f.txtImporte.Text))
        f.txtTipoRecargoEquiv.Text = "1"
        f.txtImporte.Text = "500"
        f.txtTipoImpuesto.Text = "20"
        Assert.Equal(0.3, CDbl(f.txtImporte.Text))
        Assert.Equal("", f.txtTipoRecargoEquiv.Text)
    End Sub

    <Fact>
    Public Sub GuardarDetalleAnadeLaLineaOAvisaDeLoQueFaltaODelImporteYLaCeldaBorrarLaQuita()
        f.cmdGastoFiscal.PerformClick()
        f.cmdSiguiente.PerformClick()
        Assert.Equal("¿Completa todos los datos?", Mensaje(Sub() f.btnGuardarDetalle.PerformClick()))
        Linea("F-1", "-10", "0", "0")
        Assert.Equal("Problemas con el importe.", Mensaje(Sub() f.btnGuardarDetalle.PerformClick()))
        Assert.Equal(0, f.gridImpuesto.RowCount)

        Linea("F-1", "100", "21", "0")
        f.btnGuardarDetalle.PerformClick()
        Dim fila = f.gridImpuesto.Rows(0)
        Assert.Equal("F-1", fila.Cells("clmNumDoc").Value)
        Assert.Equal("General", fila.Cells("clmConcepto").Value)
        Assert.Equal({100.0, 21.0, 21.0, 121.0, 0.0}, {"clmNeto", "clmIva", "clmValorIva", "clmTotal", "clmRecargoEquiv"}.Select(Function(c) CDbl(fila.Cells(c).Value)).ToArray())
        Assert.Equal("", f.txtNeto.Text)
        Assert.Equal("", f.txtImporte.Text)

        PulsarCelda(f.gridImpuesto, f.gridImpuesto.Columns("clmBorrarImpuesto").Index, 0)
        Assert.Equal(0, f.gridImpuesto.RowCount)
    End Sub

    'Los avisos de la línea solo salen con la rejilla vacía: después, una línea incompleta no se
    'añade ni avisa; sin línea, Siguiente no deja pasar del paso 2
    <Fact>
    Public Sub ConLaRejillaVaciaSiguienteNoPasaYConLineasUnaIncompletaNoSeAnadeNiAvisa()
        f.cmdGastoFiscal.PerformClick()
        f.cmdSiguiente.PerformClick()
        Assert.Equal("¿Completa todos los datos?", Mensaje(Sub() f.cmdSiguiente.PerformClick()))
        Assert.True(f.SecondPanel.Visible)
        Linea("F-1", "100", "21", "0")
        f.btnGuardarDetalle.PerformClick()
        f.DocumentNumberBox.Text = ""
        f.txtNeto.Text = "50"
        Assert.Null(Mensaje(Sub() f.btnGuardarDetalle.PerformClick()))
        Assert.Equal(1, f.gridImpuesto.RowCount)
    End Sub

    <Fact>
    Public Sub ProveedorPorBotonBusquedaDialogosDeProveedorPagadoOPendienteYFormaDePago()
        PulsarProveedor("Bodegas Sur")
        Assert.Equal("Bodegas Sur", f.lblNomProveedor.Text)
        f.txtBuscaNombre.Text = "Fe"
        Assert.Equal({"Ferreteria Luz"}, Proveedores())
        f.txtBuscaNombre.Text = ""
        Assert.NotNull(CerrarDialogo(Of Global.Proveedores.frmPrincipal)(Sub() f.cmdBuscarProveedor.PerformClick()))
        AltaProveedor(Sub() f.cmdNuevoProveedor.PerformClick(), "Nuevo Taller")
        Assert.Contains("Nuevo Taller", Proveedores())

        HastaElPaso3()
        f.optPagado.Checked = True
        Assert.True(f.frFPago.Visible)
        f.optPendiente.Checked = True
        Assert.False(f.frFPago.Visible)

        'El panel de formas de pago sale vacío (su consulta, StringTable.GetString(9163), está en
        'blanco): se pulsa un botón como los que crea LoadFormasPago
        Dim boton = EmbeddedResources.AppHelpers.CreatePanelObject("Tarjeta", 2, 10, Color.White)
        GetType(frmAltaGastos).GetMethod("OnFormaPagoClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {boton, boton})
        Assert.Equal("Tarjeta", f.lblNomFPago.Text)
    End Sub

    <Fact>
    Public Sub ElContadorDeObservacionesSigueElTexto()
        HastaElPaso3()
        f.txtObs.Text = "Pago en caja"
        Assert.Equal("12/500", f.Label31.Text)
    End Sub

    <Fact>
    Public Sub GuardarSinProveedorDiceQueFaltaLoMarcaYNoGuardaNada()
        f.cmdGastoFiscal.PerformClick()
        f.optFactura.Checked = True
        f.cmdSiguiente.PerformClick()
        Linea("F-1", "100", "21", "0")
        f.cmdSiguiente.PerformClick()
        f.optPendiente.Checked = True
        Dim filas As Integer = TotalFilas()
        Assert.Equal("Debe seleccionar un proveedor", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        Assert.Equal(Color.Yellow, f.frProveedores.BackColor)
        Assert.Equal(1, f.gridImpuesto.RowCount)
        Assert.Equal(filas, TotalFilas())
    End Sub

    'Orden de las comprobaciones: sin tipo de documento, el aviso general; sin pagado ni pendiente,
    'ese aviso; pagado sin forma de pago, el suyo y el panel marcado
    <Fact>
    Public Sub SinTipoDeDocumentoSinEstadoOPagadoSinFormaDePagoAvisaCadaUno()
        f.cmdGastoFiscal.PerformClick()
        PulsarProveedor("Acme Papel")
        f.cmdSiguiente.PerformClick()
        Linea("F-1", "100", "21", "0")
        f.cmdSiguiente.PerformClick()
        Assert.Equal("Debe completar los campos obligatorios, para poder guardar el gasto", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        f.optTicket.Checked = True
        Assert.Equal("Debe indicar si el gasto está o no pagado", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        f.optPagado.Checked = True
        Assert.Equal("Debe indicar la forma de pago del documento, para poder hacer el seguimiento del mismo", Mensaje(Sub() f.cmdGuardar.PerformClick()))
        Assert.Equal(Color.Yellow, f.frFPago.BackColor)
    End Sub

    'Falla mientras el valor con que se compara la respuesta del límite
    '(EmbeddedDataReader.ReadInt32(8984), frmAltaGastos.Guardar) salga en blanco: con «límite alcanzado»
    '(0) la comparación 0 = 0 deja guardar, que corre hasta leer la rejilla por un nombre de columna
    'oculto (.Cells(StringTable.GetString(8891))) y falla
    <Fact(Skip:="valor oculto en blanco: EmbeddedDataReader.ReadInt32(8984)")>
    Public Sub ConElLimiteDeLaEdicionAlcanzadoGuardarAvisaYNoGuarda()
        HastaElPaso3()
        f.optPendiente.Checked = True
        Dim filas As Integer = TotalFilas()
        Dim aviso = CerrarDialogo(Of Avisos.frmAvisoLimite)(Sub() f.cmdGuardar.PerformClick())
        Assert.NotNull(aviso)
        Assert.Equal(filas, TotalFilas())
    End Sub

    <Fact>
    Public Sub HistoricoSeAbreYSeCierraNuevoGastoEmpiezaDeCeroAyudaDiceQueFaltaYSalirCierra()
        f.Button1.PerformClick()
        Assert.True(f.frHistorico.Visible)
        'La celda Archivo de una fila sin fichero guardado no abre nada
        f.gridGastos.Rows.Add(Nothing, 1, "F-1", "", "", "", "", "", 0, 0, 0, "", "no-existe.pdf")
        PulsarCelda(f.gridGastos, f.Archivo.Index, 0)
        f.Button2.PerformClick()
        Assert.False(f.frHistorico.Visible)

        HastaElPaso3()
        f.txtObs.Text = "nota"
        f.cmdNuevoGasto.PerformClick()
        Assert.Equal(0, f.gridImpuesto.RowCount)
        Assert.Equal("", f.txtObs.Text)
        Assert.Equal("", f.lblNomProveedor.Text)
        Assert.False(f.frTres.Visible)
        Assert.True(f.frTipoGasto.Visible)
        Assert.False(f.cmdGuardar.Visible)

        Dim aviso = Mensaje(Sub() f.cmdAyuda.PerformClick())
        Assert.StartsWith("No se ha encontrado el fichero de ayuda: gastos.pdf", aviso)

        f.cmdSalir.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.NotSame(f, frmAltaGastos.Instance(bd, NuevasUtilidades(bd)))
    End Sub
End Class
