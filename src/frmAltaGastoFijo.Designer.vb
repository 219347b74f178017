Partial Class frmAltaGastoFijo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub ModificarFormulario()
        Me._components = New System.ComponentModel.Container()
        Me.Panel1 = New Panel() : Me.lblTitulo = New Label() : Me.cmdYoutube = New Button()
        Me.Panel3 = New Panel() : Me.Panel5 = New Panel()
        Me.frProveedores = New Panel() : Me.Label6 = New Label() : Me.lblNomProveedor = New Label()
        Me.Panel10 = New Panel() : Me.PictureBox1 = New PictureBox() : Me.Label3 = New Label() : Me.txtBuscaNombre = New TextBox()
        Me.panelProveedor = New PanelTactil.PanelTactil() : Me.cmdBuscarProveedor = New Button() : Me.cmdNuevoProveedor = New Button()
        Me.objpanel_Proveedor = New PanelTactil.ObjetoPanel()
        Me.Label5 = New Label() : Me.txtConcepto = New TextBox()
        Me.Panel9 = New Panel() : Me.Label1 = New Label() : Me.dtpFecha = New DateTimePicker()
        Me.Label9 = New Label() : Me.dtpFinal = New DateTimePicker() : Me.Label13 = New Label() : Me.cbFrecuencia = New ComboBox()
        Me.Panel6 = New Panel() : Me.Label11 = New Label() : Me.txtNeto = New TextBox()
        Me.Label24 = New Label() : Me.txtTipoImpuesto = New TextBox() : Me.Label27 = New Label()
        Me.Label15 = New Label() : Me.lblValorImpuesto = New Label() : Me.Label16 = New Label() : Me.txtImporte = New TextBox()
        Me.Panel2 = New Panel() : Me.cmdNuevoGasto = New Button() : Me.cmdGuardar = New Button() : Me.lblInfoGuardado = New Label()
        Me.cmdAyuda = New Button() : Me.cmdSalir = New Button()
        Me.Panel4 = New Panel() : Me.Panel8 = New Panel() : Me.Label2 = New Label() : Me.gridGastos = New DataGridView()
        Me.numGasto = New DataGridViewTextBoxColumn() : Me.Concepto = New DataGridViewTextBoxColumn() : Me.Importe = New DataGridViewTextBoxColumn()
        Me.Fecha = New DataGridViewTextBoxColumn() : Me.Proveedor = New DataGridViewTextBoxColumn() : Me.Frecuencia = New DataGridViewTextBoxColumn()
        Me.FechaCaducidad = New DataGridViewTextBoxColumn() : Me.Eliminar = New DataGridViewImageColumn()
        Me.frEliminarGasto = New Panel() : Me.Panel7 = New Panel() : Me.Label10 = New Label() : Me.Label8 = New Label()
        Me.Label7 = New Label() : Me.lblConcepto = New Label() : Me.cmdEliminar = New Button() : Me.cmdCancelar = New Button()
        Me.tmrInfoGuardado = New Timer(Me._components)
        ' Not placed on the form: spare labels of the original layout.
        Me.Label12 = New Label() : Me.Label14 = New Label() : Me.Label17 = New Label() : Me.Label18 = New Label()
        Me.Label19 = New Label() : Me.Label20 = New Label() : Me.Label21 = New Label() : Me.Label22 = New Label()
        Me.Label23 = New Label() : Me.Label25 = New Label() : Me.Label26 = New Label()
        Me.SuspendLayout()
        '
        'Panel1: title bar
        '
        Me.Panel1.BackColor = Color.SteelBlue
        Me.Panel1.Location = New Point(0, 0) : Me.Panel1.Size = New Size(1024, 80)
        Me.lblTitulo.Font = New Font("Arial", 18, FontStyle.Bold) : Me.lblTitulo.ForeColor = Color.White
        Me.lblTitulo.Location = New Point(20, 20) : Me.lblTitulo.Size = New Size(500, 40) : Me.lblTitulo.Text = "Alta Gasto Fijo"
        ' ConfigurarInicio moves this button to cmdAyuda's Location, which is relative to Panel2.
        Me.cmdYoutube.Size = New Size(120, 40) : Me.cmdYoutube.Text = "Vídeo"
        Me.Panel1.Controls.AddRange(New Control() {Me.lblTitulo, Me.cmdYoutube})
        '
        'Panel3 / Panel5: supplier panel and the expense data
        '
        Me.Panel3.Location = New Point(0, 125) : Me.Panel3.Size = New Size(1024, 260)
        Me.Panel5.Location = New Point(0, 0) : Me.Panel5.Size = New Size(1024, 260)
        Me.frProveedores.Location = New Point(10, 5) : Me.frProveedores.Size = New Size(480, 250)
        Me.Label6.Location = New Point(5, 5) : Me.Label6.Size = New Size(80, 20) : Me.Label6.Text = "Proveedor:"
        Me.lblNomProveedor.Location = New Point(90, 5) : Me.lblNomProveedor.Size = New Size(380, 20)
        Me.Panel10.Location = New Point(5, 28) : Me.Panel10.Size = New Size(470, 28)
        Me.PictureBox1.Location = New Point(0, 2) : Me.PictureBox1.Size = New Size(24, 24)
        Me.Label3.Location = New Point(28, 4) : Me.Label3.Size = New Size(60, 20) : Me.Label3.Text = "Buscar"
        Me.txtBuscaNombre.Location = New Point(90, 2) : Me.txtBuscaNombre.Size = New Size(375, 20)
        Me.Panel10.Controls.AddRange(New Control() {Me.PictureBox1, Me.Label3, Me.txtBuscaNombre})
        Me.panelProveedor.Location = New Point(5, 60) : Me.panelProveedor.Size = New Size(370, 185)
        Me.cmdBuscarProveedor.Location = New Point(380, 60) : Me.cmdBuscarProveedor.Size = New Size(95, 40) : Me.cmdBuscarProveedor.Text = "Buscar"
        Me.cmdNuevoProveedor.Location = New Point(380, 105) : Me.cmdNuevoProveedor.Size = New Size(95, 40) : Me.cmdNuevoProveedor.Text = "Nuevo proveedor"
        Me.frProveedores.Controls.AddRange(New Control() {Me.Label6, Me.lblNomProveedor, Me.Panel10, Me.panelProveedor, Me.cmdBuscarProveedor, Me.cmdNuevoProveedor})
        Me.Label5.Location = New Point(500, 10) : Me.Label5.Size = New Size(100, 20) : Me.Label5.Text = "Concepto"
        Me.txtConcepto.Location = New Point(610, 8) : Me.txtConcepto.Size = New Size(400, 20)
        Me.Panel9.Location = New Point(500, 40) : Me.Panel9.Size = New Size(510, 90)
        Me.Label1.Location = New Point(0, 5) : Me.Label1.Size = New Size(100, 20) : Me.Label1.Text = "Fecha inicio"
        Me.dtpFecha.Location = New Point(110, 3) : Me.dtpFecha.Size = New Size(200, 20)
        Me.Label9.Location = New Point(0, 35) : Me.Label9.Size = New Size(100, 20) : Me.Label9.Text = "Fecha final"
        Me.dtpFinal.Location = New Point(110, 33) : Me.dtpFinal.Size = New Size(200, 20)
        Me.Label13.Location = New Point(0, 65) : Me.Label13.Size = New Size(100, 20) : Me.Label13.Text = "Frecuencia"
        Me.cbFrecuencia.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbFrecuencia.Location = New Point(110, 63) : Me.cbFrecuencia.Size = New Size(200, 21)
        Me.Panel9.Controls.AddRange(New Control() {Me.Label1, Me.dtpFecha, Me.Label9, Me.dtpFinal, Me.Label13, Me.cbFrecuencia})
        Me.Panel6.Location = New Point(500, 135) : Me.Panel6.Size = New Size(510, 120)
        Me.Label11.Location = New Point(0, 5) : Me.Label11.Size = New Size(100, 20) : Me.Label11.Text = "Neto"
        Me.txtNeto.Location = New Point(110, 3) : Me.txtNeto.Size = New Size(120, 20)
        Me.Label24.Location = New Point(0, 35) : Me.Label24.Size = New Size(100, 20) : Me.Label24.Text = "Impuesto"
        Me.txtTipoImpuesto.Location = New Point(110, 33) : Me.txtTipoImpuesto.Size = New Size(60, 20)
        Me.Label27.Location = New Point(175, 35) : Me.Label27.Size = New Size(20, 20) : Me.Label27.Text = "%"
        Me.Label15.Location = New Point(0, 65) : Me.Label15.Size = New Size(100, 20) : Me.Label15.Text = "Cuota"
        Me.lblValorImpuesto.Location = New Point(110, 65) : Me.lblValorImpuesto.Size = New Size(120, 20)
        Me.Label16.Location = New Point(0, 95) : Me.Label16.Size = New Size(100, 20) : Me.Label16.Text = "Importe"
        Me.txtImporte.Location = New Point(110, 93) : Me.txtImporte.Size = New Size(120, 20)
        Me.Panel6.Controls.AddRange(New Control() {Me.Label11, Me.txtNeto, Me.Label24, Me.txtTipoImpuesto, Me.Label27, Me.Label15, Me.lblValorImpuesto, Me.Label16, Me.txtImporte})
        Me.Panel5.Controls.AddRange(New Control() {Me.frProveedores, Me.Label5, Me.txtConcepto, Me.Panel9, Me.Panel6})
        Me.Panel3.Controls.Add(Me.Panel5)
        '
        'Panel2: buttons
        '
        Me.Panel2.Location = New Point(0, 389) : Me.Panel2.Size = New Size(1024, 60)
        Me.cmdNuevoGasto.Location = New Point(10, 10) : Me.cmdNuevoGasto.Size = New Size(150, 40) : Me.cmdNuevoGasto.Text = "Nuevo gasto"
        Me.cmdGuardar.Location = New Point(170, 10) : Me.cmdGuardar.Size = New Size(150, 40) : Me.cmdGuardar.Text = "Guardar"
        Me.lblInfoGuardado.Size = New Size(200, 20) : Me.lblInfoGuardado.Text = "Gasto guardado"
        Me.lblInfoGuardado.TextAlign = ContentAlignment.MiddleCenter
        Me.cmdAyuda.Location = New Point(754, 10) : Me.cmdAyuda.Size = New Size(120, 40) : Me.cmdAyuda.Text = "Ayuda"
        Me.cmdSalir.Location = New Point(884, 10) : Me.cmdSalir.Size = New Size(120, 40) : Me.cmdSalir.Text = "Salir"
        Me.Panel2.Controls.AddRange(New Control() {Me.cmdNuevoGasto, Me.cmdGuardar, Me.lblInfoGuardado, Me.cmdAyuda, Me.cmdSalir})
        Me.tmrInfoGuardado.Interval = 3000
        '
        'Panel4: list of fixed expenses; frEliminarGasto covers the grid
        '
        Me.Panel4.Location = New Point(0, 455) : Me.Panel4.Size = New Size(1024, 300)
        Me.Panel8.Location = New Point(0, 0) : Me.Panel8.Size = New Size(1024, 30)
        Me.Label2.Location = New Point(10, 5) : Me.Label2.Size = New Size(300, 20) : Me.Label2.Text = "Gastos fijos"
        Me.Panel8.Controls.Add(Me.Label2)
        Me.numGasto.Name = "ID" : Me.numGasto.DataPropertyName = "ID" : Me.numGasto.HeaderText = "ID"
        Me.Concepto.Name = "CONCEPTO" : Me.Concepto.DataPropertyName = "CONCEPTO" : Me.Concepto.HeaderText = "CONCEPTO" : Me.Concepto.Width = 300
        Me.Importe.Name = "Importe" : Me.Importe.DataPropertyName = "BRUTO" : Me.Importe.HeaderText = "BRUTO"
        Me.Fecha.Name = "Fecha" : Me.Fecha.Visible = False
        Me.Proveedor.Name = "Proveedor" : Me.Proveedor.Visible = False
        Me.Frecuencia.Name = "Frecuencia" : Me.Frecuencia.Visible = False
        Me.FechaCaducidad.Name = "FechaCaducidad" : Me.FechaCaducidad.Visible = False
        Me.Eliminar.Name = "Eliminar" : Me.Eliminar.HeaderText = "Eliminar"
        Me.gridGastos.Columns.AddRange(New DataGridViewColumn() {Me.numGasto, Me.Concepto, Me.Importe, Me.Fecha, Me.Proveedor, Me.Frecuencia, Me.FechaCaducidad, Me.Eliminar})
        Me.gridGastos.AllowUserToAddRows = False : Me.gridGastos.ReadOnly = True
        Me.gridGastos.Location = New Point(0, 30) : Me.gridGastos.Size = New Size(1024, 270)
        Me.frEliminarGasto.BackColor = Color.WhiteSmoke : Me.frEliminarGasto.Visible = False
        Me.Panel7.BorderStyle = BorderStyle.FixedSingle
        Me.Panel7.Location = New Point(300, 50) : Me.Panel7.Size = New Size(420, 160)
        Me.Label10.Location = New Point(10, 10) : Me.Label10.Size = New Size(400, 20) : Me.Label10.Text = "ELIMINAR GASTO FIJO"
        Me.Label8.Location = New Point(10, 35) : Me.Label8.Size = New Size(400, 20) : Me.Label8.Text = "¿Desea eliminar este gasto fijo?"
        Me.Label7.Location = New Point(10, 65) : Me.Label7.Size = New Size(80, 20) : Me.Label7.Text = "Concepto:"
        Me.lblConcepto.Location = New Point(90, 65) : Me.lblConcepto.Size = New Size(320, 20)
        Me.cmdEliminar.Location = New Point(90, 105) : Me.cmdEliminar.Size = New Size(110, 40) : Me.cmdEliminar.Text = "Eliminar"
        Me.cmdCancelar.Location = New Point(220, 105) : Me.cmdCancelar.Size = New Size(110, 40) : Me.cmdCancelar.Text = "Cancelar"
        Me.Panel7.Controls.AddRange(New Control() {Me.Label10, Me.Label8, Me.Label7, Me.lblConcepto, Me.cmdEliminar, Me.cmdCancelar})
        Me.frEliminarGasto.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.AddRange(New Control() {Me.frEliminarGasto, Me.Panel8, Me.gridGastos})
        '
        'frmAltaGastoFijo
        '
        Me.ClientSize = New Size(1024, 760)
        Me.Controls.AddRange(New Control() {Me.Panel1, Me.Panel3, Me.Panel2, Me.Panel4})
        Me.Text = "Alta Gasto Fijo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
        Me.ResumeLayout(False)
    End Sub


    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents cmdBuscarProveedor As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmdNuevoProveedor As Button
    Friend WithEvents frProveedores As Panel
    Friend WithEvents panelProveedor As PanelTactil.PanelTactil
    Friend WithEvents Label6 As Label
    Friend WithEvents lblNomProveedor As Label
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdNuevoGasto As Button
    Friend WithEvents lblInfoGuardado As Label
    Friend WithEvents cmdGuardar As Button
    Friend WithEvents cmdAyuda As Button
    Friend WithEvents cmdSalir As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents cbFrecuencia As ComboBox
    Friend WithEvents dtpFinal As DateTimePicker
    Friend WithEvents txtConcepto As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tmrInfoGuardado As Timer
    Friend WithEvents gridGastos As DataGridView
    Friend WithEvents Panel4 As Panel
    Friend WithEvents frEliminarGasto As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents lblConcepto As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents txtNeto As TextBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblValorImpuesto As Label
    Friend WithEvents txtImporte As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
End Class
