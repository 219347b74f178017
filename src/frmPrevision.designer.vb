Imports EmbeddedResources.StringTable
Imports EmbeddedResources.EmbeddedDataReader

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrevision
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrevision))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.frEliminarGasto = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbProveedor = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gridGastos = New System.Windows.Forms.DataGridView()
        Me.numGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estadoGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoImpuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prevision = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdYoutube = New System.Windows.Forms.Button()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.frEliminarGasto.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.gridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(ReadInt32(29836), ReadInt32(29840), ReadInt32(29844))
        Me.Panel3.Controls.Add(Me.frEliminarGasto)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.cmdAceptar)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.txtTotal)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.gridGastos)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(ReadInt32(29848), ReadInt32(29852))
        Me.Panel3.Name = TextoModulo(243)
        Me.Panel3.Size = New System.Drawing.Size(ReadInt32(29856), ReadInt32(29860))
        Me.Panel3.TabIndex = ReadInt32(29864)
        '
        'frEliminarGasto
        '
        Me.frEliminarGasto.BackColor = System.Drawing.Color.FromArgb(ReadInt32(29868), ReadInt32(29872), ReadInt32(29876))
        Me.frEliminarGasto.Controls.Add(Me.Panel6)
        Me.frEliminarGasto.Controls.Add(Me.cmdCancelar)
        Me.frEliminarGasto.Controls.Add(Me.cmdEliminar)
        Me.frEliminarGasto.Controls.Add(Me.Label4)
        Me.frEliminarGasto.Controls.Add(Me.Label3)
        Me.frEliminarGasto.Location = New System.Drawing.Point(ReadInt32(29880), ReadInt32(29884))
        Me.frEliminarGasto.Name = TextoModulo(256)
        Me.frEliminarGasto.Size = New System.Drawing.Size(ReadInt32(29888), ReadInt32(29892))
        Me.frEliminarGasto.TabIndex = ReadInt32(29896)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(ReadInt32(29900), ReadInt32(29904), ReadInt32(29908))
        Me.Panel6.Controls.Add(Me.txtImporte)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.txtConcepto)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.txtProveedor)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.txtNumero)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Location = New System.Drawing.Point(ReadInt32(29912), ReadInt32(29916))
        Me.Panel6.Name = TextoModulo(1156)
        Me.Panel6.Size = New System.Drawing.Size(ReadInt32(29920), ReadInt32(29924))
        Me.Panel6.TabIndex = ReadInt32(29928)
        '
        'txtImporte
        '
        Me.txtImporte.BackColor = System.Drawing.Color.White
        Me.txtImporte.BorderStyle = CType(ReadInt32(29932), System.Windows.Forms.BorderStyle)
        Me.txtImporte.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(29936), CType(ReadInt32(29940), System.Drawing.FontStyle), CType(ReadInt32(29944), System.Drawing.GraphicsUnit), CByte(ReadInt32(29948)))
        Me.txtImporte.Location = New System.Drawing.Point(ReadInt32(29952), ReadInt32(29956))
        Me.txtImporte.Name = TextoModulo(1298)
        Me.txtImporte.ReadOnly = ReadInt32(29960) <> 0
        Me.txtImporte.Size = New System.Drawing.Size(ReadInt32(29964), ReadInt32(29968))
        Me.txtImporte.TabIndex = ReadInt32(29972)
        '
        'Label8
        '
        Me.Label8.AutoSize = ReadInt32(29976) <> 0
        Me.Label8.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(29980), CType(ReadInt32(29984), System.Drawing.FontStyle), CType(ReadInt32(29988), System.Drawing.GraphicsUnit), CByte(ReadInt32(29992)))
        Me.Label8.Location = New System.Drawing.Point(ReadInt32(29996), ReadInt32(30000))
        Me.Label8.Name = TextoModulo(508)
        Me.Label8.Size = New System.Drawing.Size(ReadInt32(30004), ReadInt32(30008))
        Me.Label8.TabIndex = ReadInt32(30012)
        Me.Label8.Text = TextoModulo(1069)
        Me.Label8.TextAlign = CType(ReadInt32(30016), System.Drawing.ContentAlignment)
        '
        'txtConcepto
        '
        Me.txtConcepto.BackColor = System.Drawing.Color.White
        Me.txtConcepto.BorderStyle = CType(ReadInt32(30020), System.Windows.Forms.BorderStyle)
        Me.txtConcepto.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30024), CType(ReadInt32(30028), System.Drawing.FontStyle), CType(ReadInt32(30032), System.Drawing.GraphicsUnit), CByte(ReadInt32(30036)))
        Me.txtConcepto.Location = New System.Drawing.Point(ReadInt32(30040), ReadInt32(30044))
        Me.txtConcepto.Name = TextoModulo(1521)
        Me.txtConcepto.ReadOnly = ReadInt32(30048) <> 0
        Me.txtConcepto.Size = New System.Drawing.Size(ReadInt32(30052), ReadInt32(30056))
        Me.txtConcepto.TabIndex = ReadInt32(30060)
        '
        'Label7
        '
        Me.Label7.AutoSize = ReadInt32(30064) <> 0
        Me.Label7.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30068), CType(ReadInt32(30072), System.Drawing.FontStyle), CType(ReadInt32(30076), System.Drawing.GraphicsUnit), CByte(ReadInt32(30080)))
        Me.Label7.Location = New System.Drawing.Point(ReadInt32(30084), ReadInt32(30088))
        Me.Label7.Name = TextoModulo(578)
        Me.Label7.Size = New System.Drawing.Size(ReadInt32(30092), ReadInt32(30096))
        Me.Label7.TabIndex = ReadInt32(30100)
        Me.Label7.Text = TextoModulo(964)
        Me.Label7.TextAlign = CType(ReadInt32(30104), System.Drawing.ContentAlignment)
        '
        'txtProveedor
        '
        Me.txtProveedor.BackColor = System.Drawing.Color.White
        Me.txtProveedor.BorderStyle = CType(ReadInt32(30108), System.Windows.Forms.BorderStyle)
        Me.txtProveedor.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30112), CType(ReadInt32(30116), System.Drawing.FontStyle), CType(ReadInt32(30120), System.Drawing.GraphicsUnit), CByte(ReadInt32(30124)))
        Me.txtProveedor.Location = New System.Drawing.Point(ReadInt32(30128), ReadInt32(30132))
        Me.txtProveedor.Name = TextoModulo(14672)
        Me.txtProveedor.ReadOnly = ReadInt32(30136) <> 0
        Me.txtProveedor.Size = New System.Drawing.Size(ReadInt32(30140), ReadInt32(30144))
        Me.txtProveedor.TabIndex = ReadInt32(30148)
        '
        'Label6
        '
        Me.Label6.AutoSize = ReadInt32(30152) <> 0
        Me.Label6.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30156), CType(ReadInt32(30160), System.Drawing.FontStyle), CType(ReadInt32(30164), System.Drawing.GraphicsUnit), CByte(ReadInt32(30168)))
        Me.Label6.Location = New System.Drawing.Point(ReadInt32(30172), ReadInt32(30176))
        Me.Label6.Name = TextoModulo(2661)
        Me.Label6.Size = New System.Drawing.Size(ReadInt32(30180), ReadInt32(30184))
        Me.Label6.TabIndex = ReadInt32(30188)
        Me.Label6.Text = TextoModulo(928)
        Me.Label6.TextAlign = CType(ReadInt32(30192), System.Drawing.ContentAlignment)
        '
        'txtNumero
        '
        Me.txtNumero.BackColor = System.Drawing.Color.White
        Me.txtNumero.BorderStyle = CType(ReadInt32(30196), System.Windows.Forms.BorderStyle)
        Me.txtNumero.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30200), CType(ReadInt32(30204), System.Drawing.FontStyle), CType(ReadInt32(30208), System.Drawing.GraphicsUnit), CByte(ReadInt32(30212)))
        Me.txtNumero.Location = New System.Drawing.Point(ReadInt32(30216), ReadInt32(30220))
        Me.txtNumero.Name = TextoModulo(14697)
        Me.txtNumero.ReadOnly = ReadInt32(30224) <> 0
        Me.txtNumero.Size = New System.Drawing.Size(ReadInt32(30228), ReadInt32(30232))
        Me.txtNumero.TabIndex = ReadInt32(30236)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30240), CType(ReadInt32(30244), System.Drawing.FontStyle), CType(ReadInt32(30248), System.Drawing.GraphicsUnit), CByte(ReadInt32(30252)))
        Me.Label5.Location = New System.Drawing.Point(ReadInt32(30256), ReadInt32(30260))
        Me.Label5.Name = TextoModulo(1747)
        Me.Label5.Size = New System.Drawing.Size(ReadInt32(30264), ReadInt32(30268))
        Me.Label5.TabIndex = ReadInt32(30272)
        Me.Label5.Text = TextoModulo(6937)
        Me.Label5.TextAlign = CType(ReadInt32(30276), System.Drawing.ContentAlignment)
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.White
        Me.cmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancelar.FlatStyle = CType(ReadInt32(30280), System.Windows.Forms.FlatStyle)
        Me.cmdCancelar.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30284), CType(ReadInt32(30288), System.Drawing.FontStyle), CType(ReadInt32(30292), System.Drawing.GraphicsUnit), CByte(ReadInt32(30296)))
        Me.cmdCancelar.ForeColor = System.Drawing.Color.Black
        Me.cmdCancelar.Image = CType(resources.GetObject(TextoModulo(346)), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = CType(ReadInt32(30300), System.Drawing.ContentAlignment)
        Me.cmdCancelar.Location = New System.Drawing.Point(ReadInt32(30304), ReadInt32(30308))
        Me.cmdCancelar.Name = TextoModulo(381)
        Me.cmdCancelar.Size = New System.Drawing.Size(ReadInt32(30312), ReadInt32(30316))
        Me.cmdCancelar.TabIndex = ReadInt32(30320)
        Me.cmdCancelar.Text = TextoModulo(404)
        Me.cmdCancelar.TextImageRelation = CType(ReadInt32(30324), System.Windows.Forms.TextImageRelation)
        Me.cmdCancelar.UseVisualStyleBackColor = ReadInt32(30328) <> 0
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.White
        Me.cmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEliminar.FlatStyle = CType(ReadInt32(30332), System.Windows.Forms.FlatStyle)
        Me.cmdEliminar.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30336), CType(ReadInt32(30340), System.Drawing.FontStyle), CType(ReadInt32(30344), System.Drawing.GraphicsUnit), CByte(ReadInt32(30348)))
        Me.cmdEliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminar.Image = CType(resources.GetObject(TextoModulo(421)), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = CType(ReadInt32(30352), System.Drawing.ContentAlignment)
        Me.cmdEliminar.Location = New System.Drawing.Point(ReadInt32(30356), ReadInt32(30360))
        Me.cmdEliminar.Name = TextoModulo(456)
        Me.cmdEliminar.Size = New System.Drawing.Size(ReadInt32(30364), ReadInt32(30368))
        Me.cmdEliminar.TabIndex = ReadInt32(30372)
        Me.cmdEliminar.Text = TextoModulo(854)
        Me.cmdEliminar.TextImageRelation = CType(ReadInt32(30376), System.Windows.Forms.TextImageRelation)
        Me.cmdEliminar.UseVisualStyleBackColor = ReadInt32(30380) <> 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30384), CType(ReadInt32(30388), System.Drawing.FontStyle), CType(ReadInt32(30392), System.Drawing.GraphicsUnit), CByte(ReadInt32(30396)))
        Me.Label4.Location = New System.Drawing.Point(ReadInt32(30400), ReadInt32(30404))
        Me.Label4.Name = TextoModulo(8222)
        Me.Label4.Size = New System.Drawing.Size(ReadInt32(30408), ReadInt32(30412))
        Me.Label4.TabIndex = ReadInt32(30416)
        Me.Label4.Text = TextoModulo(14716)
        Me.Label4.TextAlign = CType(ReadInt32(30420), System.Drawing.ContentAlignment)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30424), CType(ReadInt32(30428), System.Drawing.FontStyle), CType(ReadInt32(30432), System.Drawing.GraphicsUnit), CByte(ReadInt32(30436)))
        Me.Label3.Location = New System.Drawing.Point(ReadInt32(30440), ReadInt32(30444))
        Me.Label3.Name = TextoModulo(2588)
        Me.Label3.Size = New System.Drawing.Size(ReadInt32(30448), ReadInt32(30452))
        Me.Label3.TabIndex = ReadInt32(30456)
        Me.Label3.Text = TextoModulo(14860)
        Me.Label3.TextAlign = CType(ReadInt32(30460), System.Drawing.ContentAlignment)
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatStyle = CType(ReadInt32(30464), System.Windows.Forms.FlatStyle)
        Me.Button2.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30468), CType(ReadInt32(30472), System.Drawing.FontStyle), CType(ReadInt32(30476), System.Drawing.GraphicsUnit), CByte(ReadInt32(30480)))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject(TextoModulo(8147)), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(ReadInt32(30484), ReadInt32(30488))
        Me.Button2.Name = TextoModulo(8174)
        Me.Button2.Size = New System.Drawing.Size(ReadInt32(30492), ReadInt32(30496))
        Me.Button2.TabIndex = ReadInt32(30500)
        Me.Button2.Text = TextoModulo(34791)
        Me.Button2.TextAlign = CType(ReadInt32(30504), System.Drawing.ContentAlignment)
        Me.Button2.TextImageRelation = CType(ReadInt32(30508), System.Windows.Forms.TextImageRelation)
        Me.Button2.UseVisualStyleBackColor = ReadInt32(30512) <> 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = CType(ReadInt32(30516), System.Windows.Forms.FlatStyle)
        Me.Button1.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30520), CType(ReadInt32(30524), System.Drawing.FontStyle), CType(ReadInt32(30528), System.Drawing.GraphicsUnit), CByte(ReadInt32(30532)))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject(TextoModulo(6654)), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(ReadInt32(30536), ReadInt32(30540))
        Me.Button1.Name = TextoModulo(6681)
        Me.Button1.Size = New System.Drawing.Size(ReadInt32(30544), ReadInt32(30548))
        Me.Button1.TabIndex = ReadInt32(30552)
        Me.Button1.Text = TextoModulo(854)
        Me.Button1.TextAlign = CType(ReadInt32(30556), System.Drawing.ContentAlignment)
        Me.Button1.TextImageRelation = CType(ReadInt32(30560), System.Windows.Forms.TextImageRelation)
        Me.Button1.UseVisualStyleBackColor = ReadInt32(30564) <> 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatStyle = CType(ReadInt32(30568), System.Windows.Forms.FlatStyle)
        Me.cmdAceptar.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30572), CType(ReadInt32(30576), System.Drawing.FontStyle), CType(ReadInt32(30580), System.Drawing.GraphicsUnit), CByte(ReadInt32(30584)))
        Me.cmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptar.Image = CType(resources.GetObject(TextoModulo(33851)), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(ReadInt32(30588), ReadInt32(30592))
        Me.cmdAceptar.Name = TextoModulo(33884)
        Me.cmdAceptar.Size = New System.Drawing.Size(ReadInt32(30596), ReadInt32(30600))
        Me.cmdAceptar.TabIndex = ReadInt32(30604)
        Me.cmdAceptar.Text = TextoModulo(34826)
        Me.cmdAceptar.TextAlign = CType(ReadInt32(30608), System.Drawing.ContentAlignment)
        Me.cmdAceptar.TextImageRelation = CType(ReadInt32(30612), System.Windows.Forms.TextImageRelation)
        Me.cmdAceptar.UseVisualStyleBackColor = ReadInt32(30616) <> 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(ReadInt32(30620), ReadInt32(30624), ReadInt32(30628))
        Me.Panel4.Controls.Add(Me.cbProveedor)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(ReadInt32(30632), ReadInt32(30636))
        Me.Panel4.Name = TextoModulo(1143)
        Me.Panel4.Size = New System.Drawing.Size(ReadInt32(30640), ReadInt32(30644))
        Me.Panel4.TabIndex = ReadInt32(30648)
        '
        'cbProveedor
        '
        Me.cbProveedor.FlatStyle = CType(ReadInt32(30652), System.Windows.Forms.FlatStyle)
        Me.cbProveedor.FormattingEnabled = ReadInt32(30656) <> 0
        Me.cbProveedor.Location = New System.Drawing.Point(ReadInt32(30660), ReadInt32(30664))
        Me.cbProveedor.Name = TextoModulo(34847)
        Me.cbProveedor.Size = New System.Drawing.Size(ReadInt32(30668), ReadInt32(30672))
        Me.cbProveedor.TabIndex = ReadInt32(30676)
        '
        'Label9
        '
        Me.Label9.AutoSize = ReadInt32(30680) <> 0
        Me.Label9.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30684), CType(ReadInt32(30688), System.Drawing.FontStyle), CType(ReadInt32(30692), System.Drawing.GraphicsUnit), CByte(ReadInt32(30696)))
        Me.Label9.Location = New System.Drawing.Point(ReadInt32(30700), ReadInt32(30704))
        Me.Label9.Name = TextoModulo(1775)
        Me.Label9.Size = New System.Drawing.Size(ReadInt32(30708), ReadInt32(30712))
        Me.Label9.TabIndex = ReadInt32(30716)
        Me.Label9.Text = TextoModulo(34170)
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.BorderStyle = CType(ReadInt32(30720), System.Windows.Forms.BorderStyle)
        Me.txtTotal.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30724), CType(ReadInt32(30728), System.Drawing.FontStyle), CType(ReadInt32(30732), System.Drawing.GraphicsUnit), CByte(ReadInt32(30736)))
        Me.txtTotal.Location = New System.Drawing.Point(ReadInt32(30740), ReadInt32(30744))
        Me.txtTotal.Name = TextoModulo(6227)
        Me.txtTotal.ReadOnly = ReadInt32(30748) <> 0
        Me.txtTotal.Size = New System.Drawing.Size(ReadInt32(30752), ReadInt32(30756))
        Me.txtTotal.TabIndex = ReadInt32(30760)
        Me.txtTotal.TextAlign = CType(ReadInt32(30764), System.Windows.Forms.HorizontalAlignment)
        '
        'Label10
        '
        Me.Label10.AutoSize = ReadInt32(30768) <> 0
        Me.Label10.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30772), CType(ReadInt32(30776), System.Drawing.FontStyle), CType(ReadInt32(30780), System.Drawing.GraphicsUnit), CByte(ReadInt32(30784)))
        Me.Label10.Location = New System.Drawing.Point(ReadInt32(30788), ReadInt32(30792))
        Me.Label10.Name = TextoModulo(302)
        Me.Label10.Size = New System.Drawing.Size(ReadInt32(30796), ReadInt32(30800))
        Me.Label10.TabIndex = ReadInt32(30804)
        Me.Label10.Text = TextoModulo(6244)
        Me.Label10.TextAlign = CType(ReadInt32(30808), System.Drawing.ContentAlignment)
        '
        'gridGastos
        '
        Me.gridGastos.AllowUserToAddRows = ReadInt32(30812) <> 0
        Me.gridGastos.AllowUserToDeleteRows = ReadInt32(30816) <> 0
        Me.gridGastos.AllowUserToResizeColumns = ReadInt32(30820) <> 0
        Me.gridGastos.AllowUserToResizeRows = ReadInt32(30824) <> 0
        Me.gridGastos.BackgroundColor = System.Drawing.Color.White
        Me.gridGastos.BorderStyle = CType(ReadInt32(30828), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle1.Alignment = CType(ReadInt32(30832), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(30836), CType(ReadInt32(30840), System.Drawing.FontStyle), CType(ReadInt32(30844), System.Drawing.GraphicsUnit), CByte(ReadInt32(30848)))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = CType(ReadInt32(30852), System.Windows.Forms.DataGridViewTriState)
        Me.gridGastos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridGastos.ColumnHeadersHeightSizeMode = CType(ReadInt32(30856), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.gridGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numGasto, Me.NumeroDocumento, Me.fecha, Me.nomProveedor, Me.codProveedor, Me.Concepto, Me.estadoGasto, Me.TipoGasto, Me.tipoImpuesto, Me.importe, Me.prevision})
        DataGridViewCellStyle2.Alignment = CType(ReadInt32(30908), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(TextoModulo(793), ReadSingle(30912), CType(ReadInt32(30916), System.Drawing.FontStyle), CType(ReadInt32(30920), System.Drawing.GraphicsUnit), CByte(ReadInt32(30924)))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = CType(ReadInt32(30928), System.Windows.Forms.DataGridViewTriState)
        Me.gridGastos.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridGastos.GridColor = System.Drawing.Color.Gainsboro
        Me.gridGastos.Location = New System.Drawing.Point(ReadInt32(30932), ReadInt32(30936))
        Me.gridGastos.MultiSelect = ReadInt32(30940) <> 0
        Me.gridGastos.Name = TextoModulo(804)
        Me.gridGastos.ReadOnly = ReadInt32(30944) <> 0
        Me.gridGastos.RowHeadersVisible = ReadInt32(30948) <> 0
        Me.gridGastos.SelectionMode = CType(ReadInt32(30952), System.Windows.Forms.DataGridViewSelectionMode)
        Me.gridGastos.Size = New System.Drawing.Size(ReadInt32(30956), ReadInt32(30960))
        Me.gridGastos.TabIndex = ReadInt32(30964)
        '
        'numGasto
        '
        Me.numGasto.AutoSizeMode = CType(ReadInt32(30968), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.numGasto.DataPropertyName = TextoModulo(1113)
        Me.numGasto.FillWeight = ReadSingle(30972)
        Me.numGasto.HeaderText = TextoModulo(6320)
        Me.numGasto.Name = TextoModulo(1113)
        Me.numGasto.ReadOnly = ReadInt32(30976) <> 0
        Me.numGasto.Visible = ReadInt32(30980) <> 0
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.AutoSizeMode = CType(ReadInt32(30984), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.NumeroDocumento.DataPropertyName = TextoModulo(6337)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        Me.NumeroDocumento.DefaultCellStyle = DataGridViewCellStyle3
        Me.NumeroDocumento.FillWeight = ReadSingle(30988)
        Me.NumeroDocumento.HeaderText = TextoModulo(6368)
        Me.NumeroDocumento.Name = TextoModulo(6337)
        Me.NumeroDocumento.ReadOnly = ReadInt32(30992) <> 0
        '
        'fecha
        '
        Me.fecha.AutoSizeMode = CType(ReadInt32(30996), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.fecha.DataPropertyName = TextoModulo(6390)
        DataGridViewCellStyle4.Format = TextoModulo(15332)
        DataGridViewCellStyle4.NullValue = Nothing
        Me.fecha.DefaultCellStyle = DataGridViewCellStyle4
        Me.fecha.FillWeight = ReadSingle(31000)
        Me.fecha.HeaderText = TextoModulo(871)
        Me.fecha.Name = TextoModulo(6390)
        Me.fecha.ReadOnly = ReadInt32(31004) <> 0
        '
        'nomProveedor
        '
        Me.nomProveedor.AutoSizeMode = CType(ReadInt32(31008), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.nomProveedor.DataPropertyName = TextoModulo(6401)
        Me.nomProveedor.FillWeight = ReadSingle(31012)
        Me.nomProveedor.HeaderText = TextoModulo(928)
        Me.nomProveedor.Name = TextoModulo(6401)
        Me.nomProveedor.ReadOnly = ReadInt32(31016) <> 0
        '
        'codProveedor
        '
        Me.codProveedor.DataPropertyName = TextoModulo(17551)
        Me.codProveedor.HeaderText = TextoModulo(17551)
        Me.codProveedor.Name = TextoModulo(17551)
        Me.codProveedor.ReadOnly = ReadInt32(31020) <> 0
        Me.codProveedor.Visible = ReadInt32(31024) <> 0
        '
        'Concepto
        '
        Me.Concepto.AutoSizeMode = CType(ReadInt32(31028), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.Concepto.DataPropertyName = TextoModulo(964)
        Me.Concepto.HeaderText = TextoModulo(964)
        Me.Concepto.Name = TextoModulo(964)
        Me.Concepto.ReadOnly = ReadInt32(31032) <> 0
        '
        'estadoGasto
        '
        Me.estadoGasto.AutoSizeMode = CType(ReadInt32(31036), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.estadoGasto.DataPropertyName = TextoModulo(17576)
        Me.estadoGasto.FillWeight = ReadSingle(31040)
        Me.estadoGasto.HeaderText = TextoModulo(6449)
        Me.estadoGasto.Name = TextoModulo(17576)
        Me.estadoGasto.ReadOnly = ReadInt32(31044) <> 0
        '
        'TipoGasto
        '
        Me.TipoGasto.AutoSizeMode = CType(ReadInt32(31048), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.TipoGasto.DataPropertyName = TextoModulo(6565)
        Me.TipoGasto.FillWeight = ReadSingle(31052)
        Me.TipoGasto.HeaderText = TextoModulo(6595)
        Me.TipoGasto.Name = TextoModulo(6565)
        Me.TipoGasto.ReadOnly = ReadInt32(31056) <> 0
        '
        'tipoImpuesto
        '
        Me.tipoImpuesto.DataPropertyName = TextoModulo(34870)
        Me.tipoImpuesto.HeaderText = TextoModulo(8728)
        Me.tipoImpuesto.Name = TextoModulo(8728)
        Me.tipoImpuesto.ReadOnly = ReadInt32(31060) <> 0
        Me.tipoImpuesto.Visible = ReadInt32(31064) <> 0
        '
        'importe
        '
        Me.importe.AutoSizeMode = CType(ReadInt32(31068), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.importe.DataPropertyName = TextoModulo(1054)
        DataGridViewCellStyle5.Alignment = CType(ReadInt32(31072), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle5.Format = TextoModulo(6479)
        DataGridViewCellStyle5.NullValue = Nothing
        Me.importe.DefaultCellStyle = DataGridViewCellStyle5
        Me.importe.FillWeight = ReadSingle(31076)
        Me.importe.HeaderText = TextoModulo(6244)
        Me.importe.Name = TextoModulo(1054)
        Me.importe.ReadOnly = ReadInt32(31080) <> 0
        '
        'prevision
        '
        Me.prevision.DataPropertyName = TextoModulo(17814)
        Me.prevision.HeaderText = TextoModulo(17814)
        Me.prevision.Name = TextoModulo(17814)
        Me.prevision.ReadOnly = ReadInt32(31084) <> 0
        Me.prevision.Visible = ReadInt32(31088) <> 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(ReadInt32(31092), ReadInt32(31096), ReadInt32(31100))
        Me.Panel5.Controls.Add(Me.dtpDesde)
        Me.Panel5.Controls.Add(Me.dtpHasta)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Location = New System.Drawing.Point(ReadInt32(31104), ReadInt32(31108))
        Me.Panel5.Name = TextoModulo(1130)
        Me.Panel5.Size = New System.Drawing.Size(ReadInt32(31112), ReadInt32(31116))
        Me.Panel5.TabIndex = ReadInt32(31120)
        '
        'dtpDesde
        '
        Me.dtpDesde.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31124), CType(ReadInt32(31128), System.Drawing.FontStyle), CType(ReadInt32(31132), System.Drawing.GraphicsUnit), CByte(ReadInt32(31136)))
        Me.dtpDesde.Format = CType(ReadInt32(31140), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpDesde.Location = New System.Drawing.Point(ReadInt32(31144), ReadInt32(31148))
        Me.dtpDesde.Name = TextoModulo(34409)
        Me.dtpDesde.Size = New System.Drawing.Size(ReadInt32(31152), ReadInt32(31156))
        Me.dtpDesde.TabIndex = ReadInt32(31160)
        '
        'dtpHasta
        '
        Me.dtpHasta.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31164), CType(ReadInt32(31168), System.Drawing.FontStyle), CType(ReadInt32(31172), System.Drawing.GraphicsUnit), CByte(ReadInt32(31176)))
        Me.dtpHasta.Format = CType(ReadInt32(31180), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpHasta.Location = New System.Drawing.Point(ReadInt32(31184), ReadInt32(31188))
        Me.dtpHasta.Name = TextoModulo(34437)
        Me.dtpHasta.Size = New System.Drawing.Size(ReadInt32(31192), ReadInt32(31196))
        Me.dtpHasta.TabIndex = ReadInt32(31200)
        '
        'Label34
        '
        Me.Label34.AutoSize = ReadInt32(31204) <> 0
        Me.Label34.Font = New System.Drawing.Font(TextoModulo(14483), ReadSingle(31208), CType(ReadInt32(31212), System.Drawing.FontStyle), CType(ReadInt32(31216), System.Drawing.GraphicsUnit), CByte(ReadInt32(31220)))
        Me.Label34.Location = New System.Drawing.Point(ReadInt32(31224), ReadInt32(31228))
        Me.Label34.Name = TextoModulo(7281)
        Me.Label34.Size = New System.Drawing.Size(ReadInt32(31232), ReadInt32(31236))
        Me.Label34.TabIndex = ReadInt32(31240)
        Me.Label34.Text = TextoModulo(14562)
        '
        'Label30
        '
        Me.Label30.AutoSize = ReadInt32(31244) <> 0
        Me.Label30.Font = New System.Drawing.Font(TextoModulo(14483), ReadSingle(31248), CType(ReadInt32(31252), System.Drawing.FontStyle), CType(ReadInt32(31256), System.Drawing.GraphicsUnit), CByte(ReadInt32(31260)))
        Me.Label30.Location = New System.Drawing.Point(ReadInt32(31264), ReadInt32(31268))
        Me.Label30.Name = TextoModulo(7910)
        Me.Label30.Size = New System.Drawing.Size(ReadInt32(31272), ReadInt32(31276))
        Me.Label30.TabIndex = ReadInt32(31280)
        Me.Label30.Text = TextoModulo(34897)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(ReadInt32(31284), ReadInt32(31288), ReadInt32(31292))
        Me.Panel2.Controls.Add(Me.cmdYoutube)
        Me.Panel2.Controls.Add(Me.cmdAyuda)
        Me.Panel2.Controls.Add(Me.cmdSalir)
        Me.Panel2.Location = New System.Drawing.Point(ReadInt32(31296), ReadInt32(31300))
        Me.Panel2.Name = TextoModulo(2784)
        Me.Panel2.Size = New System.Drawing.Size(ReadInt32(31304), ReadInt32(31308))
        Me.Panel2.TabIndex = ReadInt32(31312)
        '
        'cmdYoutube
        '
        Me.cmdYoutube.BackColor = System.Drawing.Color.White
        Me.cmdYoutube.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdYoutube.FlatStyle = CType(ReadInt32(31316), System.Windows.Forms.FlatStyle)
        Me.cmdYoutube.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31320), CType(ReadInt32(31324), System.Drawing.FontStyle), CType(ReadInt32(31328), System.Drawing.GraphicsUnit), CByte(ReadInt32(31332)))
        Me.cmdYoutube.ForeColor = System.Drawing.Color.Black
        Me.cmdYoutube.Image = CType(resources.GetObject(TextoModulo(3118)), System.Drawing.Image)
        Me.cmdYoutube.Location = New System.Drawing.Point(ReadInt32(31336), ReadInt32(31340))
        Me.cmdYoutube.Name = TextoModulo(3151)
        Me.cmdYoutube.Size = New System.Drawing.Size(ReadInt32(31344), ReadInt32(31348))
        Me.cmdYoutube.TabIndex = ReadInt32(31352)
        Me.cmdYoutube.UseVisualStyleBackColor = ReadInt32(31356) <> 0
        Me.cmdYoutube.Visible = ReadInt32(31360) <> 0
        '
        'cmdAyuda
        '
        Me.cmdAyuda.BackColor = System.Drawing.Color.White
        Me.cmdAyuda.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAyuda.FlatStyle = CType(ReadInt32(31364), System.Windows.Forms.FlatStyle)
        Me.cmdAyuda.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31368), CType(ReadInt32(31372), System.Drawing.FontStyle), CType(ReadInt32(31376), System.Drawing.GraphicsUnit), CByte(ReadInt32(31380)))
        Me.cmdAyuda.ForeColor = System.Drawing.Color.Black
        Me.cmdAyuda.Image = CType(resources.GetObject(TextoModulo(3015)), System.Drawing.Image)
        Me.cmdAyuda.Location = New System.Drawing.Point(ReadInt32(31384), ReadInt32(31388))
        Me.cmdAyuda.Name = TextoModulo(3044)
        Me.cmdAyuda.Size = New System.Drawing.Size(ReadInt32(31392), ReadInt32(31396))
        Me.cmdAyuda.TabIndex = ReadInt32(31400)
        Me.cmdAyuda.TextImageRelation = CType(ReadInt32(31404), System.Windows.Forms.TextImageRelation)
        Me.cmdAyuda.UseVisualStyleBackColor = ReadInt32(31408) <> 0
        Me.cmdAyuda.Visible = ReadInt32(31412) <> 0
        '
        'cmdSalir
        '
        Me.cmdSalir.BackColor = System.Drawing.Color.White
        Me.cmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSalir.FlatStyle = CType(ReadInt32(31416), System.Windows.Forms.FlatStyle)
        Me.cmdSalir.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31420), CType(ReadInt32(31424), System.Drawing.FontStyle), CType(ReadInt32(31428), System.Drawing.GraphicsUnit), CByte(ReadInt32(31432)))
        Me.cmdSalir.ForeColor = System.Drawing.Color.Black
        Me.cmdSalir.Image = CType(resources.GetObject(TextoModulo(3061)), System.Drawing.Image)
        Me.cmdSalir.Location = New System.Drawing.Point(ReadInt32(31436), ReadInt32(31440))
        Me.cmdSalir.Name = TextoModulo(3090)
        Me.cmdSalir.Size = New System.Drawing.Size(ReadInt32(31444), ReadInt32(31448))
        Me.cmdSalir.TabIndex = ReadInt32(31452)
        Me.cmdSalir.Text = TextoModulo(3107)
        Me.cmdSalir.TextImageRelation = CType(ReadInt32(31456), System.Windows.Forms.TextImageRelation)
        Me.cmdSalir.UseVisualStyleBackColor = ReadInt32(31460) <> 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(ReadInt32(31464), ReadInt32(31468), ReadInt32(31472))
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Location = New System.Drawing.Point(ReadInt32(31476), ReadInt32(31480))
        Me.Panel1.Name = TextoModulo(3172)
        Me.Panel1.Size = New System.Drawing.Size(ReadInt32(31484), ReadInt32(31488))
        Me.Panel1.TabIndex = ReadInt32(31492)
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font(TextoModulo(287), ReadSingle(31496), CType(ReadInt32(31500), System.Drawing.FontStyle), CType(ReadInt32(31504), System.Drawing.GraphicsUnit), CByte(ReadInt32(31508)))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(ReadInt32(31512), ReadInt32(31516), ReadInt32(31520))
        Me.lblTitulo.Location = New System.Drawing.Point(ReadInt32(31524), ReadInt32(31528))
        Me.lblTitulo.Name = TextoModulo(3185)
        Me.lblTitulo.Size = New System.Drawing.Size(ReadInt32(31532), ReadInt32(31536))
        Me.lblTitulo.TabIndex = ReadInt32(31540)
        Me.lblTitulo.Text = TextoModulo(34910)
        Me.lblTitulo.TextAlign = CType(ReadInt32(31544), System.Drawing.ContentAlignment)
        '
        'frmPrevision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(ReadSingle(31548), ReadSingle(31552))
        Me.AutoScaleMode = CType(ReadInt32(31556), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(ReadInt32(31560), ReadInt32(31564))
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject(TextoModulo(3291)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(ReadInt32(31568), ReadInt32(31572))
        Me.Name = TextoModulo(34949)
        Me.StartPosition = CType(ReadInt32(31576), System.Windows.Forms.FormStartPosition)
        Me.Text = TextoModulo(34910)
        Me.WindowState = CType(ReadInt32(31580), System.Windows.Forms.FormWindowState)
        Me.Panel3.ResumeLayout(ReadInt32(31584) <> 0)
        Me.Panel3.PerformLayout()
        Me.frEliminarGasto.ResumeLayout(ReadInt32(31588) <> 0)
        Me.Panel6.ResumeLayout(ReadInt32(31592) <> 0)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(ReadInt32(31596) <> 0)
        Me.Panel4.PerformLayout()
        CType(Me.gridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(ReadInt32(31600) <> 0)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(ReadInt32(31604) <> 0)
        Me.Panel1.ResumeLayout(ReadInt32(31608) <> 0)
        Me.ResumeLayout(ReadInt32(31612) <> 0)

    End Sub

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gridGastos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdYoutube As System.Windows.Forms.Button
    Friend WithEvents numGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents estadoGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoImpuesto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prevision As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents frEliminarGasto As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
