Imports System.IO
Imports System.Reflection

''' <summary>
''' Histórico de gastos (frmHistoricoGastos), abierto como lo abren los dos botones del menú:
''' frmHistoricoGastos.Instance(bd, ut, False, False) sobre una base nueva con cinco gastos de hoy
''' (gastosVar, con su fila de tblgastos) y uno del año que viene, fuera del periodo.
''' Las fechas se guardan como el programa las escribe y filtra mientras su formato oculto
''' (StringTable.GetString(30298)) salga en blanco: Format(fecha, "").
''' Sin prueba, por valores ocultos en blanco: el diálogo de criterios (su diseñador crea fuentes
''' de tamaño ReadSingle = 0), "ver movimientos" y "volver" (ReadInt32(26680/26684/26728/26884/26888)
''' ocultan los dos paneles) y las líneas de impuesto (CargarGridDetalles: SQL GetString(25961)).
''' Tampoco "ver factura" con el archivo presente ni el vídeo: Process.Start de un archivo o de
''' una dirección falla en Mono 6.8 (Win32Exception).
''' </summary>
Public Class FrmHistoricoGastosTests
    Implements IDisposable

    Private bd As ConexionBD.ConexionBD

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarVentanas()
    End Sub

    '1 pendiente; pagados: 2 (con un pago de 121), 3 liquidación de proveedor (con un pago), 4 con
    'literal y factura adjunta ausente, 5 sin proveedor; el 6 es del año que viene. Sin empleado y,
    'salvo el 4, sin factura (nulos)
    Private Function Abrir() As frmHistoricoGastos
        bd = NuevaConexion()
        bd.Insert_BD_Local("proveedores", "cod_proveedor=1,nombre_proveedor=Papelería Sol,", "")
        bd.Insert_BD_Local("proveedores", "cod_proveedor=2,nombre_proveedor=Limpiezas Norte,", "")
        bd.Insert_BD_Local("Heroe", "ID_Tienda=2,Nom_paquete=Gastos,Ref_Instrucciones=R1,Nom_Ayuda=A1,", "")
        Dim hoy As String = Fecha(Today)
        For Each g In {"id=1,pagado=0,codProveedor=2,baseImponible=10,Impuesto1=2.1,importe=12.1,concepto=Café",
                       "id=2,pagado=1,codProveedor=1,baseImponible=100,Impuesto1=21,importe=121,concepto=Folios",
                       "id=3,pagado=1,codProveedor=1,baseImponible=50,Impuesto1=10.5,importe=60.5,concepto=Tóner,cliente=Liquidación Proveedor,esfijo=1",
                       "id=4,pagado=1,codProveedor=2,baseImponible=80,Impuesto1=16.8,importe=96.8,concepto=Bolsas,idLitGasto=1",
                       "id=5,pagado=1,baseImponible=20,Impuesto1=4.2,importe=24.2,concepto=Sellos",
                       "id=6,pagado=1,codProveedor=1,baseImponible=999,importe=999,concepto=El año que viene,fecha=" & Fecha(Today.AddYears(1))}
            If Not g.Contains("fecha=") Then g &= ",fecha=" & hoy
            bd.Insert_BD_Local("gastosVar", g & ",codTipoImpuesto=21,Impuesto2=0,origen=MANUAL,", "")
        Next
        bd.Update_BD_Local("gastosVar", "Neto = baseImponible, codEmpleado = NULL, ", "")
        For Each r As DataRow In bd.ConsultaBD_DataTable("SELECT id, codProveedor, concepto, importe FROM gastosVar").Rows
            bd.Insert_BD_Local("tblgastos", "idgasto=" & r(0).ToString() & ",idpago=0,idproveedor=" & r(1).ToString() & ",concepto=" & r(2).ToString() & ",importe=" & r(3).ToString() & ",fecha=" & hoy & If(r(0).ToString() = "4", ",factura=ticket4.png", "") & ",", "")
        Next
        bd.Insert_BD_Local("grgastoscargos", "idgasto=2,fecha=" & hoy & ",importe=121,idFormaPago=1,identificador_oculto=P-2,", "")
        bd.Insert_BD_Local("grgastoscargos", "idgasto=3,fecha=" & hoy & ",importe=60.5,idFormaPago=1,", "")
        EmbeddedResources.AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
        Dim f = frmHistoricoGastos.Instance(bd, NuevasUtilidades(bd), False, False)
        f.Show()
        Return f
    End Function

    Private Function Fila(f As frmHistoricoGastos, id As Long) As DataGridViewRow
        Return f.gridGastos.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("numGasto").Value) = id)
    End Function

    Private Function Visibles(f As frmHistoricoGastos) As Long()
        Return f.gridGastos.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).Select(Function(r) CLng(r.Cells("numGasto").Value)).ToArray()
    End Function

    Private Function Totales(f As frmHistoricoGastos) As String()
        Return {f.txtTotal.Text, f.txtTotalImpuesto.Text, f.txtTotalNeto.Text, f.txtTotalPendiente.Text}
    End Function

    Private Sub Elegir(f As frmHistoricoGastos, id As Long)
        PulsarCelda(f.gridGastos, 0, Fila(f, id).Index)
    End Sub

    Private Function Consulta(sql As String) As DataRow()
        Return bd.ConsultaBD_DataTable(sql).Rows.Cast(Of DataRow)().ToArray()
    End Function

    'Elige el archivo en el diálogo de "modificar imagen" en cuanto aparece
    Private Sub ElegirArchivo(accion As Action, ruta As String)
        AlAparecer(accion, Function(x) x.Text = "Archivo de picture",
                   Sub(d)
                       Dim todos = Descendientes(d)
                       todos.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
                       todos.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                   End Sub)
    End Sub

    Private Function Descendientes(c As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each h As Control In c.Controls
            lista.Add(h)
            lista.AddRange(Descendientes(h))
        Next
        Return lista
    End Function

    <Fact>
    Public Sub ListaLosPagadosDelPeriodoColoreadosConTotalesYOcultaLosPendientes()
        Dim f = Abrir()
        Assert.Equal({1L, 2L, 3L, 4L, 5L}, f.gridGastos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CLng(r.Cells("numGasto").Value)).ToArray())
        'El pendiente es la primera fila (la posición del origen de datos) y aun así queda oculto
        Assert.Equal({2L, 3L, 4L, 5L}, Visibles(f))
        Assert.Equal("PENDIENTE", Fila(f, 1).Cells("estado").Value)
        Assert.Equal({New Date(Today.Year, Today.Month, 1).ToShortDateString(), Today.ToShortDateString()}, {f.lblDesde.Text, f.lblHasta.Text})
        'Pagado en blanco (Panel9), liquidación de proveedor (Panel11), con literal (Panel8)
        Assert.Equal(f.Panel9.BackColor, Fila(f, 2).DefaultCellStyle.BackColor)
        Assert.Equal(f.Panel9.BackColor, Fila(f, 5).DefaultCellStyle.BackColor)
        Assert.Equal(f.Panel11.BackColor, Fila(f, 3).DefaultCellStyle.BackColor)
        Assert.Equal(f.Panel8.BackColor, Fila(f, 4).DefaultCellStyle.BackColor)
        'Un gasto con pagos (Pagado es un importe) cuyo vencimiento, hoy a las 0:00, ya pasó sale vencido;
        'uno sin pagos sigue pagado
        Assert.Equal(121.0, CDbl(Fila(f, 2).Cells("Pagado").Value))
        Assert.Equal({"VENCIDO", "0"}, {Fila(f, 2).Cells("estado").Value, Fila(f, 2).Cells("PagadoStr").Value})
        Assert.Equal("PAGADO", Fila(f, 5).Cells("estado").Value)
        'Total de bases, bases + impuestos, netos y pendiente (bases menos importes), con los
        'decimales de Heroe.ID_Tienda; los totales cuentan también el pendiente oculto
        Assert.Equal({"260.00", "314.60", "260.00", "(54.60)"}, Totales(f))
    End Sub

    'Con la posición en la última fila, que es de la casilla, y sin otra fila que quede visible
    <Fact>
    Public Sub CadaCasillaOcultaYMuestraSusFilasAunqueNoQuedeNingunaVisible()
        Dim casos As New Dictionary(Of String, Func(Of frmHistoricoGastos, CheckBox)) From {
            {"", Function(x) x.chkPagados}, {",cliente=Liquidación Proveedor", Function(x) x.chkPedido}, {",idLitGasto=1", Function(x) x.chkPrevisto}}
        For Each caso In casos
            bd = NuevaConexion()
            'El 1, pendiente, queda oculto al abrir
            For id = 1 To 3
                bd.Insert_BD_Local("gastosVar", "id=" & id & If(id = 1, ",pagado=0", ",pagado=1" & caso.Key) & ",importe=10,fecha=" & Fecha(Today) & ",", "")
            Next
            EmbeddedResources.AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
            Dim f = frmHistoricoGastos.Instance(bd, NuevasUtilidades(bd), False, False)
            f.Show()
            PulsarCelda(f.gridGastos, 0, 2)
            caso.Value(f).Checked = False
            Assert.Empty(Visibles(f))
            caso.Value(f).Checked = True
            Assert.Equal({2L, 3L}, Visibles(f))
            CerrarVentanas()
        Next
    End Sub

    <Fact>
    Public Sub LasCasillasOcultanYMuestranSusFilasYLosTotalesSiguenALasVisibles()
        Dim f = Abrir()
        f.chkPagados.Checked = False
        Assert.Equal({3L, 4L}, Visibles(f))
        Assert.Equal({"157.30", "157.30", "130.00", "96.80"}, Totales(f))
        f.chkPedido.Checked = False
        Assert.Equal({4L}, Visibles(f))
        f.chkPrevisto.Checked = False
        Assert.Empty(Visibles(f))
        Assert.Equal({"0.00", "0.00", "0.00", "0.00"}, Totales(f))
        f.chkPendiente.Checked = False
        f.chkPendiente.Checked = True
        f.chkPagados.Checked = True
        f.chkPedido.Checked = True
        f.chkPrevisto.Checked = True
        Assert.Equal({2L, 3L, 4L, 5L}, Visibles(f))
        Assert.Equal({"302.50", "302.50", "250.00", "121.00"}, Totales(f))
    End Sub

    <Fact>
    Public Sub PulsarUnGastoMuestraSusDatosYSusAcciones()
        Dim f = Abrir()
        Assert.False(f.frDatos.Visible)
        Elegir(f, 2)
        Assert.Equal({"2", Fecha(Today), "Papelería Sol", "121"}, {f.lblNumero.Text, f.lblFecha.Text, f.lblNomProveedor.Text, f.lblImporteGasto.Text})
        Assert.True(f.frDatos.Visible)
        Assert.True(f.cmdEliminarGasto.Visible And f.cmdVerFactura.Visible And f.cmdModificar.Visible)
        'Desde el menú (sin pagar) las acciones de pago quedan ocultas
        Assert.False(f.frAcciones.Visible)
        Elegir(f, 5)
        Assert.Equal({"5", ""}, {f.lblNumero.Text, f.lblNomProveedor.Text})
    End Sub

    <Fact>
    Public Sub PagarAbreElPanelYGuardarRegistraElPagoYElGastoCambiadoConSuFactura()
        Dim f = Abrir()
        Elegir(f, 5)
        Pulsar(f.cmdPagarGasto)
        Assert.True(f.frCambioEstado.Visible)
        Assert.False(f.btnImprimirGastos.Visible)
        Assert.Equal("DATOS DE MODIFICACIÓN DEL GASTO", f.Label17.Text)
        Assert.Equal({"", "Sellos", "24.2", "24.2", "0"}, {f.lblProveedor.Text, f.lblconcepto.Text, f.lblImporte.Text, f.txtImporteMod.Text, f.txtPago.Text})
        Assert.Equal(Today, f.dtpFechaGasto.Value.Date)
        Assert.Equal({"Efectivo"}, f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().Select(Function(b) b.TextoBoton).ToArray())
        Assert.Equal(0, f.gridHistPagos.Rows.Count)
        CType(f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().First().Controls(0), Button).PerformClick()
        Assert.Equal("Efectivo", f.lblNomFPago.Text)

        Dim factura As String = Path.Combine(Path.GetTempPath(), "ticket-" & Guid.NewGuid().ToString("N") & ".png")
        File.WriteAllText(factura, "x")
        'La carpeta Facturas del programa y el escritorio, donde abre el diálogo de archivos de Mono
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Dim carpeta As String = Path.Combine(Application.StartupPath, "Facturas")
        Dim crear As Boolean = Not Directory.Exists(carpeta)
        If crear Then Directory.CreateDirectory(carpeta)
        Try
            ElegirArchivo(Sub() f.btnModImg.PerformClick(), factura)
            f.txtPago.Text = "10"
            f.txtConceptoMod.Text = "Sellos de correo"
            f.txtImporteMod.Text = "30"
            f.cmdGuardarPago.PerformClick()
            Assert.True(File.Exists(Path.Combine(carpeta, Path.GetFileName(factura))))
        Finally
            If crear Then Directory.Delete(carpeta, True) Else File.Delete(Path.Combine(carpeta, Path.GetFileName(factura)))
        End Try

        Assert.False(f.frCambioEstado.Visible)
        Dim pago = Consulta("SELECT importe, idFormaPago, codEmpleado FROM grgastoscargos WHERE idgasto=5").Single()
        Assert.Equal({10.0, 1.0, 333.0}, {CDbl(pago(0)), CDbl(pago(1)), CDbl(pago(2))})
        'Sin líneas de impuesto la base es el importe sin el tipo guardado (7 % sin fila): 30 / 1,07
        Dim gasto = Consulta("SELECT concepto, importe, factura, ibase FROM tblgastos WHERE idgasto=5").Single()
        Assert.Equal({"Sellos de correo", "30", Path.GetFileName(factura)}, {CStr(gasto(0)), CDbl(gasto(1)).ToString(), CStr(gasto(2))})
        Assert.Equal(30 / 1.07, CDbl(gasto(3)), 4)
        'La lista se recarga con el gasto cambiado y su pago
        Assert.Equal({"Sellos de correo", "30", "10"}, {CStr(Fila(f, 5).Cells("Concepto").Value), CDbl(Fila(f, 5).Cells("importe").Value).ToString(), CDbl(Fila(f, 5).Cells("Pagado").Value).ToString()})
        Elegir(f, 5)
        Pulsar(f.cmdPagarGasto)
        Assert.Equal(1, f.gridHistPagos.Rows.Count)
        'Sin importe a pagar guarda el gasto sin pago
        f.txtPago.Text = ""
        f.cmdGuardarPago.PerformClick()
        Assert.False(f.frCambioEstado.Visible)
        Assert.Single(Consulta("SELECT 1 FROM grgastoscargos WHERE idgasto=5"))
    End Sub

    <Fact>
    Public Sub UnPagoMayorQueElImporteSeQuedaEnElImporteYSinFormaDePagoNoSeGuardaNada()
        Dim f = Abrir()
        Elegir(f, 4)
        Pulsar(f.cmdPagarGasto)
        CType(f.PanelFPago.Controls.OfType(Of PanelTactil.ObjetoPanel)().First().Controls(0), Button).PerformClick()
        f.txtPago.Text = "500"
        f.cmdGuardarPago.PerformClick()
        Assert.Equal(96.8, CDbl(Consulta("SELECT importe FROM grgastoscargos WHERE idgasto=4").Single()(0)), 3)

        'Modificar abre el panel en modo pago (valor oculto ReadInt32(26904) en blanco): sin forma
        'de pago elegida avisa y no guarda
        Elegir(f, 2)
        f.cmdModificar.PerformClick()
        Assert.Equal("DATOS DEL PAGO DEL GASTO", f.Label17.Text)
        Assert.False(f.txtPago.Visible Or f.frFPago.Visible)
        Assert.Equal("faltan los datos", Mensaje(Sub() f.cmdGuardarPago.PerformClick()))
        Assert.True(f.frCambioEstado.Visible)
        Assert.Equal(3, Consulta("SELECT 1 FROM grgastoscargos").Length)
        Assert.Equal("Folios", CStr(Consulta("SELECT concepto FROM tblgastos WHERE idgasto=2").Single()(0)))
    End Sub

    <Fact>
    Public Sub EliminarQuitaElGastoYSusPagosYLaCeldaBorrarQuitaElPagoConfirmado()
        Dim f = Abrir()
        Elegir(f, 3)
        f.cmdEliminarGasto.PerformClick()
        Assert.True(f.frEliminarGasto.Visible)
        Assert.Equal({"3", "Papelería Sol", "Tóner", "60.5"}, {f.txtNumero.Text, f.txtProveedor.Text, f.txtConcepto.Text, f.txtImporte.Text})
        f.cmdCancelar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Equal(6, Consulta("SELECT 1 FROM gastosVar").Length)
        f.cmdEliminarGasto.PerformClick()
        f.cmdEliminar.PerformClick()
        Assert.False(f.frEliminarGasto.Visible)
        Assert.Empty(Consulta("SELECT 1 FROM gastosVar WHERE id=3"))
        Assert.Empty(Consulta("SELECT 1 FROM grgastoscargos WHERE idgasto=3"))
        Assert.Equal({2L, 4L, 5L}, Visibles(f))

        Elegir(f, 2)
        Pulsar(f.cmdPagarGasto)
        Dim borrar = f.gridHistPagos.Columns("borrar").Index
        'El clic en la cabecera de la columna (CellClick con la fila -1) no borra nada
        Dim alPulsar = GetType(frmHistoricoGastos).GetMethod("DeletePaymentOnConfirm", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Null(Mensaje(Sub() alPulsar.Invoke(f, {f.gridHistPagos, New DataGridViewCellEventArgs(borrar, -1)})))
        Assert.Equal("¿ Está usted seguro de que desea eliminar el pago P-2?", Mensaje(Sub() PulsarCelda(f.gridHistPagos, borrar, 0), DialogResult.No))
        Assert.Equal(1, f.gridHistPagos.Rows.Count)
        Mensaje(Sub() PulsarCelda(f.gridHistPagos, borrar, 0), DialogResult.Yes)
        Assert.Equal(0, f.gridHistPagos.Rows.Count)
        Assert.Empty(Consulta("SELECT 1 FROM grgastoscargos WHERE idgasto=2"))
        Assert.True(IsDBNull(Fila(f, 2).Cells("Pagado").Value))
    End Sub

    <Fact>
    Public Sub VerFacturaAvisaSinArchivoOSiNoEstaEnLaCarpetaDelPrograma()
        Dim f = Abrir()
        Elegir(f, 2)
        Assert.Equal("No se ha adjuntado ninguna imagen al gasto: 2.", Mensaje(Sub() f.cmdVerFactura.PerformClick()))
        Elegir(f, 4)
        Assert.Equal("No se encuentra la imagen adjunta: ticket4.png en la carpeta " & Application.StartupPath & ".", Mensaje(Sub() f.cmdVerFactura.PerformClick()))
    End Sub

    <Fact>
    Public Sub ImprimirAbreElInformeConTodasLasFilasDelListado()
        Dim f = Abrir()
        f.btnImprimirGastos.PerformClick()
        Dim informe = Abiertas(Of frmGrafico_Nube)().Single()
        Assert.Same(informe.tabla, informe.ReportViewer1.LocalReport.DataSources.Single().Value)
        Assert.Equal("Gastos.Gastos.rdlc", informe.ReportViewer1.LocalReport.ReportEmbeddedResource)
        'También el pendiente oculto por la lista
        Assert.Equal({"Café", "Folios", "Tóner", "Bolsas", "Sellos"}, informe.tabla.Select(Function(d) d.Texto1).ToArray())
        Dim folios = informe.tabla(1)
        Assert.Equal({121.0, 121.0, 0.0, 100.0, 121.0}, {folios.Numerico4, folios.Numerico5, folios.Numerico6, folios.Numerico2, folios.Numerico3})
        Assert.Equal({"Papelería Sol", "Pagado", "Gastos", "R1", "A1"}, {folios.Texto2, folios.Texto5, folios.Texto35, folios.Texto34, folios.Texto33})
        Assert.Equal(Today, folios.Fecha3)
        Dim cafe = informe.tabla(0)
        Assert.Equal({0.0, 12.1}, {cafe.Numerico5, cafe.Numerico6})
        Assert.Equal("", cafe.Texto5)
    End Sub

    <Fact>
    Public Sub SalirCierraElPanelYLuegoLaVentanaYAyudaAvisaSinManual()
        Dim f = Abrir()
        Assert.Equal("El manual históricodegastos" & Global.Gastos.My.Resources.Resources.Carpeta_no_encontrada & Application.StartupPath & Global.Gastos.My.Resources.Resources.informar_administrador,
                     Mensaje(Sub() f.cmdAyuda.PerformClick()))
        Elegir(f, 2)
        Pulsar(f.cmdPagarGasto)
        f.cmdSalir.PerformClick()
        Assert.False(f.frCambioEstado.Visible)
        Assert.True(f.btnImprimirGastos.Visible)
        Assert.True(f.Visible)
        f.cmdSalir.PerformClick()
        Assert.Empty(Abiertas(Of frmHistoricoGastos)())
    End Sub
End Class
