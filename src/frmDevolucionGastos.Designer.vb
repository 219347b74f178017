Partial Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.frCambioEstado = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblSubTitulo = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblDesde = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblHasta = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.frEliminarGasto = New System.Windows.Forms.Panel()
        Me.LabelThree = New System.Windows.Forms.Label()
        Me.LabelFour = New System.Windows.Forms.Label()
        Me.LabelFive = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.LabelSix = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.LabelSeven = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.LabelEight = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.frDatos = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblNomProveedor = New System.Windows.Forms.Label()
        Me.LabelFifteen = New System.Windows.Forms.Label()
        Me.lblImporteGasto = New System.Windows.Forms.Label()
        Me.frMovimientos = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gridPagos = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.frAcciones = New System.Windows.Forms.GroupBox()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdVerFactura = New System.Windows.Forms.Button()
        Me.cmdDevolverGasto = New System.Windows.Forms.Button()
        Me.cmdEliminarGasto = New System.Windows.Forms.Button()
        Me.cmdVerMovimientos = New System.Windows.Forms.Button()
        Me.cmdDevolucion = New System.Windows.Forms.Button()
        Me.gridGastos = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotalImpuesto = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotalNeto = New System.Windows.Forms.TextBox()
        Me.GrandTotalLabel = New System.Windows.Forms.Label()
        Me.txtTotalPendiente = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdHistorial = New System.Windows.Forms.Button()
        Me.cmdYoutube = New System.Windows.Forms.Button()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.frPago = New System.Windows.Forms.Panel()
        Me.frHistoricoPagos = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.gridHistPagos = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.gridImpuesto = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cbProveedoresMod = New System.Windows.Forms.ComboBox()
        Me.lblProveedor = New System.Windows.Forms.Label()
        Me.picCambiaProveedor = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtConceptoMod = New System.Windows.Forms.TextBox()
        Me.lblconcepto = New System.Windows.Forms.Label()
        Me.picCambiaConcepto = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.dtpFechaGasto = New System.Windows.Forms.DateTimePicker()
        Me.picCambiarFecha = New System.Windows.Forms.PictureBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dtpFechaPago = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnVerFotoGasto = New System.Windows.Forms.Button()
        Me.btnModImg = New System.Windows.Forms.Button()
        Me.frInfoModificacion = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtImporteMod = New System.Windows.Forms.TextBox()
        Me.lblPendientePago = New System.Windows.Forms.Label()
        Me.picCambiaImporte = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPago = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.frFPago = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdArchivo = New System.Windows.Forms.Button()
        Me.lblNomAdjunto = New System.Windows.Forms.Label()
        Me.cmdGuardarPago = New System.Windows.Forms.Button()
        Me.cmdCancelarPago = New System.Windows.Forms.Button()
        Me.PanelFPago = New PanelTactil.PanelTactil()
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
        Me.RecargoEquiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Impuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomArchivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomTipoGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GastoLaboral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prevision = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.numgasto_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.baseImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuotaImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecEquivImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoRecEquivImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_det = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.FechaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.MovementNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceTotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebtColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentMethodColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObservationColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnThree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstallmentNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objpanel_FPago = New PanelTactil.ObjetoPanel()
        'Campos en inglés de frmDevolucionGastos.vb: los mismos controles con otro nombre y otros sin código; se crean sin colocarlos
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.LabelTwentyEight = New System.Windows.Forms.Label()
        Me.ButtonOne = New System.Windows.Forms.Button()
        Me.PaymentsGrid = New System.Windows.Forms.DataGridView()
        Me.LabelThirtyOne = New System.Windows.Forms.Label()
        Me.ActionsFrame = New System.Windows.Forms.GroupBox()
        Me.ReturnExpenseButton = New System.Windows.Forms.Button()
        Me.LabelTwentyNine = New System.Windows.Forms.Label()
        Me.ReturnButton = New System.Windows.Forms.Button()
        Me.PanelSeven = New System.Windows.Forms.Panel()
        Me.ButtonFour = New System.Windows.Forms.Button()
        Me.ButtonTwo = New System.Windows.Forms.Button()
        Me.LabelTwentySeven = New System.Windows.Forms.Label()
        Me.InvoiceDeletionFrame = New System.Windows.Forms.Panel()
        Me.PaymentDeletionFrame = New System.Windows.Forms.Panel()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ForecastCheckBox = New System.Windows.Forms.CheckBox()
        Me.OrderCheckBox = New System.Windows.Forms.CheckBox()
        Me.PendingCheckBox = New System.Windows.Forms.CheckBox()
        Me.PaidCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelThirtyFour = New System.Windows.Forms.Label()
        Me.PaymentMethodNameLabel = New System.Windows.Forms.Label()
        Me.PrintExpensesButton = New System.Windows.Forms.Button()
        Me.ExpenseDeletionFrame = New System.Windows.Forms.Panel()
        Me.PanelFive = New System.Windows.Forms.Panel()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.ConceptTextBox = New System.Windows.Forms.TextBox()
        Me.SupplierTextBox = New System.Windows.Forms.TextBox()
        Me.NumberTextBox = New System.Windows.Forms.TextBox()
        Me.PanelOne = New System.Windows.Forms.Panel()
        Me.ConvertButton = New System.Windows.Forms.Button()
        Me.LabelOne = New System.Windows.Forms.Label()
        Me.LabelTwo = New System.Windows.Forms.Label()
        Me.LabelNine = New System.Windows.Forms.Label()
        Me.SupplierNameLabel = New System.Windows.Forms.Label()
        Me.ExpenseAmountLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.NumberLabel = New System.Windows.Forms.Label()
        Me.StatusChangeFrame = New System.Windows.Forms.Panel()
        Me.LabelThirtyThree = New System.Windows.Forms.Label()
        Me.LabelTwenty = New System.Windows.Forms.Label()
        Me.PaymentHistoryFrame = New System.Windows.Forms.Panel()
        Me.LabelTwentySix = New System.Windows.Forms.Label()
        Me.PaymentHistoryGrid = New System.Windows.Forms.DataGridView()
        Me.DeleteImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PaymentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentFormColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentAmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmployeeCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmployeeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentFrame = New System.Windows.Forms.Panel()
        Me.PanelFour = New System.Windows.Forms.Panel()
        Me.ModificationInfoFrame = New System.Windows.Forms.Panel()
        Me.LabelThirtySix = New System.Windows.Forms.Label()
        Me.LabelThirtyFive = New System.Windows.Forms.Label()
        Me.PictureBoxOne = New System.Windows.Forms.PictureBox()
        Me.ChangeAmountPicture = New System.Windows.Forms.PictureBox()
        Me.PendingPaymentLabel = New System.Windows.Forms.Label()
        Me.LabelSeventeen = New System.Windows.Forms.Label()
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.LabelEighteen = New System.Windows.Forms.Label()
        Me.PaymentTextBox = New System.Windows.Forms.TextBox()
        Me.LabelNineteen = New System.Windows.Forms.Label()
        Me.ModifiedAmountTextBox = New System.Windows.Forms.TextBox()
        Me.PanelSix = New System.Windows.Forms.Panel()
        Me.ViewExpensePhotoButton = New System.Windows.Forms.Button()
        Me.PictureBoxTwo = New System.Windows.Forms.PictureBox()
        Me.PaymentDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.LabelThirtySeven = New System.Windows.Forms.Label()
        Me.ChangeDatePicture = New System.Windows.Forms.PictureBox()
        Me.ExpenseDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.LabelThirtyEight = New System.Windows.Forms.Label()
        Me.ChangeSupplierPicture = New System.Windows.Forms.PictureBox()
        Me.ChangeConceptPicture = New System.Windows.Forms.PictureBox()
        Me.LabelTwentyTwo = New System.Windows.Forms.Label()
        Me.ConceptLabel = New System.Windows.Forms.Label()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.LabelTwentyOne = New System.Windows.Forms.Label()
        Me.LabelTwentyThree = New System.Windows.Forms.Label()
        Me.ModifiedSupplierComboBox = New System.Windows.Forms.ComboBox()
        Me.ModifiedConceptTextBox = New System.Windows.Forms.TextBox()
        Me.ModifyImageButton = New System.Windows.Forms.Button()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.LabelSixteen = New System.Windows.Forms.Label()
        Me.CancelPaymentButton = New System.Windows.Forms.Button()
        Me.SavePaymentButton = New System.Windows.Forms.Button()
        Me.PaymentMethodFrame = New System.Windows.Forms.Panel()
        Me.PaymentMethodPanel = New PanelTactil.PanelTactil()
        Me.LabelEleven = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.PanelEleven = New System.Windows.Forms.Panel()
        Me.LabelThirteen = New System.Windows.Forms.Label()
        Me.PanelTen = New System.Windows.Forms.Panel()
        Me.LabelTwentyFive = New System.Windows.Forms.Label()
        Me.PanelNine = New System.Windows.Forms.Panel()
        Me.LabelTwentyFour = New System.Windows.Forms.Label()
        Me.TotalPendingTextBox = New System.Windows.Forms.TextBox()
        Me.LabelFourteen = New System.Windows.Forms.Label()
        Me.TotalNetTextBox = New System.Windows.Forms.TextBox()
        Me.LabelTwelve = New System.Windows.Forms.Label()
        Me.TotalTaxTextBox = New System.Windows.Forms.TextBox()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.LabelTen = New System.Windows.Forms.Label()
        Me.PanelTwo = New System.Windows.Forms.Panel()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.YoutubeButton = New System.Windows.Forms.Button()
        Me.PanelEight = New System.Windows.Forms.Panel()
        Me.LabelThirtyTwo = New System.Windows.Forms.Label()
        Me.PanelThree = New System.Windows.Forms.Panel()
        Me.LabelThirty = New System.Windows.Forms.Label()
        Me.MovementsFrame = New System.Windows.Forms.Panel()
        Me.DataFrame = New System.Windows.Forms.Panel()
        Me.HistoryButton = New System.Windows.Forms.Button()
        Me.ExpensesGrid = New System.Windows.Forms.DataGridView()
        Me.TaxGrid = New System.Windows.Forms.DataGridView()
        Me.ExpenseDetailNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConceptDetailColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxBaseColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxInstallmentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EquivalenceTaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EquivalenceTaxTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalTaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailIndexColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpenseNumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SupplierNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SupplierCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConceptColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentMethodNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstimatedPaymentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SurchargeEquivColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpenseTypeNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WorkExpenseColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ForecastColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FileButton = New System.Windows.Forms.Button()
        Me.AttachmentNameLabel = New System.Windows.Forms.Label()
        Me.PaymentMethodPanelData = New PanelTactil.ObjetoPanel()
        Me.SuspendLayout()
        'Formulario: el panel de cambio de estado por encima, la barra de título, el periodo, la lista y la barra inferior
        Me.frCambioEstado.Location = New System.Drawing.Point(0, 20)
        Me.frCambioEstado.Size = New System.Drawing.Size(1280, 700)
        Me.frCambioEstado.BackColor = System.Drawing.Color.Lavender
        Me.frCambioEstado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frCambioEstado.Visible = False
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1280, 70)
        Me.lblTitulo.Location = New System.Drawing.Point(10, 20)
        Me.lblTitulo.Size = New System.Drawing.Size(600, 30)
        Me.lblTitulo.Text = "DEVOLUCIÓN DE GASTOS"
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblSubTitulo.Location = New System.Drawing.Point(10, 82)
        Me.lblSubTitulo.Size = New System.Drawing.Size(280, 22)
        Me.lblSubTitulo.Text = "Gastos del periodo"
        Me.lblSubTitulo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSubTitulo.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(300, 82)
        Me.Label30.Size = New System.Drawing.Size(60, 22)
        Me.Label30.Text = "Desde:"
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.lblDesde.Location = New System.Drawing.Point(360, 82)
        Me.lblDesde.Size = New System.Drawing.Size(110, 22)
        Me.lblDesde.Text = ""
        Me.lblDesde.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDesde.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(480, 82)
        Me.Label11.Size = New System.Drawing.Size(60, 22)
        Me.Label11.Text = "Hasta:"
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.lblHasta.Location = New System.Drawing.Point(540, 82)
        Me.lblHasta.Size = New System.Drawing.Size(110, 22)
        Me.lblHasta.Text = ""
        Me.lblHasta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHasta.ForeColor = System.Drawing.Color.White
        Me.Panel3.Location = New System.Drawing.Point(0, 115)
        Me.Panel3.Size = New System.Drawing.Size(1280, 700)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Location = New System.Drawing.Point(0, 815)
        Me.Panel2.Size = New System.Drawing.Size(1280, 150)
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        'Panel3: panel de eliminar sobre la rejilla, datos del gasto / movimientos, acciones y rejilla de gastos
        Me.frEliminarGasto.Location = New System.Drawing.Point(38, 43)
        Me.frEliminarGasto.Size = New System.Drawing.Size(1200, 620)
        Me.frEliminarGasto.Visible = False
        Me.LabelThree.Location = New System.Drawing.Point(20, 20)
        Me.LabelThree.Size = New System.Drawing.Size(400, 22)
        Me.LabelThree.Text = "Eliminar gasto"
        Me.LabelThree.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelFour.Location = New System.Drawing.Point(20, 50)
        Me.LabelFour.Size = New System.Drawing.Size(400, 22)
        Me.LabelFour.Text = "¿Desea eliminar el siguiente gasto?"
        Me.LabelFive.Location = New System.Drawing.Point(20, 93)
        Me.LabelFive.Size = New System.Drawing.Size(110, 22)
        Me.LabelFive.Text = "Número:"
        Me.txtNumero.Location = New System.Drawing.Point(140, 90)
        Me.txtNumero.Size = New System.Drawing.Size(200, 22)
        Me.txtNumero.ReadOnly = True
        Me.LabelSix.Location = New System.Drawing.Point(20, 128)
        Me.LabelSix.Size = New System.Drawing.Size(110, 22)
        Me.LabelSix.Text = "Proveedor:"
        Me.txtProveedor.Location = New System.Drawing.Point(140, 125)
        Me.txtProveedor.Size = New System.Drawing.Size(400, 22)
        Me.txtProveedor.ReadOnly = True
        Me.LabelSeven.Location = New System.Drawing.Point(20, 163)
        Me.LabelSeven.Size = New System.Drawing.Size(110, 22)
        Me.LabelSeven.Text = "Concepto:"
        Me.txtConcepto.Location = New System.Drawing.Point(140, 160)
        Me.txtConcepto.Size = New System.Drawing.Size(400, 22)
        Me.txtConcepto.ReadOnly = True
        Me.LabelEight.Location = New System.Drawing.Point(20, 198)
        Me.LabelEight.Size = New System.Drawing.Size(110, 22)
        Me.LabelEight.Text = "Importe:"
        Me.txtImporte.Location = New System.Drawing.Point(140, 195)
        Me.txtImporte.Size = New System.Drawing.Size(150, 22)
        Me.txtImporte.ReadOnly = True
        Me.cmdEliminar.Location = New System.Drawing.Point(140, 240)
        Me.cmdEliminar.Size = New System.Drawing.Size(150, 40)
        Me.cmdEliminar.Text = "Eliminar"
        Me.cmdCancelar.Location = New System.Drawing.Point(300, 240)
        Me.cmdCancelar.Size = New System.Drawing.Size(150, 40)
        Me.cmdCancelar.Text = "Cancelar"
        Me.frDatos.Location = New System.Drawing.Point(402, 430)
        Me.frDatos.Size = New System.Drawing.Size(873, 265)
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.Text = "Nº gasto:"
        Me.lblNumero.Location = New System.Drawing.Point(120, 10)
        Me.lblNumero.Size = New System.Drawing.Size(700, 22)
        Me.lblNumero.Text = ""
        Me.lblNumero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.Text = "Fecha:"
        Me.lblFecha.Location = New System.Drawing.Point(120, 40)
        Me.lblFecha.Size = New System.Drawing.Size(700, 22)
        Me.lblFecha.Text = ""
        Me.lblFecha.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(10, 70)
        Me.Label9.Size = New System.Drawing.Size(100, 22)
        Me.Label9.Text = "Proveedor:"
        Me.lblNomProveedor.Location = New System.Drawing.Point(120, 70)
        Me.lblNomProveedor.Size = New System.Drawing.Size(700, 22)
        Me.lblNomProveedor.Text = ""
        Me.lblNomProveedor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelFifteen.Location = New System.Drawing.Point(10, 100)
        Me.LabelFifteen.Size = New System.Drawing.Size(100, 22)
        Me.LabelFifteen.Text = "Importe:"
        Me.lblImporteGasto.Location = New System.Drawing.Point(120, 100)
        Me.lblImporteGasto.Size = New System.Drawing.Size(700, 22)
        Me.lblImporteGasto.Text = ""
        Me.lblImporteGasto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.frMovimientos.Location = New System.Drawing.Point(402, 430)
        Me.frMovimientos.Size = New System.Drawing.Size(873, 265)
        Me.Label31.Location = New System.Drawing.Point(5, 5)
        Me.Label31.Size = New System.Drawing.Size(860, 20)
        Me.Label31.Text = ""
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.gridPagos.Location = New System.Drawing.Point(5, 30)
        Me.gridPagos.Size = New System.Drawing.Size(860, 190)
        Me.gridPagos.AllowUserToAddRows = False
        Me.gridPagos.ReadOnly = True
        Me.Button3.Location = New System.Drawing.Point(5, 225)
        Me.Button3.Size = New System.Drawing.Size(120, 35)
        Me.Button3.Text = "Volver"
        Me.frAcciones.Location = New System.Drawing.Point(5, 430)
        Me.frAcciones.Size = New System.Drawing.Size(390, 265)
        Me.frAcciones.Text = "Acciones"
        Me.frAcciones.Visible = False
        Me.cmdModificar.Location = New System.Drawing.Point(10, 30)
        Me.cmdModificar.Size = New System.Drawing.Size(180, 55)
        Me.cmdModificar.Text = "Modificar"
        Me.cmdVerFactura.Location = New System.Drawing.Point(200, 30)
        Me.cmdVerFactura.Size = New System.Drawing.Size(180, 55)
        Me.cmdVerFactura.Text = "Ver factura"
        Me.cmdDevolverGasto.Location = New System.Drawing.Point(10, 100)
        Me.cmdDevolverGasto.Size = New System.Drawing.Size(180, 55)
        Me.cmdDevolverGasto.Text = "Devolver gasto"
        Me.cmdEliminarGasto.Location = New System.Drawing.Point(200, 100)
        Me.cmdEliminarGasto.Size = New System.Drawing.Size(180, 55)
        Me.cmdEliminarGasto.Text = "Eliminar gasto"
        Me.cmdVerMovimientos.Location = New System.Drawing.Point(10, 170)
        Me.cmdVerMovimientos.Size = New System.Drawing.Size(180, 55)
        Me.cmdVerMovimientos.Text = "Ver movimientos"
        Me.cmdDevolucion.Location = New System.Drawing.Point(15, 530)
        Me.cmdDevolucion.Size = New System.Drawing.Size(180, 55)
        Me.cmdDevolucion.Text = "Devolución"
        Me.cmdDevolucion.Visible = False
        Me.gridGastos.Location = New System.Drawing.Point(5, 5)
        Me.gridGastos.Size = New System.Drawing.Size(1270, 420)
        Me.gridGastos.AllowUserToAddRows = False
        Me.gridGastos.AutoGenerateColumns = False
        Me.gridGastos.ReadOnly = True
        Me.gridGastos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'Panel2: totales, leyenda de colores y botones
        Me.Label10.Location = New System.Drawing.Point(10, 18)
        Me.Label10.Size = New System.Drawing.Size(90, 22)
        Me.Label10.Text = "Total:"
        Me.txtTotal.Location = New System.Drawing.Point(110, 15)
        Me.txtTotal.Size = New System.Drawing.Size(120, 22)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label12.Location = New System.Drawing.Point(10, 53)
        Me.Label12.Size = New System.Drawing.Size(90, 22)
        Me.Label12.Text = "Impuestos:"
        Me.txtTotalImpuesto.Location = New System.Drawing.Point(110, 50)
        Me.txtTotalImpuesto.Size = New System.Drawing.Size(120, 22)
        Me.txtTotalImpuesto.ReadOnly = True
        Me.txtTotalImpuesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label14.Location = New System.Drawing.Point(250, 18)
        Me.Label14.Size = New System.Drawing.Size(90, 22)
        Me.Label14.Text = "Neto:"
        Me.txtTotalNeto.Location = New System.Drawing.Point(350, 15)
        Me.txtTotalNeto.Size = New System.Drawing.Size(120, 22)
        Me.txtTotalNeto.ReadOnly = True
        Me.txtTotalNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.GrandTotalLabel.Location = New System.Drawing.Point(250, 53)
        Me.GrandTotalLabel.Size = New System.Drawing.Size(90, 22)
        Me.GrandTotalLabel.Text = "Pendiente:"
        Me.txtTotalPendiente.Location = New System.Drawing.Point(350, 50)
        Me.txtTotalPendiente.Size = New System.Drawing.Size(120, 22)
        Me.txtTotalPendiente.ReadOnly = True
        Me.txtTotalPendiente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Panel9.Location = New System.Drawing.Point(10, 100)
        Me.Panel9.Size = New System.Drawing.Size(20, 20)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(35, 102)
        Me.Label24.Size = New System.Drawing.Size(90, 20)
        Me.Label24.Text = "Pagado"
        Me.Panel10.Location = New System.Drawing.Point(120, 100)
        Me.Panel10.Size = New System.Drawing.Size(20, 20)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(145, 102)
        Me.Label25.Size = New System.Drawing.Size(90, 20)
        Me.Label25.Text = "Pendiente"
        Me.Panel11.Location = New System.Drawing.Point(240, 100)
        Me.Panel11.Size = New System.Drawing.Size(20, 20)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(265, 102)
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.Text = "Diferido"
        Me.Panel8.Location = New System.Drawing.Point(360, 100)
        Me.Panel8.Size = New System.Drawing.Size(20, 20)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(385, 102)
        Me.Label32.Size = New System.Drawing.Size(90, 20)
        Me.Label32.Text = "Contabilizado"
        Me.cmdHistorial.Location = New System.Drawing.Point(700, 25)
        Me.cmdHistorial.Size = New System.Drawing.Size(160, 70)
        Me.cmdHistorial.Text = "Historial"
        Me.cmdYoutube.Location = New System.Drawing.Point(880, 25)
        Me.cmdYoutube.Size = New System.Drawing.Size(60, 70)
        Me.cmdYoutube.Text = "Vídeo"
        Me.cmdAyuda.Location = New System.Drawing.Point(880, 25)
        Me.cmdAyuda.Size = New System.Drawing.Size(160, 70)
        Me.cmdAyuda.Text = "Ayuda"
        Me.cmdAyuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalir.Location = New System.Drawing.Point(1060, 25)
        Me.cmdSalir.Size = New System.Drawing.Size(160, 70)
        Me.cmdSalir.Text = "Salir"
        'frCambioEstado: datos del gasto, líneas de impuesto y pago a la izquierda, histórico de pagos a la derecha
        Me.Label33.Location = New System.Drawing.Point(10, 5)
        Me.Label33.Size = New System.Drawing.Size(600, 22)
        Me.Label33.Text = "Cambio de estado del gasto"
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.frPago.Location = New System.Drawing.Point(0, 30)
        Me.frPago.Size = New System.Drawing.Size(760, 670)
        Me.frPago.BackColor = System.Drawing.Color.AliceBlue
        Me.frHistoricoPagos.Location = New System.Drawing.Point(760, 30)
        Me.frHistoricoPagos.Size = New System.Drawing.Size(520, 670)
        Me.Label26.Location = New System.Drawing.Point(5, 5)
        Me.Label26.Size = New System.Drawing.Size(300, 22)
        Me.Label26.Text = "Histórico de pagos"
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.gridHistPagos.Location = New System.Drawing.Point(5, 30)
        Me.gridHistPagos.Size = New System.Drawing.Size(505, 630)
        Me.gridHistPagos.AllowUserToAddRows = False
        Me.gridHistPagos.AutoGenerateColumns = False
        Me.gridHistPagos.ReadOnly = True
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Size = New System.Drawing.Size(760, 190)
        Me.gridImpuesto.Location = New System.Drawing.Point(0, 190)
        Me.gridImpuesto.Size = New System.Drawing.Size(760, 150)
        Me.gridImpuesto.AllowUserToAddRows = False
        Me.gridImpuesto.ReadOnly = True
        Me.Panel4.Location = New System.Drawing.Point(0, 340)
        Me.Panel4.Size = New System.Drawing.Size(760, 330)
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Size = New System.Drawing.Size(100, 22)
        Me.Label21.Text = "Proveedor:"
        Me.cbProveedoresMod.Location = New System.Drawing.Point(110, 7)
        Me.cbProveedoresMod.Size = New System.Drawing.Size(250, 22)
        Me.cbProveedoresMod.Visible = False
        Me.cbProveedoresMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblProveedor.Location = New System.Drawing.Point(110, 10)
        Me.lblProveedor.Size = New System.Drawing.Size(250, 22)
        Me.lblProveedor.Text = ""
        Me.lblProveedor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.picCambiaProveedor.Location = New System.Drawing.Point(365, 7)
        Me.picCambiaProveedor.Size = New System.Drawing.Size(24, 24)
        Me.picCambiaProveedor.BackColor = System.Drawing.Color.SteelBlue
        Me.picCambiaProveedor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.Location = New System.Drawing.Point(10, 40)
        Me.Label22.Size = New System.Drawing.Size(100, 22)
        Me.Label22.Text = "Concepto:"
        Me.txtConceptoMod.Location = New System.Drawing.Point(110, 37)
        Me.txtConceptoMod.Size = New System.Drawing.Size(250, 22)
        Me.txtConceptoMod.Visible = False
        Me.lblconcepto.Location = New System.Drawing.Point(110, 40)
        Me.lblconcepto.Size = New System.Drawing.Size(250, 22)
        Me.lblconcepto.Text = ""
        Me.lblconcepto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.picCambiaConcepto.Location = New System.Drawing.Point(365, 37)
        Me.picCambiaConcepto.Size = New System.Drawing.Size(24, 24)
        Me.picCambiaConcepto.BackColor = System.Drawing.Color.SteelBlue
        Me.picCambiaConcepto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Location = New System.Drawing.Point(10, 70)
        Me.Label23.Size = New System.Drawing.Size(100, 22)
        Me.Label23.Text = "Importe:"
        Me.lblImporte.Location = New System.Drawing.Point(110, 70)
        Me.lblImporte.Size = New System.Drawing.Size(250, 22)
        Me.lblImporte.Text = ""
        Me.lblImporte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.Point(10, 100)
        Me.Label38.Size = New System.Drawing.Size(100, 22)
        Me.Label38.Text = "Fecha gasto:"
        Me.dtpFechaGasto.Location = New System.Drawing.Point(110, 97)
        Me.dtpFechaGasto.Size = New System.Drawing.Size(200, 22)
        Me.dtpFechaGasto.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.picCambiarFecha.Location = New System.Drawing.Point(315, 97)
        Me.picCambiarFecha.Size = New System.Drawing.Size(24, 24)
        Me.picCambiarFecha.BackColor = System.Drawing.Color.SteelBlue
        Me.picCambiarFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.Location = New System.Drawing.Point(10, 130)
        Me.Label37.Size = New System.Drawing.Size(100, 22)
        Me.Label37.Text = "Fecha pago:"
        Me.dtpFechaPago.Location = New System.Drawing.Point(110, 127)
        Me.dtpFechaPago.Size = New System.Drawing.Size(200, 22)
        Me.dtpFechaPago.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PictureBox2.Location = New System.Drawing.Point(315, 127)
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.BackColor = System.Drawing.Color.SteelBlue
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerFotoGasto.Location = New System.Drawing.Point(440, 10)
        Me.btnVerFotoGasto.Size = New System.Drawing.Size(220, 40)
        Me.btnVerFotoGasto.Text = "Ver foto del gasto"
        Me.btnModImg.Location = New System.Drawing.Point(440, 60)
        Me.btnModImg.Size = New System.Drawing.Size(220, 40)
        Me.btnModImg.Text = "Cambiar imagen"
        Me.frInfoModificacion.Location = New System.Drawing.Point(30, 42)
        Me.frInfoModificacion.Size = New System.Drawing.Size(700, 248)
        Me.frInfoModificacion.Visible = False
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.Location = New System.Drawing.Point(50, 10)
        Me.Label35.Size = New System.Drawing.Size(500, 40)
        Me.Label35.Text = "Pulse los iconos para cambiar el proveedor, el concepto, el importe o las fechas del gasto."
        Me.Label36.Location = New System.Drawing.Point(50, 60)
        Me.Label36.Size = New System.Drawing.Size(500, 40)
        Me.Label36.Text = ""
        Me.Label17.Location = New System.Drawing.Point(30, 10)
        Me.Label17.Size = New System.Drawing.Size(135, 22)
        Me.Label17.Text = "Pendiente de pago:"
        Me.txtImporteMod.Location = New System.Drawing.Point(170, 7)
        Me.txtImporteMod.Size = New System.Drawing.Size(120, 22)
        Me.txtImporteMod.Visible = False
        Me.txtImporteMod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblPendientePago.Location = New System.Drawing.Point(170, 10)
        Me.lblPendientePago.Size = New System.Drawing.Size(120, 22)
        Me.lblPendientePago.Text = ""
        Me.lblPendientePago.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.picCambiaImporte.Location = New System.Drawing.Point(295, 7)
        Me.picCambiaImporte.Size = New System.Drawing.Size(24, 24)
        Me.picCambiaImporte.BackColor = System.Drawing.Color.SteelBlue
        Me.picCambiaImporte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label20.Location = New System.Drawing.Point(30, 45)
        Me.Label20.Size = New System.Drawing.Size(135, 22)
        Me.Label20.Text = "Importe a pagar:"
        Me.txtPago.Location = New System.Drawing.Point(170, 42)
        Me.txtPago.Size = New System.Drawing.Size(120, 22)
        Me.txtPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label19.Location = New System.Drawing.Point(30, 80)
        Me.Label19.Size = New System.Drawing.Size(135, 22)
        Me.Label19.Text = "Fecha:"
        Me.dtpFecha.Location = New System.Drawing.Point(170, 77)
        Me.dtpFecha.Size = New System.Drawing.Size(200, 22)
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label16.Location = New System.Drawing.Point(30, 115)
        Me.Label16.Size = New System.Drawing.Size(135, 22)
        Me.Label16.Text = "Forma de pago:"
        Me.lblNomFPago.Location = New System.Drawing.Point(170, 115)
        Me.lblNomFPago.Size = New System.Drawing.Size(200, 22)
        Me.lblNomFPago.Text = ""
        Me.lblNomFPago.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.frFPago.Location = New System.Drawing.Point(400, 5)
        Me.frFPago.Size = New System.Drawing.Size(350, 180)
        Me.frFPago.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(30, 202)
        Me.Label18.Size = New System.Drawing.Size(135, 22)
        Me.Label18.Text = "Adjunto:"
        Me.cmdArchivo.Location = New System.Drawing.Point(170, 195)
        Me.cmdArchivo.Size = New System.Drawing.Size(120, 30)
        Me.cmdArchivo.Text = "Archivo..."
        Me.lblNomAdjunto.Location = New System.Drawing.Point(300, 202)
        Me.lblNomAdjunto.Size = New System.Drawing.Size(450, 22)
        Me.lblNomAdjunto.Text = ""
        Me.lblNomAdjunto.Visible = False
        Me.cmdGuardarPago.Location = New System.Drawing.Point(480, 290)
        Me.cmdGuardarPago.Size = New System.Drawing.Size(130, 35)
        Me.cmdGuardarPago.Text = "Guardar"
        Me.cmdCancelarPago.Location = New System.Drawing.Point(620, 290)
        Me.cmdCancelarPago.Size = New System.Drawing.Size(130, 35)
        Me.cmdCancelarPago.Text = "Cancelar pago"
        Me.PanelFPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFPago.NumColumnasPanelInterno = 2
        Me.PanelFPago.NumFilasPanelInterno = 3
        '
        'Columnas de las rejillas
        '
        Me.numGasto.Name = "numGasto"
        Me.numGasto.HeaderText = "Nº"
        Me.numGasto.DataPropertyName = "numGasto"
        Me.Numero.Name = "numFactura"
        Me.Numero.HeaderText = "Factura"
        Me.Numero.DataPropertyName = "numFactura"
        Me.Numero.Visible = False
        Me.fecha.Name = "fecha"
        Me.fecha.HeaderText = "Fecha"
        Me.fecha.DataPropertyName = "fecha"
        Me.nomProveedor.Name = "proveedor"
        Me.nomProveedor.HeaderText = "Proveedor"
        Me.nomProveedor.DataPropertyName = "proveedor"
        Me.codProveedor.Name = "IdProveedor"
        Me.codProveedor.HeaderText = "Cód. proveedor"
        Me.codProveedor.DataPropertyName = "IdProveedor"
        Me.codProveedor.Visible = False
        Me.Concepto.Name = "concepto"
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.DataPropertyName = "concepto"
        Me.estado.Name = "estado"
        Me.estado.HeaderText = "Estado"
        Me.estado.DataPropertyName = "estado"
        Me.estado.Visible = False
        Me.nomFPago.Name = "nomFPago"
        Me.nomFPago.HeaderText = "Forma de pago"
        Me.nomFPago.DataPropertyName = "nomFPago"
        Me.FechaEstimadaPago.Name = "FechaPago"
        Me.FechaEstimadaPago.HeaderText = "Vencimiento"
        Me.FechaEstimadaPago.DataPropertyName = "FechaPago"
        Me.Tipo.Name = "tipoGasto"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.DataPropertyName = "tipoGasto"
        Me.Neto.Name = "colBaseImp"
        Me.Neto.HeaderText = "Base"
        Me.RecargoEquiv.Name = "colRecargo"
        Me.RecargoEquiv.HeaderText = "Recargo"
        Me.RecargoEquiv.DataPropertyName = "colRecargo"
        Me.Impuesto.Name = "colImporte"
        Me.Impuesto.HeaderText = "Total"
        Me.importe.Name = "importe"
        Me.importe.HeaderText = "Importe"
        Me.importe.DataPropertyName = "importe"
        Me.Pagado.Name = "pagada"
        Me.Pagado.HeaderText = "Pago"
        Me.Pagado.DataPropertyName = "pagada"
        Me.nomArchivo.Name = "Nombre"
        Me.nomArchivo.HeaderText = "Archivo"
        Me.nomArchivo.DataPropertyName = "Nombre"
        Me.NomTipoGasto.Name = "NomTipoGasto"
        Me.NomTipoGasto.HeaderText = "Tipo de gasto"
        Me.NomTipoGasto.Visible = False
        Me.GastoLaboral.Name = "GastoLaboral"
        Me.GastoLaboral.HeaderText = "Gasto laboral"
        Me.GastoLaboral.Visible = False
        Me.prevision.Name = "prevision"
        Me.prevision.HeaderText = "Previsión"
        Me.prevision.Visible = False
        Me.gridGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numGasto, Me.Numero, Me.fecha, Me.nomProveedor, Me.codProveedor, Me.Concepto, Me.estado, Me.nomFPago, Me.FechaEstimadaPago, Me.Tipo, Me.Neto, Me.RecargoEquiv, Me.Impuesto, Me.importe, Me.Pagado, Me.nomArchivo, Me.NomTipoGasto, Me.GastoLaboral, Me.prevision})
        Me.gridGastos.Columns.Add("colEstado", "Estado")
        Me.gridGastos.Columns.Add("colVencimiento", "Vencimiento")
        'Columnas de la consulta que el código lee sin mostrarlas
        For Each nombre As String In New String() {"IdGastos", "albaran", "fechaVenc", "total", "baseImp", "colPorcImpuesto", "colPorcRecargo", "pendiente", "imagen", "devolucion", "idFPago"}
            Me.gridGastos.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = nombre, .HeaderText = nombre, .DataPropertyName = nombre, .Visible = False})
        Next
        Me.gridGastos.Columns.Add("fechaOrden", "Fecha orden")
        Me.gridGastos.Columns("fechaOrden").Visible = False
        Me.gridGastos.Columns("pendiente").HeaderText = "Pendiente"
        Me.numgasto_det.Name = "Base"
        Me.numgasto_det.HeaderText = "Base imp."
        Me.numgasto_det.Visible = False
        Me.NumDoc.Name = "PBase"
        Me.NumDoc.HeaderText = "% Base"
        Me.Concepto_det.Name = "Credito"
        Me.Concepto_det.HeaderText = "Crédito"
        Me.Fecha_det.Name = "BaseIRPF"
        Me.Fecha_det.HeaderText = "Base IRPF"
        Me.baseImp.Name = "BaseIva"
        Me.baseImp.HeaderText = "Base"
        Me.tipoImp.Name = "TipoImpuesto"
        Me.tipoImp.HeaderText = "% Impuesto"
        Me.cuotaImp.Name = "TotalIva"
        Me.cuotaImp.HeaderText = "Cuota"
        Me.RecEquivImp.Name = "TotalIrpf"
        Me.RecEquivImp.HeaderText = "IRPF"
        Me.TipoRecEquivImp.Name = "IRPF"
        Me.TipoRecEquivImp.HeaderText = "% IRPF"
        Me.TotalImpuesto.Name = "BaseIvaIncluido"
        Me.TotalImpuesto.HeaderText = "Total"
        Me.indice_det.Name = "ImportePagado"
        Me.indice_det.HeaderText = "Pagado"
        Me.gridImpuesto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numgasto_det, Me.NumDoc, Me.Concepto_det, Me.Fecha_det, Me.baseImp, Me.tipoImp, Me.cuotaImp, Me.RecEquivImp, Me.TipoRecEquivImp, Me.TotalImpuesto, Me.indice_det})
        Me.gridImpuesto.Columns.Add("Campo_Imp2", "% Imp. 2")
        Me.gridImpuesto.Columns("Campo_Imp2").Visible = False
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.HeaderText = "Eliminar"
        Me.FechaPago.Name = "FechaPago"
        Me.FechaPago.HeaderText = "Fecha"
        Me.FechaPago.DataPropertyName = "fecha"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.HeaderText = "Forma de pago"
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.ImportePago.Name = "ImportePago"
        Me.ImportePago.HeaderText = "Importe"
        Me.ImportePago.DataPropertyName = "ImportePago"
        Me.numPago.Name = "numPago"
        Me.numPago.HeaderText = "Nº pago"
        Me.numPago.DataPropertyName = "numPago"
        Me.codEmpleado.Name = "codEmpleado"
        Me.codEmpleado.HeaderText = "Cód. empleado"
        Me.codEmpleado.DataPropertyName = "codEmpleado"
        Me.codEmpleado.Visible = False
        Me.Empleado.Name = "Empleado"
        Me.Empleado.HeaderText = "Empleado"
        Me.Empleado.DataPropertyName = "Empleado"
        Me.gridHistPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Eliminar, Me.FechaPago, Me.FormaPago, Me.ImportePago, Me.numPago, Me.codEmpleado, Me.Empleado})
        Me.DeleteColumn.Name = "DeleteColumn"
        Me.DeleteColumn.HeaderText = ""
        Me.MovementNumberColumn.Name = "MovementNumberColumn"
        Me.MovementNumberColumn.HeaderText = "Nº movimiento"
        Me.ColumnOne.Name = "ColumnOne"
        Me.ColumnOne.HeaderText = "Fecha"
        Me.InvoiceTotalColumn.Name = "InvoiceTotalColumn"
        Me.InvoiceTotalColumn.HeaderText = "Total factura"
        Me.PaymentColumn.Name = "PaymentColumn"
        Me.PaymentColumn.HeaderText = "Pago"
        Me.DebtColumn.Name = "DebtColumn"
        Me.DebtColumn.HeaderText = "Deuda"
        Me.PaymentMethodColumn.Name = "PaymentMethodColumn"
        Me.PaymentMethodColumn.HeaderText = "Forma de pago"
        Me.ObservationColumn.Name = "ObservationColumn"
        Me.ObservationColumn.HeaderText = "Observación"
        Me.ColumnThree.Name = "ColumnThree"
        Me.ColumnThree.HeaderText = "Concepto"
        Me.PaymentNumberColumn.Name = "PaymentNumberColumn"
        Me.PaymentNumberColumn.HeaderText = "Nº pago"
        Me.InstallmentNumberColumn.Name = "InstallmentNumberColumn"
        Me.InstallmentNumberColumn.HeaderText = "Nº plazo"
        Me.gridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DeleteColumn, Me.MovementNumberColumn, Me.ColumnOne, Me.InvoiceTotalColumn, Me.PaymentColumn, Me.DebtColumn, Me.PaymentMethodColumn, Me.ObservationColumn, Me.ColumnThree, Me.PaymentNumberColumn, Me.InstallmentNumberColumn})
        '
        'Contenedores
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitulo})
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.frEliminarGasto, Me.frDatos, Me.frMovimientos, Me.frAcciones, Me.cmdDevolucion, Me.gridGastos})
        Me.frEliminarGasto.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelThree, Me.LabelFour, Me.LabelFive, Me.txtNumero, Me.LabelSix, Me.txtProveedor, Me.LabelSeven, Me.txtConcepto, Me.LabelEight, Me.txtImporte, Me.cmdEliminar, Me.cmdCancelar})
        Me.frDatos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblNumero, Me.Label2, Me.lblFecha, Me.Label9, Me.lblNomProveedor, Me.LabelFifteen, Me.lblImporteGasto})
        Me.frMovimientos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label31, Me.gridPagos, Me.Button3})
        Me.frAcciones.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdModificar, Me.cmdVerFactura, Me.cmdDevolverGasto, Me.cmdEliminarGasto, Me.cmdVerMovimientos})
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.txtTotal, Me.Label12, Me.txtTotalImpuesto, Me.Label14, Me.txtTotalNeto, Me.GrandTotalLabel, Me.txtTotalPendiente, Me.Panel9, Me.Label24, Me.Panel10, Me.Label25, Me.Panel11, Me.Label13, Me.Panel8, Me.Label32, Me.cmdHistorial, Me.cmdYoutube, Me.cmdAyuda, Me.cmdSalir})
        Me.frCambioEstado.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label33, Me.frPago, Me.frHistoricoPagos})
        Me.frHistoricoPagos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label26, Me.gridHistPagos})
        Me.frPago.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel6, Me.gridImpuesto, Me.Panel4})
        Me.Panel6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label21, Me.cbProveedoresMod, Me.lblProveedor, Me.picCambiaProveedor, Me.Label22, Me.txtConceptoMod, Me.lblconcepto, Me.picCambiaConcepto, Me.Label23, Me.lblImporte, Me.Label38, Me.dtpFechaGasto, Me.picCambiarFecha, Me.Label37, Me.dtpFechaPago, Me.PictureBox2, Me.btnVerFotoGasto, Me.btnModImg})
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.frInfoModificacion, Me.Label17, Me.txtImporteMod, Me.lblPendientePago, Me.picCambiaImporte, Me.Label20, Me.txtPago, Me.Label19, Me.dtpFecha, Me.Label16, Me.lblNomFPago, Me.frFPago, Me.Label18, Me.cmdArchivo, Me.lblNomAdjunto, Me.cmdGuardarPago, Me.cmdCancelarPago})
        Me.frInfoModificacion.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox1, Me.Label35, Me.Label36})
        Me.frFPago.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelFPago})
        '
        'frmDevolucionGastos
        '
        Me.ClientSize = New System.Drawing.Size(1280, 965)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.frCambioEstado, Me.Panel1, Me.lblSubTitulo, Me.Label30, Me.lblDesde, Me.Label11, Me.lblHasta, Me.Panel3, Me.Panel2})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devolución de gastos"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents cmdConvertir As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblNomProveedor As Label
    Friend WithEvents lblImporteGasto As Label
    Friend WithEvents lblFecha As Label
    Friend WithEvents lblNumero As Label
    Friend WithEvents frCambioEstado As Panel
    Friend WithEvents Label33 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents frHistoricoPagos As Panel
    Friend WithEvents Label26 As Label
    Friend WithEvents gridHistPagos As DataGridView
    Friend WithEvents Eliminar As DataGridViewImageColumn
    Friend WithEvents FechaPago As DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As DataGridViewTextBoxColumn
    Friend WithEvents ImportePago As DataGridViewTextBoxColumn
    Friend WithEvents numPago As DataGridViewTextBoxColumn
    Friend WithEvents codEmpleado As DataGridViewTextBoxColumn
    Friend WithEvents Empleado As DataGridViewTextBoxColumn
    Friend WithEvents frPago As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents frInfoModificacion As Panel
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents picCambiaImporte As PictureBox
    Friend WithEvents lblPendientePago As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents txtPago As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtImporteMod As TextBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnVerFotoGasto As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents dtpFechaPago As DateTimePicker
    Friend WithEvents Label37 As Label
    Friend WithEvents picCambiarFecha As PictureBox
    Friend WithEvents dtpFechaGasto As DateTimePicker
    Friend WithEvents Label38 As Label
    Friend WithEvents picCambiaProveedor As PictureBox
    Friend WithEvents picCambiaConcepto As PictureBox
    Friend WithEvents Label22 As Label
    Friend WithEvents lblconcepto As Label
    Friend WithEvents lblProveedor As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents cbProveedoresMod As ComboBox
    Friend WithEvents txtConceptoMod As TextBox
    Friend WithEvents btnModImg As Button
    Friend WithEvents lblImporte As Label
End Class
