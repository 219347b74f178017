Partial Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdYoutube = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.frHistorico = New System.Windows.Forms.Panel()
        Me.lblTituloHistorico = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.gridGastos = New System.Windows.Forms.DataGridView()
        Me.Archivo = New System.Windows.Forms.DataGridViewImageColumn()
        Me.numGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomFPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Impuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomArchivo_aux = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.frProveedores = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblNomProveedor = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtBuscaNombre = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.panelProveedor = New PanelTactil.PanelTactil()
        Me.cmdNuevoProveedor = New System.Windows.Forms.Button()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.FirstPanel = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optFactura = New System.Windows.Forms.RadioButton()
        Me.optTicket = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbConceptos = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SecondPanel = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DocumentNumberBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtNeto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTipoImpuesto = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblValorImpuesto = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtTipoRecargoEquiv = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblRecargoEquivalencia = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnGuardarDetalle = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.frImpuestos = New System.Windows.Forms.Panel()
        Me.gridImpuesto = New System.Windows.Forms.DataGridView()
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.baseImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuotaImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoRecargoEquiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecargoEquiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.borrar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.frTres = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.optPagado = New System.Windows.Forms.RadioButton()
        Me.optPendiente = New System.Windows.Forms.RadioButton()
        Me.lblFechaPago = New System.Windows.Forms.Label()
        Me.dtpFechaPago = New System.Windows.Forms.DateTimePicker()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmdArchivo = New System.Windows.Forms.Button()
        Me.lblNomAdjunto = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.frTipoGasto = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdGastoFiscal = New System.Windows.Forms.Button()
        Me.cmdGastoLaboral = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.frFPago = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelFPago = New PanelTactil.PanelTactil()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdHistorial = New System.Windows.Forms.Button()
        Me.lblInfoGuardado = New System.Windows.Forms.Label()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmdGuardar = New System.Windows.Forms.Button()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.cmdNuevoGasto = New System.Windows.Forms.Button()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.tmrInfoGuardado = New System.Windows.Forms.Timer(Me._components)
        '
        'Panel1: título (cmdYoutube queda en la posición de cmdAyuda, pero en esta barra)
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1000, 50)
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.Location = New System.Drawing.Point(10, 10)
        Me.lblTitulo.Size = New System.Drawing.Size(300, 30)
        Me.lblTitulo.Text = "Factura de Gastos"
        Me.Label14.Location = New System.Drawing.Point(320, 18)
        Me.Label14.Size = New System.Drawing.Size(300, 20)
        Me.Label14.Text = "Alta de gasto variable"
        Me.cmdYoutube.Location = New System.Drawing.Point(790, 5)
        Me.cmdYoutube.Size = New System.Drawing.Size(90, 40)
        Me.cmdYoutube.Text = "Vídeo"
        Me.Panel1.Controls.Add(Me.cmdYoutube)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblTitulo)
        '
        'Panel3 / Panel5: zona principal; frHistorico la cubre entera
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 58)
        Me.Panel3.Size = New System.Drawing.Size(1000, 570)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Controls.Add(Me.Panel5)
        '
        'frHistorico
        '
        Me.frHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frHistorico.Visible = False
        Me.lblTituloHistorico.Location = New System.Drawing.Point(10, 12)
        Me.lblTituloHistorico.Size = New System.Drawing.Size(400, 20)
        Me.lblTituloHistorico.Text = "Histórico de gastos"
        Me.Button2.Location = New System.Drawing.Point(885, 5)
        Me.Button2.Size = New System.Drawing.Size(100, 35)
        Me.Button2.Text = "Cerrar"
        Me.gridGastos.AllowUserToAddRows = False
        Me.gridGastos.Location = New System.Drawing.Point(10, 45)
        Me.gridGastos.Size = New System.Drawing.Size(975, 470)
        Me.Archivo.Name = "Archivo"
        Me.Archivo.HeaderText = "Archivo"
        Me.numGasto.Name = "numGasto"
        Me.numGasto.HeaderText = "Nº gasto"
        Me.numero.Name = "numero"
        Me.numero.HeaderText = "Número"
        Me.fecha.Name = "fecha"
        Me.fecha.HeaderText = "Fecha"
        Me.nomProveedor.Name = "nomProveedor"
        Me.nomProveedor.HeaderText = "Proveedor"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.HeaderText = "Concepto"
        Me.Estado.Name = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.nomFPago.Name = "nomFPago"
        Me.nomFPago.HeaderText = "Forma de pago"
        Me.Neto.Name = "Neto"
        Me.Neto.HeaderText = "Neto"
        Me.Impuesto.Name = "Impuesto"
        Me.Impuesto.HeaderText = "Impuesto"
        Me.importe.Name = "importe"
        Me.importe.HeaderText = "Importe"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.nomArchivo_aux.Name = "nomArchivo_aux"
        Me.nomArchivo_aux.Visible = False
        Me.gridGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Archivo, Me.numGasto, Me.numero, Me.fecha, Me.nomProveedor, Me.Concepto, Me.Estado, Me.nomFPago, Me.Neto, Me.Impuesto, Me.importe, Me.Tipo, Me.nomArchivo_aux})
        Me.Label15.Location = New System.Drawing.Point(720, 525)
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.Text = "Total"
        Me.txtTotal.Location = New System.Drawing.Point(835, 522)
        Me.txtTotal.Size = New System.Drawing.Size(150, 22)
        Me.txtTotal.ReadOnly = True
        Me.frHistorico.Controls.Add(Me.lblTituloHistorico)
        Me.frHistorico.Controls.Add(Me.Button2)
        Me.frHistorico.Controls.Add(Me.gridGastos)
        Me.frHistorico.Controls.Add(Me.Label15)
        Me.frHistorico.Controls.Add(Me.txtTotal)
        '
        'frProveedores
        '
        Me.frProveedores.Location = New System.Drawing.Point(5, 5)
        Me.frProveedores.Size = New System.Drawing.Size(290, 560)
        Me.Label6.Location = New System.Drawing.Point(5, 5)
        Me.Label6.Size = New System.Drawing.Size(280, 20)
        Me.Label6.Text = "Proveedor"
        Me.Panel4.Location = New System.Drawing.Point(5, 28)
        Me.Panel4.Size = New System.Drawing.Size(280, 26)
        Me.lblNomProveedor.Location = New System.Drawing.Point(3, 3)
        Me.lblNomProveedor.Size = New System.Drawing.Size(274, 20)
        Me.Panel4.Controls.Add(Me.lblNomProveedor)
        Me.Panel9.Location = New System.Drawing.Point(5, 60)
        Me.Panel9.Size = New System.Drawing.Size(280, 28)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.Label27.Location = New System.Drawing.Point(28, 5)
        Me.Label27.Size = New System.Drawing.Size(50, 20)
        Me.Label27.Text = "Buscar"
        Me.txtBuscaNombre.Location = New System.Drawing.Point(80, 3)
        Me.txtBuscaNombre.Size = New System.Drawing.Size(195, 22)
        Me.Panel9.Controls.Add(Me.PictureBox1)
        Me.Panel9.Controls.Add(Me.Label27)
        Me.Panel9.Controls.Add(Me.txtBuscaNombre)
        Me.Label13.Location = New System.Drawing.Point(5, 92)
        Me.Label13.Size = New System.Drawing.Size(280, 20)
        Me.Label13.Text = "Pulse un proveedor"
        Me.panelProveedor.Location = New System.Drawing.Point(5, 115)
        Me.panelProveedor.Size = New System.Drawing.Size(280, 380)
        Me.panelProveedor.NumColumnasPanelInterno = 2
        Me.panelProveedor.NumFilasPanelInterno = 6
        Me.cmdNuevoProveedor.Location = New System.Drawing.Point(5, 505)
        Me.cmdNuevoProveedor.Size = New System.Drawing.Size(135, 50)
        Me.cmdNuevoProveedor.Text = "Nuevo proveedor"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(150, 505)
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(135, 50)
        Me.cmdBuscarProveedor.Text = "Buscar proveedor"
        Me.frProveedores.Controls.Add(Me.Label6)
        Me.frProveedores.Controls.Add(Me.Panel4)
        Me.frProveedores.Controls.Add(Me.Panel9)
        Me.frProveedores.Controls.Add(Me.Label13)
        Me.frProveedores.Controls.Add(Me.panelProveedor)
        Me.frProveedores.Controls.Add(Me.cmdNuevoProveedor)
        Me.frProveedores.Controls.Add(Me.cmdBuscarProveedor)
        '
        'FirstPanel (paso 1): documento, fecha y concepto
        '
        Me.FirstPanel.Location = New System.Drawing.Point(300, 5)
        Me.FirstPanel.Size = New System.Drawing.Size(440, 560)
        Me.FirstPanel.Visible = False
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Size = New System.Drawing.Size(440, 30)
        Me.Label24.Location = New System.Drawing.Point(5, 6)
        Me.Label24.Size = New System.Drawing.Size(430, 20)
        Me.Label24.Text = "Paso 1 de 3: documento"
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Label7.Location = New System.Drawing.Point(10, 45)
        Me.Label7.Size = New System.Drawing.Size(420, 20)
        Me.Label7.Text = "Tipo de documento"
        Me.GroupBox1.Location = New System.Drawing.Point(10, 65)
        Me.GroupBox1.Size = New System.Drawing.Size(420, 55)
        Me.optFactura.Location = New System.Drawing.Point(15, 20)
        Me.optFactura.Size = New System.Drawing.Size(120, 24)
        Me.optFactura.Text = "Factura"
        Me.optTicket.Location = New System.Drawing.Point(150, 20)
        Me.optTicket.Size = New System.Drawing.Size(120, 24)
        Me.optTicket.Text = "Ticket"
        Me.GroupBox1.Controls.Add(Me.optFactura)
        Me.GroupBox1.Controls.Add(Me.optTicket)
        Me.Label4.Location = New System.Drawing.Point(10, 135)
        Me.Label4.Size = New System.Drawing.Size(420, 20)
        Me.Label4.Text = "Fecha"
        Me.dtpFecha.Location = New System.Drawing.Point(10, 157)
        Me.dtpFecha.Size = New System.Drawing.Size(200, 22)
        Me.Label3.Location = New System.Drawing.Point(10, 195)
        Me.Label3.Size = New System.Drawing.Size(420, 20)
        Me.Label3.Text = "Concepto"
        Me.cbConceptos.Location = New System.Drawing.Point(10, 217)
        Me.cbConceptos.Size = New System.Drawing.Size(420, 24)
        Me.Label9.Location = New System.Drawing.Point(10, 255)
        Me.Label9.Size = New System.Drawing.Size(420, 20)
        Me.Label9.Text = "Pulse Siguiente para los importes"
        Me.FirstPanel.Controls.Add(Me.Panel10)
        Me.FirstPanel.Controls.Add(Me.Label7)
        Me.FirstPanel.Controls.Add(Me.GroupBox1)
        Me.FirstPanel.Controls.Add(Me.Label4)
        Me.FirstPanel.Controls.Add(Me.dtpFecha)
        Me.FirstPanel.Controls.Add(Me.Label3)
        Me.FirstPanel.Controls.Add(Me.cbConceptos)
        Me.FirstPanel.Controls.Add(Me.Label9)
        '
        'SecondPanel (paso 2): importes y líneas de impuesto
        '
        Me.SecondPanel.Location = New System.Drawing.Point(300, 5)
        Me.SecondPanel.Size = New System.Drawing.Size(440, 560)
        Me.SecondPanel.Visible = False
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Size = New System.Drawing.Size(440, 30)
        Me.Label28.Location = New System.Drawing.Point(5, 6)
        Me.Label28.Size = New System.Drawing.Size(430, 20)
        Me.Label28.Text = "Paso 2 de 3: importes"
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Label1.Location = New System.Drawing.Point(10, 42)
        Me.Label1.Size = New System.Drawing.Size(115, 20)
        Me.Label1.Text = "Nº documento"
        Me.DocumentNumberBox.Location = New System.Drawing.Point(130, 40)
        Me.DocumentNumberBox.Size = New System.Drawing.Size(150, 22)
        Me.Label26.Location = New System.Drawing.Point(10, 72)
        Me.Label26.Size = New System.Drawing.Size(115, 20)
        Me.Label26.Text = "Neto"
        Me.txtNeto.Location = New System.Drawing.Point(130, 70)
        Me.txtNeto.Size = New System.Drawing.Size(100, 22)
        Me.Label11.Location = New System.Drawing.Point(10, 102)
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.Text = "% Impuesto"
        Me.txtTipoImpuesto.Location = New System.Drawing.Point(130, 100)
        Me.txtTipoImpuesto.Size = New System.Drawing.Size(100, 22)
        Me.Label10.Location = New System.Drawing.Point(240, 102)
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.Text = "Cuota"
        Me.lblValorImpuesto.Location = New System.Drawing.Point(310, 102)
        Me.lblValorImpuesto.Size = New System.Drawing.Size(90, 20)
        Me.Label25.Location = New System.Drawing.Point(405, 102)
        Me.Label25.Size = New System.Drawing.Size(25, 20)
        Me.Label25.Text = "€"
        Me.Label33.Location = New System.Drawing.Point(10, 132)
        Me.Label33.Size = New System.Drawing.Size(115, 20)
        Me.Label33.Text = "% Rec. equiv."
        Me.txtTipoRecargoEquiv.Location = New System.Drawing.Point(130, 130)
        Me.txtTipoRecargoEquiv.Size = New System.Drawing.Size(100, 22)
        Me.Label34.Location = New System.Drawing.Point(240, 132)
        Me.Label34.Size = New System.Drawing.Size(70, 20)
        Me.Label34.Text = "Recargo"
        Me.lblRecargoEquivalencia.Location = New System.Drawing.Point(310, 132)
        Me.lblRecargoEquivalencia.Size = New System.Drawing.Size(90, 20)
        Me.Label35.Location = New System.Drawing.Point(405, 132)
        Me.Label35.Size = New System.Drawing.Size(25, 20)
        Me.Label35.Text = "€"
        Me.Label2.Location = New System.Drawing.Point(10, 162)
        Me.Label2.Size = New System.Drawing.Size(115, 20)
        Me.Label2.Text = "Total"
        Me.txtImporte.Location = New System.Drawing.Point(130, 160)
        Me.txtImporte.Size = New System.Drawing.Size(100, 22)
        Me.Label17.Location = New System.Drawing.Point(235, 162)
        Me.Label17.Size = New System.Drawing.Size(20, 20)
        Me.Label17.Text = "€"
        Me.btnGuardarDetalle.Location = New System.Drawing.Point(290, 155)
        Me.btnGuardarDetalle.Size = New System.Drawing.Size(140, 32)
        Me.btnGuardarDetalle.Text = "Guardar detalle"
        Me.Panel7.Location = New System.Drawing.Point(10, 195)
        Me.Panel7.Size = New System.Drawing.Size(420, 2)
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(10, 202)
        Me.Label20.Size = New System.Drawing.Size(420, 20)
        Me.Label20.Text = "Líneas de impuesto"
        Me.frImpuestos.Location = New System.Drawing.Point(10, 225)
        Me.frImpuestos.Size = New System.Drawing.Size(420, 325)
        Me.gridImpuesto.AllowUserToAddRows = False
        Me.gridImpuesto.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridImpuesto.RowHeadersVisible = False
        Me.gridImpuesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NumDoc.Name = "clmNumDoc"
        Me.NumDoc.HeaderText = "Nº doc."
        Me.Concepto_det.Name = "clmConcepto"
        Me.Concepto_det.HeaderText = "Concepto"
        Me.Fecha_det.Name = "clmFecha"
        Me.Fecha_det.HeaderText = "Fecha"
        Me.baseImp.Name = "clmNeto"
        Me.baseImp.HeaderText = "Base"
        Me.tipoImp.Name = "clmIva"
        Me.tipoImp.HeaderText = "% Imp."
        Me.cuotaImp.Name = "clmValorIva"
        Me.cuotaImp.HeaderText = "Cuota"
        Me.TipoRecargoEquiv.Name = "clmRecargoEquiv"
        Me.TipoRecargoEquiv.HeaderText = "% R.E."
        Me.RecargoEquiv.Name = "clmValorRecargoEquiv"
        Me.RecargoEquiv.HeaderText = "R.E."
        Me.TotalImpuesto.Name = "clmTotal"
        Me.TotalImpuesto.HeaderText = "Total"
        Me.borrar.Name = "clmBorrarImpuesto"
        Me.borrar.HeaderText = "Borrar"
        Me.gridImpuesto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumDoc, Me.Concepto_det, Me.Fecha_det, Me.baseImp, Me.tipoImp, Me.cuotaImp, Me.TipoRecargoEquiv, Me.RecargoEquiv, Me.TotalImpuesto, Me.borrar})
        Me.gridImpuesto.Columns.Add("tipoImpuesto", "Tipo impuesto")
        Me.gridImpuesto.Columns("tipoImpuesto").Visible = False
        Me.frImpuestos.Controls.Add(Me.gridImpuesto)
        Me.SecondPanel.Controls.Add(Me.Panel11)
        Me.SecondPanel.Controls.Add(Me.Label1)
        Me.SecondPanel.Controls.Add(Me.DocumentNumberBox)
        Me.SecondPanel.Controls.Add(Me.Label26)
        Me.SecondPanel.Controls.Add(Me.txtNeto)
        Me.SecondPanel.Controls.Add(Me.Label11)
        Me.SecondPanel.Controls.Add(Me.txtTipoImpuesto)
        Me.SecondPanel.Controls.Add(Me.Label10)
        Me.SecondPanel.Controls.Add(Me.lblValorImpuesto)
        Me.SecondPanel.Controls.Add(Me.Label25)
        Me.SecondPanel.Controls.Add(Me.Label33)
        Me.SecondPanel.Controls.Add(Me.txtTipoRecargoEquiv)
        Me.SecondPanel.Controls.Add(Me.Label34)
        Me.SecondPanel.Controls.Add(Me.lblRecargoEquivalencia)
        Me.SecondPanel.Controls.Add(Me.Label35)
        Me.SecondPanel.Controls.Add(Me.Label2)
        Me.SecondPanel.Controls.Add(Me.txtImporte)
        Me.SecondPanel.Controls.Add(Me.Label17)
        Me.SecondPanel.Controls.Add(Me.btnGuardarDetalle)
        Me.SecondPanel.Controls.Add(Me.Panel7)
        Me.SecondPanel.Controls.Add(Me.Label20)
        Me.SecondPanel.Controls.Add(Me.frImpuestos)
        '
        'frTres (paso 3): pago, adjunto y observaciones
        '
        Me.frTres.Location = New System.Drawing.Point(300, 5)
        Me.frTres.Size = New System.Drawing.Size(440, 560)
        Me.frTres.Visible = False
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Size = New System.Drawing.Size(440, 30)
        Me.Label29.Location = New System.Drawing.Point(5, 6)
        Me.Label29.Size = New System.Drawing.Size(430, 20)
        Me.Label29.Text = "Paso 3 de 3: pago"
        Me.Panel12.Controls.Add(Me.Label29)
        Me.Label16.Location = New System.Drawing.Point(10, 42)
        Me.Label16.Size = New System.Drawing.Size(420, 20)
        Me.Label16.Text = "Estado del pago"
        Me.Panel6.Location = New System.Drawing.Point(10, 64)
        Me.Panel6.Size = New System.Drawing.Size(420, 36)
        Me.optPagado.Location = New System.Drawing.Point(10, 6)
        Me.optPagado.Size = New System.Drawing.Size(120, 24)
        Me.optPagado.Text = "Pagado"
        Me.optPendiente.Location = New System.Drawing.Point(150, 6)
        Me.optPendiente.Size = New System.Drawing.Size(120, 24)
        Me.optPendiente.Text = "Pendiente"
        Me.Panel6.Controls.Add(Me.optPagado)
        Me.Panel6.Controls.Add(Me.optPendiente)
        Me.lblFechaPago.Location = New System.Drawing.Point(10, 112)
        Me.lblFechaPago.Size = New System.Drawing.Size(115, 20)
        Me.lblFechaPago.Text = "Fecha de pago"
        Me.dtpFechaPago.Location = New System.Drawing.Point(130, 110)
        Me.dtpFechaPago.Size = New System.Drawing.Size(200, 22)
        Me.Panel8.Location = New System.Drawing.Point(10, 145)
        Me.Panel8.Size = New System.Drawing.Size(420, 2)
        Me.Panel8.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(10, 155)
        Me.Label23.Size = New System.Drawing.Size(420, 20)
        Me.Label23.Text = "Archivo adjunto"
        Me.cmdArchivo.Location = New System.Drawing.Point(10, 177)
        Me.cmdArchivo.Size = New System.Drawing.Size(120, 32)
        Me.cmdArchivo.Text = "Archivo"
        Me.lblNomAdjunto.Location = New System.Drawing.Point(140, 184)
        Me.lblNomAdjunto.Size = New System.Drawing.Size(290, 20)
        Me.Label30.Location = New System.Drawing.Point(10, 222)
        Me.Label30.Size = New System.Drawing.Size(420, 20)
        Me.Label30.Text = "Observaciones"
        Me.txtObs.Location = New System.Drawing.Point(10, 244)
        Me.txtObs.Size = New System.Drawing.Size(420, 200)
        Me.txtObs.Multiline = True
        Me.txtObs.MaxLength = 500
        Me.Label21.Location = New System.Drawing.Point(10, 450)
        Me.Label21.Size = New System.Drawing.Size(200, 20)
        Me.Label21.Text = "Caracteres"
        Me.Label31.Location = New System.Drawing.Point(330, 450)
        Me.Label31.Size = New System.Drawing.Size(100, 20)
        Me.Label31.Text = "0/500"
        Me.frTres.Controls.Add(Me.Panel12)
        Me.frTres.Controls.Add(Me.Label16)
        Me.frTres.Controls.Add(Me.Panel6)
        Me.frTres.Controls.Add(Me.lblFechaPago)
        Me.frTres.Controls.Add(Me.dtpFechaPago)
        Me.frTres.Controls.Add(Me.Panel8)
        Me.frTres.Controls.Add(Me.Label23)
        Me.frTres.Controls.Add(Me.cmdArchivo)
        Me.frTres.Controls.Add(Me.lblNomAdjunto)
        Me.frTres.Controls.Add(Me.Label30)
        Me.frTres.Controls.Add(Me.txtObs)
        Me.frTres.Controls.Add(Me.Label21)
        Me.frTres.Controls.Add(Me.Label31)
        '
        'frTipoGasto (primer paso): detrás de los tres pasos, en su mismo sitio
        '
        Me.frTipoGasto.Location = New System.Drawing.Point(300, 5)
        Me.frTipoGasto.Size = New System.Drawing.Size(440, 560)
        Me.Label32.Location = New System.Drawing.Point(10, 10)
        Me.Label32.Size = New System.Drawing.Size(420, 20)
        Me.Label32.Text = "Tipo de gasto"
        Me.Label22.Location = New System.Drawing.Point(10, 35)
        Me.Label22.Size = New System.Drawing.Size(420, 20)
        Me.Label22.Text = "Elija el tipo de gasto para empezar"
        Me.cmdGastoFiscal.Location = New System.Drawing.Point(20, 80)
        Me.cmdGastoFiscal.Size = New System.Drawing.Size(190, 120)
        Me.cmdGastoFiscal.Text = "Gasto fiscal"
        Me.cmdGastoLaboral.Location = New System.Drawing.Point(230, 80)
        Me.cmdGastoLaboral.Size = New System.Drawing.Size(190, 120)
        Me.cmdGastoLaboral.Text = "Gasto laboral"
        Me.Label18.Location = New System.Drawing.Point(20, 205)
        Me.Label18.Size = New System.Drawing.Size(190, 20)
        Me.Label19.Location = New System.Drawing.Point(230, 205)
        Me.Label19.Size = New System.Drawing.Size(190, 20)
        Me.frTipoGasto.Controls.Add(Me.Label32)
        Me.frTipoGasto.Controls.Add(Me.Label22)
        Me.frTipoGasto.Controls.Add(Me.cmdGastoFiscal)
        Me.frTipoGasto.Controls.Add(Me.cmdGastoLaboral)
        Me.frTipoGasto.Controls.Add(Me.Label18)
        Me.frTipoGasto.Controls.Add(Me.Label19)
        '
        'frFPago
        '
        Me.frFPago.Location = New System.Drawing.Point(745, 5)
        Me.frFPago.Size = New System.Drawing.Size(250, 560)
        Me.Label5.Location = New System.Drawing.Point(5, 5)
        Me.Label5.Size = New System.Drawing.Size(240, 20)
        Me.Label5.Text = "Forma de pago"
        Me.Label8.Location = New System.Drawing.Point(5, 30)
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.Text = "Elegida:"
        Me.lblNomFPago.Location = New System.Drawing.Point(70, 30)
        Me.lblNomFPago.Size = New System.Drawing.Size(175, 20)
        Me.Label12.Location = New System.Drawing.Point(5, 55)
        Me.Label12.Size = New System.Drawing.Size(240, 20)
        Me.Label12.Text = "Pulse una forma de pago"
        Me.PanelFPago.Location = New System.Drawing.Point(5, 78)
        Me.PanelFPago.Size = New System.Drawing.Size(240, 477)
        Me.PanelFPago.NumColumnasPanelInterno = 1
        Me.PanelFPago.NumFilasPanelInterno = 6
        Me.frFPago.Controls.Add(Me.Label5)
        Me.frFPago.Controls.Add(Me.Label8)
        Me.frFPago.Controls.Add(Me.lblNomFPago)
        Me.frFPago.Controls.Add(Me.Label12)
        Me.frFPago.Controls.Add(Me.PanelFPago)
        Me.Panel5.Controls.Add(Me.frHistorico)
        Me.Panel5.Controls.Add(Me.frProveedores)
        Me.Panel5.Controls.Add(Me.FirstPanel)
        Me.Panel5.Controls.Add(Me.SecondPanel)
        Me.Panel5.Controls.Add(Me.frTres)
        Me.Panel5.Controls.Add(Me.frTipoGasto)
        Me.Panel5.Controls.Add(Me.frFPago)
        '
        'Panel2: botones (cmdGuardar delante de cmdSiguiente, que comparten sitio)
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 636)
        Me.Panel2.Size = New System.Drawing.Size(1000, 60)
        Me.Button1.Location = New System.Drawing.Point(10, 5)
        Me.Button1.Size = New System.Drawing.Size(110, 50)
        Me.Button1.Text = "Histórico"
        Me.cmdHistorial.Location = New System.Drawing.Point(130, 5)
        Me.cmdHistorial.Size = New System.Drawing.Size(160, 50)
        Me.cmdHistorial.Text = "Historial"
        Me.lblInfoGuardado.Location = New System.Drawing.Point(300, 20)
        Me.lblInfoGuardado.Size = New System.Drawing.Size(140, 20)
        Me.lblInfoGuardado.Text = "Gasto guardado"
        Me.cmdAnterior.Location = New System.Drawing.Point(450, 5)
        Me.cmdAnterior.Size = New System.Drawing.Size(100, 50)
        Me.cmdAnterior.Text = "Anterior"
        Me.cmdGuardar.Location = New System.Drawing.Point(560, 5)
        Me.cmdGuardar.Size = New System.Drawing.Size(110, 50)
        Me.cmdGuardar.Text = "Guardar"
        Me.cmdSiguiente.Location = New System.Drawing.Point(560, 5)
        Me.cmdSiguiente.Size = New System.Drawing.Size(110, 50)
        Me.cmdSiguiente.Text = "Siguiente"
        Me.cmdNuevoGasto.Location = New System.Drawing.Point(680, 5)
        Me.cmdNuevoGasto.Size = New System.Drawing.Size(100, 50)
        Me.cmdNuevoGasto.Text = "Nuevo gasto"
        Me.cmdAyuda.Location = New System.Drawing.Point(790, 5)
        Me.cmdAyuda.Size = New System.Drawing.Size(90, 50)
        Me.cmdAyuda.Text = "Ayuda"
        Me.cmdSalir.Location = New System.Drawing.Point(900, 5)
        Me.cmdSalir.Size = New System.Drawing.Size(90, 50)
        Me.cmdSalir.Text = "Salir"
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdHistorial)
        Me.Panel2.Controls.Add(Me.lblInfoGuardado)
        Me.Panel2.Controls.Add(Me.cmdAnterior)
        Me.Panel2.Controls.Add(Me.cmdGuardar)
        Me.Panel2.Controls.Add(Me.cmdSiguiente)
        Me.Panel2.Controls.Add(Me.cmdNuevoGasto)
        Me.Panel2.Controls.Add(Me.cmdAyuda)
        Me.Panel2.Controls.Add(Me.cmdSalir)
        '
        'tmrInfoGuardado
        '
        Me.tmrInfoGuardado.Interval = 3000
        '
        'frmAltaGastos
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmAltaGastos"
        Me.Text = "Gasto variable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
    End Sub

    Friend WithEvents lblTituloHistorico As Label

    Friend WithEvents gridGastos As DataGridView
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmdBuscarProveedor As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel6 As Panel
    Friend WithEvents optPagado As RadioButton
    Friend WithEvents optPendiente As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Archivo As DataGridViewImageColumn
    Friend WithEvents numGasto As DataGridViewTextBoxColumn
    Friend WithEvents numero As DataGridViewTextBoxColumn
    Friend WithEvents fecha As DataGridViewTextBoxColumn
    Friend WithEvents nomProveedor As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents nomFPago As DataGridViewTextBoxColumn
    Friend WithEvents Neto As DataGridViewTextBoxColumn
    Friend WithEvents Impuesto As DataGridViewTextBoxColumn
    Friend WithEvents importe As DataGridViewTextBoxColumn
    Friend WithEvents Tipo As DataGridViewTextBoxColumn
    Friend WithEvents nomArchivo_aux As DataGridViewTextBoxColumn
    Friend WithEvents cmdNuevoGasto As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblNomAdjunto As Label
    Friend WithEvents lblValorImpuesto As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtNeto As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents cmdYoutube As Button
    Friend WithEvents dtpFechaPago As DateTimePicker
    Friend WithEvents lblFechaPago As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtBuscaNombre As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents FirstPanel As Panel
    Friend WithEvents SecondPanel As Panel
End Class
