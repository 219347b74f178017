Partial Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblSubTitulo = New System.Windows.Forms.Label()
        Me.cmdYoutube = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.frCambioEstado = New System.Windows.Forms.Panel()
        Me.frEliminarGasto = New System.Windows.Forms.Panel()
        Me.cmdHistorial = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblDesde = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblHasta = New System.Windows.Forms.Label()
        Me.chkPagados = New System.Windows.Forms.CheckBox()
        Me.chkPendiente = New System.Windows.Forms.CheckBox()
        Me.chkPedido = New System.Windows.Forms.CheckBox()
        Me.chkPrevisto = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnImprimirGastos = New System.Windows.Forms.Button()
        Me.gridGastos = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.txtTotalImpuesto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotalNeto = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotalPendiente = New System.Windows.Forms.TextBox()
        Me.frDatos = New System.Windows.Forms.Panel()
        Me.frAcciones = New System.Windows.Forms.GroupBox()
        Me.cmdPagoGasto = New System.Windows.Forms.Button()
        Me.frMovimientos = New System.Windows.Forms.Panel()
        Me.frEliminarPago = New System.Windows.Forms.Panel()
        Me.frEliminacionFactura = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblNomProveedor = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblImporteGasto = New System.Windows.Forms.Label()
        Me.cmdVerFactura = New System.Windows.Forms.Button()
        Me.cmdEliminarGasto = New System.Windows.Forms.Button()
        Me.cmdVerMovimientos = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdPagarGasto = New System.Windows.Forms.Button()
        Me.cmdConvertir = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gridPagos = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.frPago = New System.Windows.Forms.Panel()
        Me.frHistoricoPagos = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.gridHistPagos = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.frFPago = New System.Windows.Forms.Panel()
        Me.gridImpuesto = New System.Windows.Forms.DataGridView()
        Me.btnVerFotoGasto = New System.Windows.Forms.Button()
        Me.btnModImg = New System.Windows.Forms.Button()
        Me.cmdGuardarPago = New System.Windows.Forms.Button()
        Me.cmdCancelarPago = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblProveedor = New System.Windows.Forms.Label()
        Me.cbProveedoresMod = New System.Windows.Forms.ComboBox()
        Me.picCambiaProveedor = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblconcepto = New System.Windows.Forms.Label()
        Me.txtConceptoMod = New System.Windows.Forms.TextBox()
        Me.picCambiaConcepto = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblPendientePago = New System.Windows.Forms.Label()
        Me.txtImporteMod = New System.Windows.Forms.TextBox()
        Me.picCambiaImporte = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.dtpFechaGasto = New System.Windows.Forms.DateTimePicker()
        Me.picCambiarFecha = New System.Windows.Forms.PictureBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dtpFechaPago = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPago = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.frInfoModificacion = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelFPago = New PanelTactil.PanelTactil()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.numGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomFPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaEstimadaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Impuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecargoEquiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomArchivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prevision = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GastoLaboral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomTipoGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObsGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.borrar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.FechaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.NroMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.totalFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deuda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Forma_Pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_Abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numgasto_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.baseImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuotaImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1280, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitulo, Me.lblSubTitulo, Me.cmdYoutube})
        '
        'lblTitulo
        '
        Me.lblTitulo.Location = New System.Drawing.Point(150, 5)
        Me.lblTitulo.Size = New System.Drawing.Size(700, 30)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Text = "HISTÓRICO DE GASTOS"
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold)
        '
        'lblSubTitulo
        '
        Me.lblSubTitulo.Location = New System.Drawing.Point(150, 36)
        Me.lblSubTitulo.Size = New System.Drawing.Size(700, 20)
        Me.lblSubTitulo.Name = "lblSubTitulo"
        Me.lblSubTitulo.Text = "Consulta de los gastos y de sus pagos"
        '
        'cmdYoutube
        '
        Me.cmdYoutube.Location = New System.Drawing.Point(1140, 10)
        Me.cmdYoutube.Size = New System.Drawing.Size(130, 40)
        Me.cmdYoutube.Name = "cmdYoutube"
        Me.cmdYoutube.Text = "VÍDEO"
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 65)
        Me.Panel3.Size = New System.Drawing.Size(1280, 800)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.frCambioEstado, Me.frEliminarGasto, Me.cmdHistorial, Me.Label30, Me.lblDesde, Me.Label34, Me.lblHasta, Me.chkPagados, Me.chkPendiente, Me.chkPedido, Me.chkPrevisto, Me.Panel9, Me.Label24, Me.Panel10, Me.Label25, Me.Panel11, Me.Label13, Me.Panel8, Me.Label32, Me.btnImprimirGastos, Me.gridGastos, Me.Label10, Me.txtTotal, Me.lbl2, Me.txtTotalImpuesto, Me.Label12, Me.txtTotalNeto, Me.Label14, Me.txtTotalPendiente, Me.frDatos, Me.frAcciones, Me.cmdPagoGasto, Me.frMovimientos, Me.frEliminarPago, Me.frEliminacionFactura})
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 865)
        Me.Panel2.Size = New System.Drawing.Size(1280, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdAyuda, Me.cmdSalir})
        '
        'cmdAyuda
        '
        Me.cmdAyuda.Location = New System.Drawing.Point(10, 15)
        Me.cmdAyuda.Size = New System.Drawing.Size(130, 55)
        Me.cmdAyuda.Name = "cmdAyuda"
        Me.cmdAyuda.Text = "AYUDA"
        '
        'cmdSalir
        '
        Me.cmdSalir.Location = New System.Drawing.Point(1140, 15)
        Me.cmdSalir.Size = New System.Drawing.Size(130, 55)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Text = "SALIR"
        '
        'frCambioEstado
        '
        Me.frCambioEstado.Location = New System.Drawing.Point(0, 0)
        Me.frCambioEstado.Size = New System.Drawing.Size(1280, 800)
        Me.frCambioEstado.Name = "frCambioEstado"
        Me.frCambioEstado.Visible = False
        Me.frCambioEstado.Controls.AddRange(New System.Windows.Forms.Control() {Me.frPago, Me.frHistoricoPagos})
        '
        'frEliminarGasto
        '
        Me.frEliminarGasto.Location = New System.Drawing.Point(0, 0)
        Me.frEliminarGasto.Size = New System.Drawing.Size(1280, 800)
        Me.frEliminarGasto.Name = "frEliminarGasto"
        Me.frEliminarGasto.Visible = False
        Me.frEliminarGasto.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label4, Me.Panel5, Me.cmdEliminar, Me.cmdCancelar})
        '
        'cmdHistorial
        '
        Me.cmdHistorial.Location = New System.Drawing.Point(10, 5)
        Me.cmdHistorial.Size = New System.Drawing.Size(130, 45)
        Me.cmdHistorial.Name = "cmdHistorial"
        Me.cmdHistorial.Text = "HISTORIAL"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(150, 8)
        Me.Label30.Size = New System.Drawing.Size(55, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Desde:"
        '
        'lblDesde
        '
        Me.lblDesde.Location = New System.Drawing.Point(205, 8)
        Me.lblDesde.Size = New System.Drawing.Size(100, 20)
        Me.lblDesde.Name = "lblDesde"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(150, 30)
        Me.Label34.Size = New System.Drawing.Size(55, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Hasta:"
        '
        'lblHasta
        '
        Me.lblHasta.Location = New System.Drawing.Point(205, 30)
        Me.lblHasta.Size = New System.Drawing.Size(100, 20)
        Me.lblHasta.Name = "lblHasta"
        '
        'chkPagados
        '
        Me.chkPagados.Location = New System.Drawing.Point(320, 5)
        Me.chkPagados.Size = New System.Drawing.Size(110, 22)
        Me.chkPagados.Name = "chkPagados"
        Me.chkPagados.Text = "Pagados"
        Me.chkPagados.Checked = True
        '
        'chkPendiente
        '
        Me.chkPendiente.Location = New System.Drawing.Point(320, 28)
        Me.chkPendiente.Size = New System.Drawing.Size(110, 22)
        Me.chkPendiente.Name = "chkPendiente"
        Me.chkPendiente.Text = "Pendientes"
        Me.chkPendiente.Checked = True
        '
        'chkPedido
        '
        Me.chkPedido.Location = New System.Drawing.Point(435, 5)
        Me.chkPedido.Size = New System.Drawing.Size(110, 22)
        Me.chkPedido.Name = "chkPedido"
        Me.chkPedido.Text = "Pedidos"
        Me.chkPedido.Checked = True
        '
        'chkPrevisto
        '
        Me.chkPrevisto.Location = New System.Drawing.Point(435, 28)
        Me.chkPrevisto.Size = New System.Drawing.Size(110, 22)
        Me.chkPrevisto.Name = "chkPrevisto"
        Me.chkPrevisto.Text = "Previstos"
        Me.chkPrevisto.Checked = True
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(560, 8)
        Me.Panel9.Size = New System.Drawing.Size(18, 16)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(582, 8)
        Me.Label24.Size = New System.Drawing.Size(120, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Pagado"
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(560, 30)
        Me.Panel10.Size = New System.Drawing.Size(18, 16)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(582, 30)
        Me.Label25.Size = New System.Drawing.Size(120, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Pendiente"
        '
        'Panel11
        '
        Me.Panel11.Location = New System.Drawing.Point(710, 8)
        Me.Panel11.Size = New System.Drawing.Size(18, 16)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(732, 8)
        Me.Label13.Size = New System.Drawing.Size(180, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Liquidación proveedor"
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(710, 30)
        Me.Panel8.Size = New System.Drawing.Size(18, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(732, 30)
        Me.Label32.Size = New System.Drawing.Size(180, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Con literal (previsto)"
        '
        'btnImprimirGastos
        '
        Me.btnImprimirGastos.Location = New System.Drawing.Point(1140, 5)
        Me.btnImprimirGastos.Size = New System.Drawing.Size(130, 45)
        Me.btnImprimirGastos.Name = "btnImprimirGastos"
        Me.btnImprimirGastos.Text = "IMPRIMIR"
        '
        'gridGastos
        '
        Me.gridGastos.Location = New System.Drawing.Point(10, 55)
        Me.gridGastos.Size = New System.Drawing.Size(1260, 470)
        Me.gridGastos.Name = "gridGastos"
        Me.gridGastos.AllowUserToAddRows = False
        Me.gridGastos.AllowUserToDeleteRows = False
        Me.gridGastos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridGastos.MultiSelect = False
        Me.gridGastos.ReadOnly = True
        Me.numGasto.Name = "numGasto"
        Me.numGasto.HeaderText = "Nº"
        Me.numGasto.DataPropertyName = "numGasto"
        Me.Numero.Name = "Numero"
        Me.Numero.HeaderText = "Número"
        Me.Numero.DataPropertyName = "Numero"
        Me.fecha.Name = "fecha"
        Me.fecha.HeaderText = "Fecha"
        Me.fecha.DataPropertyName = "fecha"
        Me.nomProveedor.Name = "nomProveedor"
        Me.nomProveedor.HeaderText = "Proveedor"
        Me.nomProveedor.DataPropertyName = "nomProveedor"
        Me.codProveedor.Name = "codProveedor"
        Me.codProveedor.HeaderText = "Cód. prov."
        Me.codProveedor.DataPropertyName = "codProveedor"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.DataPropertyName = "Concepto"
        Me.estado.Name = "estado"
        Me.estado.HeaderText = "Estado"
        Me.estado.DataPropertyName = "estado"
        Me.nomFPago.Name = "nomFPago"
        Me.nomFPago.HeaderText = "Forma de pago"
        Me.nomFPago.DataPropertyName = "nomFPago"
        Me.FechaEstimadaPago.Name = "FechaEstimadaPago"
        Me.FechaEstimadaPago.HeaderText = "Fecha pago"
        Me.FechaEstimadaPago.DataPropertyName = "FechaEstimadaPago"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Neto.Name = "Neto"
        Me.Neto.HeaderText = "Neto"
        Me.Neto.DataPropertyName = "Neto"
        Me.Impuesto.Name = "Impuesto"
        Me.Impuesto.HeaderText = "Impuesto"
        Me.Impuesto.DataPropertyName = "Impuesto"
        Me.RecargoEquiv.Name = "RecargoEquiv"
        Me.RecargoEquiv.HeaderText = "Recargo"
        Me.RecargoEquiv.DataPropertyName = "RecargoEquiv"
        Me.importe.Name = "importe"
        Me.importe.HeaderText = "Importe"
        Me.importe.DataPropertyName = "importe"
        Me.Pagado.Name = "Pagado"
        Me.Pagado.HeaderText = "Pagado"
        Me.Pagado.DataPropertyName = "Pagado"
        Me.nomArchivo.Name = "nomArchivo"
        Me.nomArchivo.HeaderText = "Archivo"
        Me.nomArchivo.DataPropertyName = "nomArchivo"
        Me.prevision.Name = "prevision"
        Me.prevision.HeaderText = "Previsión"
        Me.prevision.Visible = False
        Me.GastoLaboral.Name = "GastoLaboral"
        Me.GastoLaboral.HeaderText = "Gasto laboral"
        Me.GastoLaboral.Visible = False
        Me.NomTipoGasto.Name = "NomTipoGasto"
        Me.NomTipoGasto.HeaderText = "Tipo de gasto"
        Me.NomTipoGasto.Visible = False
        Me.ObsGasto.Name = "ObsGasto"
        Me.ObsGasto.HeaderText = "Observaciones"
        Me.ObsGasto.Visible = False
        Me.gridGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numGasto, Me.Numero, Me.fecha, Me.nomProveedor, Me.codProveedor, Me.Concepto, Me.estado, Me.nomFPago, Me.FechaEstimadaPago, Me.Tipo, Me.Neto, Me.Impuesto, Me.RecargoEquiv, Me.importe, Me.Pagado, Me.nomArchivo, Me.prevision, Me.GastoLaboral, Me.NomTipoGasto, Me.ObsGasto})
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 535)
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Total:"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(70, 532)
        Me.txtTotal.Size = New System.Drawing.Size(130, 22)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(215, 535)
        Me.lbl2.Size = New System.Drawing.Size(110, 20)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Text = "Con impuestos:"
        '
        'txtTotalImpuesto
        '
        Me.txtTotalImpuesto.Location = New System.Drawing.Point(325, 532)
        Me.txtTotalImpuesto.Size = New System.Drawing.Size(130, 22)
        Me.txtTotalImpuesto.Name = "txtTotalImpuesto"
        Me.txtTotalImpuesto.ReadOnly = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(470, 535)
        Me.Label12.Size = New System.Drawing.Size(50, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Neto:"
        '
        'txtTotalNeto
        '
        Me.txtTotalNeto.Location = New System.Drawing.Point(520, 532)
        Me.txtTotalNeto.Size = New System.Drawing.Size(130, 22)
        Me.txtTotalNeto.Name = "txtTotalNeto"
        Me.txtTotalNeto.ReadOnly = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(665, 535)
        Me.Label14.Size = New System.Drawing.Size(80, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Pendiente:"
        '
        'txtTotalPendiente
        '
        Me.txtTotalPendiente.Location = New System.Drawing.Point(745, 532)
        Me.txtTotalPendiente.Size = New System.Drawing.Size(130, 22)
        Me.txtTotalPendiente.Name = "txtTotalPendiente"
        Me.txtTotalPendiente.ReadOnly = True
        '
        'frDatos
        '
        Me.frDatos.Location = New System.Drawing.Point(0, 570)
        Me.frDatos.Size = New System.Drawing.Size(630, 225)
        Me.frDatos.Name = "frDatos"
        Me.frDatos.Visible = False
        Me.frDatos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblNumero, Me.Label2, Me.lblFecha, Me.Label9, Me.lblNomProveedor, Me.Label11, Me.lblImporteGasto, Me.cmdVerFactura, Me.cmdEliminarGasto, Me.cmdVerMovimientos, Me.cmdModificar})
        '
        'frAcciones
        '
        Me.frAcciones.Location = New System.Drawing.Point(640, 570)
        Me.frAcciones.Size = New System.Drawing.Size(300, 80)
        Me.frAcciones.Name = "frAcciones"
        Me.frAcciones.Text = "Acciones"
        Me.frAcciones.Visible = False
        Me.frAcciones.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdPagarGasto, Me.cmdConvertir})
        '
        'cmdPagoGasto
        '
        Me.cmdPagoGasto.Location = New System.Drawing.Point(650, 660)
        Me.cmdPagoGasto.Size = New System.Drawing.Size(135, 45)
        Me.cmdPagoGasto.Name = "cmdPagoGasto"
        Me.cmdPagoGasto.Text = "PAGO PARCIAL"
        Me.cmdPagoGasto.Visible = False
        '
        'frMovimientos
        '
        Me.frMovimientos.Location = New System.Drawing.Point(0, 570)
        Me.frMovimientos.Size = New System.Drawing.Size(630, 225)
        Me.frMovimientos.Name = "frMovimientos"
        Me.frMovimientos.Visible = False
        Me.frMovimientos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label31, Me.gridPagos, Me.Button3})
        '
        'frEliminarPago
        '
        Me.frEliminarPago.Location = New System.Drawing.Point(950, 570)
        Me.frEliminarPago.Size = New System.Drawing.Size(320, 120)
        Me.frEliminarPago.Name = "frEliminarPago"
        Me.frEliminarPago.Visible = False
        Me.frEliminarPago.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label27, Me.Panel7, Me.Button1, Me.Button2})
        '
        'frEliminacionFactura
        '
        Me.frEliminacionFactura.Location = New System.Drawing.Point(950, 700)
        Me.frEliminacionFactura.Size = New System.Drawing.Size(320, 90)
        Me.frEliminacionFactura.Name = "frEliminacionFactura"
        Me.frEliminacionFactura.Visible = False
        Me.frEliminacionFactura.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label29, Me.Button4})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Nº gasto:"
        '
        'lblNumero
        '
        Me.lblNumero.Location = New System.Drawing.Point(110, 10)
        Me.lblNumero.Size = New System.Drawing.Size(200, 20)
        Me.lblNumero.Name = "lblNumero"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Fecha:"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(110, 40)
        Me.lblFecha.Size = New System.Drawing.Size(200, 20)
        Me.lblFecha.Name = "lblFecha"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 70)
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Proveedor:"
        '
        'lblNomProveedor
        '
        Me.lblNomProveedor.Location = New System.Drawing.Point(110, 70)
        Me.lblNomProveedor.Size = New System.Drawing.Size(400, 20)
        Me.lblNomProveedor.Name = "lblNomProveedor"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 100)
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Importe:"
        '
        'lblImporteGasto
        '
        Me.lblImporteGasto.Location = New System.Drawing.Point(110, 100)
        Me.lblImporteGasto.Size = New System.Drawing.Size(200, 20)
        Me.lblImporteGasto.Name = "lblImporteGasto"
        '
        'cmdVerFactura
        '
        Me.cmdVerFactura.Location = New System.Drawing.Point(10, 150)
        Me.cmdVerFactura.Size = New System.Drawing.Size(140, 45)
        Me.cmdVerFactura.Name = "cmdVerFactura"
        Me.cmdVerFactura.Text = "VER FACTURA"
        '
        'cmdEliminarGasto
        '
        Me.cmdEliminarGasto.Location = New System.Drawing.Point(160, 150)
        Me.cmdEliminarGasto.Size = New System.Drawing.Size(140, 45)
        Me.cmdEliminarGasto.Name = "cmdEliminarGasto"
        Me.cmdEliminarGasto.Text = "ELIMINAR GASTO"
        '
        'cmdVerMovimientos
        '
        Me.cmdVerMovimientos.Location = New System.Drawing.Point(310, 150)
        Me.cmdVerMovimientos.Size = New System.Drawing.Size(140, 45)
        Me.cmdVerMovimientos.Name = "cmdVerMovimientos"
        Me.cmdVerMovimientos.Text = "VER MOVIMIENTOS"
        '
        'cmdModificar
        '
        Me.cmdModificar.Location = New System.Drawing.Point(460, 150)
        Me.cmdModificar.Size = New System.Drawing.Size(140, 45)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Text = "MODIFICAR"
        '
        'cmdPagarGasto
        '
        Me.cmdPagarGasto.Location = New System.Drawing.Point(10, 22)
        Me.cmdPagarGasto.Size = New System.Drawing.Size(135, 45)
        Me.cmdPagarGasto.Name = "cmdPagarGasto"
        Me.cmdPagarGasto.Text = "PAGAR GASTO"
        '
        'cmdConvertir
        '
        Me.cmdConvertir.Location = New System.Drawing.Point(155, 22)
        Me.cmdConvertir.Size = New System.Drawing.Size(135, 45)
        Me.cmdConvertir.Name = "cmdConvertir"
        Me.cmdConvertir.Text = "CONVERTIR"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 5)
        Me.Label31.Size = New System.Drawing.Size(450, 20)
        Me.Label31.Name = "Label31"
        '
        'gridPagos
        '
        Me.gridPagos.Location = New System.Drawing.Point(5, 30)
        Me.gridPagos.Size = New System.Drawing.Size(470, 190)
        Me.gridPagos.Name = "gridPagos"
        Me.gridPagos.AllowUserToAddRows = False
        Me.gridPagos.AllowUserToDeleteRows = False
        Me.gridPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPagos.MultiSelect = False
        Me.gridPagos.ReadOnly = True
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.HeaderText = ""
        Me.NroMovimiento.Name = "NroMovimiento"
        Me.NroMovimiento.HeaderText = "Nº movimiento"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Fecha"
        Me.totalFactura.Name = "totalFactura"
        Me.totalFactura.HeaderText = "Total factura"
        Me.Pago.Name = "Pago"
        Me.Pago.HeaderText = "Pago"
        Me.Deuda.Name = "Deuda"
        Me.Deuda.HeaderText = "Deuda"
        Me.Forma_Pago.Name = "Forma_Pago"
        Me.Forma_Pago.HeaderText = "Forma de pago"
        Me.Observacion.Name = "Observacion"
        Me.Observacion.HeaderText = "Observación"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Empleado"
        Me.num_pago.Name = "num_pago"
        Me.num_pago.HeaderText = "Nº pago"
        Me.num_Abono.Name = "num_Abono"
        Me.num_Abono.HeaderText = "Nº abono"
        Me.gridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar, Me.NroMovimiento, Me.DataGridViewTextBoxColumn1, Me.totalFactura, Me.Pago, Me.Deuda, Me.Forma_Pago, Me.Observacion, Me.DataGridViewTextBoxColumn3, Me.num_pago, Me.num_Abono})
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(485, 30)
        Me.Button3.Size = New System.Drawing.Size(140, 45)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "VOLVER"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(5, 5)
        Me.Label27.Size = New System.Drawing.Size(300, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "ELIMINAR PAGO"
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(5, 28)
        Me.Panel7.Size = New System.Drawing.Size(310, 40)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblInfo, Me.Label28})
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(5, 2)
        Me.lblInfo.Size = New System.Drawing.Size(300, 18)
        Me.lblInfo.Name = "lblInfo"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(5, 20)
        Me.Label28.Size = New System.Drawing.Size(300, 18)
        Me.Label28.Name = "Label28"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 72)
        Me.Button1.Size = New System.Drawing.Size(100, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "SÍ"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(115, 72)
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "NO"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(5, 5)
        Me.Label29.Size = New System.Drawing.Size(300, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "ELIMINAR FACTURA"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(5, 35)
        Me.Button4.Size = New System.Drawing.Size(100, 40)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "ACEPTAR"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 20)
        Me.Label3.Size = New System.Drawing.Size(600, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "ELIMINAR GASTO"
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 60)
        Me.Label4.Size = New System.Drawing.Size(600, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Se eliminarán el gasto y sus pagos."
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(20, 90)
        Me.Panel5.Size = New System.Drawing.Size(600, 160)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.txtNumero, Me.Label6, Me.txtProveedor, Me.Label7, Me.txtConcepto, Me.Label8, Me.txtImporte})
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Número:"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(110, 8)
        Me.txtNumero.Size = New System.Drawing.Size(150, 22)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.ReadOnly = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 45)
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Proveedor:"
        '
        'txtProveedor
        '
        Me.txtProveedor.Location = New System.Drawing.Point(110, 43)
        Me.txtProveedor.Size = New System.Drawing.Size(470, 22)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Concepto:"
        '
        'txtConcepto
        '
        Me.txtConcepto.Location = New System.Drawing.Point(110, 78)
        Me.txtConcepto.Size = New System.Drawing.Size(470, 22)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 115)
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Importe:"
        '
        'txtImporte
        '
        Me.txtImporte.Location = New System.Drawing.Point(110, 113)
        Me.txtImporte.Size = New System.Drawing.Size(150, 22)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.ReadOnly = True
        '
        'cmdEliminar
        '
        Me.cmdEliminar.Location = New System.Drawing.Point(20, 270)
        Me.cmdEliminar.Size = New System.Drawing.Size(140, 45)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Text = "ELIMINAR"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(170, 270)
        Me.cmdCancelar.Size = New System.Drawing.Size(140, 45)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Text = "CANCELAR"
        '
        'frPago
        '
        Me.frPago.Location = New System.Drawing.Point(0, 0)
        Me.frPago.Size = New System.Drawing.Size(950, 560)
        Me.frPago.Name = "frPago"
        Me.frPago.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label17, Me.Label20, Me.Panel4, Me.frFPago, Me.gridImpuesto, Me.btnVerFotoGasto, Me.btnModImg, Me.cmdGuardarPago, Me.cmdCancelarPago})
        '
        'frHistoricoPagos
        '
        Me.frHistoricoPagos.Location = New System.Drawing.Point(950, 0)
        Me.frHistoricoPagos.Size = New System.Drawing.Size(325, 560)
        Me.frHistoricoPagos.Name = "frHistoricoPagos"
        Me.frHistoricoPagos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label26, Me.gridHistPagos})
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(5, 10)
        Me.Label26.Size = New System.Drawing.Size(300, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "HISTÓRICO DE PAGOS"
        '
        'gridHistPagos
        '
        Me.gridHistPagos.Location = New System.Drawing.Point(5, 35)
        Me.gridHistPagos.Size = New System.Drawing.Size(315, 515)
        Me.gridHistPagos.Name = "gridHistPagos"
        Me.gridHistPagos.AllowUserToAddRows = False
        Me.gridHistPagos.AllowUserToDeleteRows = False
        Me.gridHistPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridHistPagos.MultiSelect = False
        Me.gridHistPagos.ReadOnly = True
        Me.borrar.Name = "borrar"
        Me.borrar.HeaderText = ""
        Me.FechaPago.Name = "FechaPago"
        Me.FechaPago.HeaderText = "Fecha"
        Me.FechaPago.DataPropertyName = "fecha"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.HeaderText = "Forma de pago"
        Me.FormaPago.DataPropertyName = "idFormaPago"
        Me.ImportePago.Name = "ImportePago"
        Me.ImportePago.HeaderText = "Importe"
        Me.ImportePago.DataPropertyName = "importe"
        Me.numPago.Name = "numPago"
        Me.numPago.HeaderText = "Nº pago"
        Me.numPago.Visible = False
        Me.codEmpleado.Name = "codEmpleado"
        Me.codEmpleado.HeaderText = "Empleado"
        Me.codEmpleado.DataPropertyName = "codEmpleado"
        Me.Empleado.Name = "Empleado"
        Me.Empleado.HeaderText = "Nombre empleado"
        Me.Empleado.Visible = False
        Me.gridHistPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.borrar, Me.FechaPago, Me.FormaPago, Me.ImportePago, Me.numPago, Me.codEmpleado, Me.Empleado})
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 5)
        Me.Label17.Size = New System.Drawing.Size(600, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 32)
        Me.Label20.Size = New System.Drawing.Size(600, 20)
        Me.Label20.Name = "Label20"
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(10, 55)
        Me.Panel4.Size = New System.Drawing.Size(600, 290)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel6, Me.Label33, Me.lblPendientePago, Me.txtImporteMod, Me.picCambiaImporte, Me.Label38, Me.dtpFechaGasto, Me.picCambiarFecha, Me.Label37, Me.dtpFechaPago, Me.PictureBox2, Me.Label19, Me.txtPago, Me.Label18, Me.dtpFecha, Me.frInfoModificacion})
        '
        'frFPago
        '
        Me.frFPago.Location = New System.Drawing.Point(620, 55)
        Me.frFPago.Size = New System.Drawing.Size(320, 290)
        Me.frFPago.Name = "frFPago"
        Me.frFPago.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frFPago.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label15, Me.PanelFPago, Me.Label16, Me.lblNomFPago})
        '
        'gridImpuesto
        '
        Me.gridImpuesto.Location = New System.Drawing.Point(10, 355)
        Me.gridImpuesto.Size = New System.Drawing.Size(930, 130)
        Me.gridImpuesto.Name = "gridImpuesto"
        Me.gridImpuesto.AllowUserToAddRows = False
        Me.gridImpuesto.AllowUserToDeleteRows = False
        Me.gridImpuesto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridImpuesto.MultiSelect = False
        Me.numgasto_det.Name = "numgasto_det"
        Me.numgasto_det.HeaderText = "Nº gasto"
        Me.TotalImpuesto.Name = "importetipo2"
        Me.TotalImpuesto.HeaderText = "Importe"
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.HeaderText = "Documento"
        Me.Concepto_det.Name = "Concepto_det"
        Me.Concepto_det.HeaderText = "Concepto"
        Me.Fecha_det.Name = "Fecha_det"
        Me.Fecha_det.HeaderText = "Fecha"
        Me.baseImp.Name = "base2"
        Me.baseImp.HeaderText = "Base"
        Me.tipoImp.Name = "porcentaje"
        Me.tipoImp.HeaderText = "Tipo"
        Me.cuotaImp.Name = "impuesto"
        Me.cuotaImp.HeaderText = "Cuota"
        Me.indice_det.Name = "idimpuesto"
        Me.indice_det.HeaderText = "Índice"
        Me.gridImpuesto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numgasto_det, Me.TotalImpuesto, Me.NumDoc, Me.Concepto_det, Me.Fecha_det, Me.baseImp, Me.tipoImp, Me.cuotaImp, Me.indice_det})
        '
        'btnVerFotoGasto
        '
        Me.btnVerFotoGasto.Location = New System.Drawing.Point(10, 500)
        Me.btnVerFotoGasto.Size = New System.Drawing.Size(140, 45)
        Me.btnVerFotoGasto.Name = "btnVerFotoGasto"
        Me.btnVerFotoGasto.Text = "VER FACTURA"
        '
        'btnModImg
        '
        Me.btnModImg.Location = New System.Drawing.Point(160, 500)
        Me.btnModImg.Size = New System.Drawing.Size(160, 45)
        Me.btnModImg.Name = "btnModImg"
        Me.btnModImg.Text = "MODIFICAR IMAGEN"
        '
        'cmdGuardarPago
        '
        Me.cmdGuardarPago.Location = New System.Drawing.Point(650, 500)
        Me.cmdGuardarPago.Size = New System.Drawing.Size(140, 45)
        Me.cmdGuardarPago.Name = "cmdGuardarPago"
        Me.cmdGuardarPago.Text = "GUARDAR"
        '
        'cmdCancelarPago
        '
        Me.cmdCancelarPago.Location = New System.Drawing.Point(800, 500)
        Me.cmdCancelarPago.Size = New System.Drawing.Size(140, 45)
        Me.cmdCancelarPago.Name = "cmdCancelarPago"
        Me.cmdCancelarPago.Text = "CANCELAR PAGO"
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Size = New System.Drawing.Size(598, 100)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label21, Me.lblProveedor, Me.cbProveedoresMod, Me.picCambiaProveedor, Me.Label22, Me.lblconcepto, Me.txtConceptoMod, Me.picCambiaConcepto, Me.Label23, Me.lblImporte})
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Proveedor:"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(140, 10)
        Me.lblProveedor.Size = New System.Drawing.Size(200, 20)
        Me.lblProveedor.Name = "lblProveedor"
        '
        'cbProveedoresMod
        '
        Me.cbProveedoresMod.Location = New System.Drawing.Point(350, 7)
        Me.cbProveedoresMod.Size = New System.Drawing.Size(200, 24)
        Me.cbProveedoresMod.Name = "cbProveedoresMod"
        '
        'picCambiaProveedor
        '
        Me.picCambiaProveedor.Location = New System.Drawing.Point(560, 7)
        Me.picCambiaProveedor.Size = New System.Drawing.Size(22, 22)
        Me.picCambiaProveedor.Name = "picCambiaProveedor"
        Me.picCambiaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCambiaProveedor.BackColor = System.Drawing.Color.LightSteelBlue
        Me.picCambiaProveedor.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 40)
        Me.Label22.Size = New System.Drawing.Size(130, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Concepto:"
        '
        'lblconcepto
        '
        Me.lblconcepto.Location = New System.Drawing.Point(140, 40)
        Me.lblconcepto.Size = New System.Drawing.Size(200, 20)
        Me.lblconcepto.Name = "lblconcepto"
        '
        'txtConceptoMod
        '
        Me.txtConceptoMod.Location = New System.Drawing.Point(350, 37)
        Me.txtConceptoMod.Size = New System.Drawing.Size(200, 22)
        Me.txtConceptoMod.Name = "txtConceptoMod"
        '
        'picCambiaConcepto
        '
        Me.picCambiaConcepto.Location = New System.Drawing.Point(560, 37)
        Me.picCambiaConcepto.Size = New System.Drawing.Size(22, 22)
        Me.picCambiaConcepto.Name = "picCambiaConcepto"
        Me.picCambiaConcepto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCambiaConcepto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.picCambiaConcepto.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 70)
        Me.Label23.Size = New System.Drawing.Size(130, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Importe:"
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(140, 70)
        Me.lblImporte.Size = New System.Drawing.Size(200, 20)
        Me.lblImporte.Name = "lblImporte"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 110)
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Pendiente:"
        '
        'lblPendientePago
        '
        Me.lblPendientePago.Location = New System.Drawing.Point(140, 110)
        Me.lblPendientePago.Size = New System.Drawing.Size(200, 20)
        Me.lblPendientePago.Name = "lblPendientePago"
        '
        'txtImporteMod
        '
        Me.txtImporteMod.Location = New System.Drawing.Point(350, 107)
        Me.txtImporteMod.Size = New System.Drawing.Size(200, 22)
        Me.txtImporteMod.Name = "txtImporteMod"
        '
        'picCambiaImporte
        '
        Me.picCambiaImporte.Location = New System.Drawing.Point(560, 107)
        Me.picCambiaImporte.Size = New System.Drawing.Size(22, 22)
        Me.picCambiaImporte.Name = "picCambiaImporte"
        Me.picCambiaImporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCambiaImporte.BackColor = System.Drawing.Color.LightSteelBlue
        Me.picCambiaImporte.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 140)
        Me.Label38.Size = New System.Drawing.Size(130, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Fecha del gasto:"
        '
        'dtpFechaGasto
        '
        Me.dtpFechaGasto.Location = New System.Drawing.Point(140, 137)
        Me.dtpFechaGasto.Size = New System.Drawing.Size(200, 22)
        Me.dtpFechaGasto.Name = "dtpFechaGasto"
        '
        'picCambiarFecha
        '
        Me.picCambiarFecha.Location = New System.Drawing.Point(350, 137)
        Me.picCambiarFecha.Size = New System.Drawing.Size(22, 22)
        Me.picCambiarFecha.Name = "picCambiarFecha"
        Me.picCambiarFecha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCambiarFecha.BackColor = System.Drawing.Color.LightSteelBlue
        Me.picCambiarFecha.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(10, 170)
        Me.Label37.Size = New System.Drawing.Size(130, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Fecha de pago:"
        '
        'dtpFechaPago
        '
        Me.dtpFechaPago.Location = New System.Drawing.Point(140, 167)
        Me.dtpFechaPago.Size = New System.Drawing.Size(200, 22)
        Me.dtpFechaPago.Name = "dtpFechaPago"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(350, 167)
        Me.PictureBox2.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 210)
        Me.Label19.Size = New System.Drawing.Size(130, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Importe del pago:"
        '
        'txtPago
        '
        Me.txtPago.Location = New System.Drawing.Point(140, 207)
        Me.txtPago.Size = New System.Drawing.Size(120, 22)
        Me.txtPago.Name = "txtPago"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 240)
        Me.Label18.Size = New System.Drawing.Size(130, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Fecha del pago:"
        '
        'dtpFecha
        '
        Me.dtpFecha.Location = New System.Drawing.Point(140, 237)
        Me.dtpFecha.Size = New System.Drawing.Size(200, 22)
        Me.dtpFecha.Name = "dtpFecha"
        '
        'frInfoModificacion
        '
        Me.frInfoModificacion.Location = New System.Drawing.Point(0, 207)
        Me.frInfoModificacion.Size = New System.Drawing.Size(598, 81)
        Me.frInfoModificacion.Name = "frInfoModificacion"
        Me.frInfoModificacion.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox1, Me.Label35, Me.Label36})
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(360, 5)
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(390, 5)
        Me.Label35.Size = New System.Drawing.Size(200, 35)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Pulse un icono para cambiar ese dato."
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(390, 42)
        Me.Label36.Size = New System.Drawing.Size(200, 35)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "GUARDAR graba el pago y los cambios."
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(5, 5)
        Me.Label15.Size = New System.Drawing.Size(300, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "FORMAS DE PAGO"
        '
        'PanelFPago
        '
        Me.PanelFPago.Location = New System.Drawing.Point(5, 30)
        Me.PanelFPago.Size = New System.Drawing.Size(308, 200)
        Me.PanelFPago.Name = "PanelFPago"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 240)
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Forma de pago:"
        '
        'lblNomFPago
        '
        Me.lblNomFPago.Location = New System.Drawing.Point(115, 240)
        Me.lblNomFPago.Size = New System.Drawing.Size(195, 20)
        Me.lblNomFPago.Name = "lblNomFPago"
        '
        'frmHistoricoGastos
        '
        Me.ClientSize = New System.Drawing.Size(1280, 950)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.Panel3, Me.Panel2})
        Me.Name = "frmHistoricoGastos"
        Me.Text = "Histórico de gastos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
        Me.ResumeLayout(False)
    End Sub



    Friend WithEvents gridHistPagos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents frDatos As System.Windows.Forms.Panel
    Friend WithEvents frAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVerFactura As System.Windows.Forms.Button
    Friend WithEvents cmdPagarGasto As System.Windows.Forms.Button
    Friend WithEvents cmdEliminarGasto As System.Windows.Forms.Button
    Friend WithEvents cmdVerMovimientos As System.Windows.Forms.Button
    Friend WithEvents cmdConvertir As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblNomProveedor As System.Windows.Forms.Label
    Friend WithEvents lblImporteGasto As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents lblSubTitulo As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents frMovimientos As System.Windows.Forms.Panel
    Friend WithEvents frEliminarPago As System.Windows.Forms.Panel
    Friend WithEvents frEliminacionFactura As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents gridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents borrar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents NroMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totalFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deuda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Forma_Pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_Abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdPagoGasto As System.Windows.Forms.Button
    Friend WithEvents lblHasta As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblDesde As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmdModificar As System.Windows.Forms.Button
    Friend WithEvents picCambiaImporte As System.Windows.Forms.PictureBox
    Friend WithEvents picCambiaConcepto As System.Windows.Forms.PictureBox
    Friend WithEvents txtImporteMod As System.Windows.Forms.TextBox
End Class
