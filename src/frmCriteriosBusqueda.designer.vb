Imports EmbeddedResources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCriteriosBusqueda
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCriteriosBusqueda))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.frEstado = New System.Windows.Forms.Panel()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.optPagados = New System.Windows.Forms.RadioButton()
        Me.optPendientes = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cbTipoImpuesto = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panelProveedor = New PanelTactil.PanelTactil()
        Me.lblNomProveedor = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtBuscaNombre = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.optAmbos = New System.Windows.Forms.RadioButton()
        Me.optTickets = New System.Windows.Forms.RadioButton()
        Me.optFacturas = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.tmrDesplazamiento = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.frEstado.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27344), EmbeddedDataReader.ReadInt32(27348), EmbeddedDataReader.ReadInt32(27352))
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = CType(EmbeddedDataReader.ReadInt32(27356), System.Windows.Forms.DockStyle)
        Me.Panel1.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27360), EmbeddedDataReader.ReadInt32(27364))
        Me.Panel1.Name = StringTable.GetString(3172)
        Me.Panel1.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27368), EmbeddedDataReader.ReadInt32(27372))
        Me.Panel1.TabIndex = EmbeddedDataReader.ReadInt32(27376)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27380), EmbeddedDataReader.ReadInt32(27384), EmbeddedDataReader.ReadInt32(27388))
        Me.Panel2.Controls.Add(Me.cmdSalir)
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.frEstado)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.lblTitulo)
        Me.Panel2.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27392), EmbeddedDataReader.ReadInt32(27396))
        Me.Panel2.Name = StringTable.GetString(2784)
        Me.Panel2.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27400), EmbeddedDataReader.ReadInt32(27404))
        Me.Panel2.TabIndex = EmbeddedDataReader.ReadInt32(27408)
        '
        'cmdSalir
        '
        Me.cmdSalir.BackColor = System.Drawing.Color.White
        Me.cmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSalir.FlatStyle = CType(EmbeddedDataReader.ReadInt32(27412), System.Windows.Forms.FlatStyle)
        Me.cmdSalir.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27416), CType(EmbeddedDataReader.ReadInt32(27420), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27424), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27428)))
        Me.cmdSalir.ForeColor = System.Drawing.Color.Black
        Me.cmdSalir.Image = CType(resources.GetObject(StringTable.GetString(3061)), System.Drawing.Image)
        Me.cmdSalir.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27432), EmbeddedDataReader.ReadInt32(27436))
        Me.cmdSalir.Name = StringTable.GetString(3090)
        Me.cmdSalir.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27440), EmbeddedDataReader.ReadInt32(27444))
        Me.cmdSalir.TabIndex = EmbeddedDataReader.ReadInt32(27448)
        Me.cmdSalir.Text = StringTable.GetString(3107)
        Me.cmdSalir.TextAlign = CType(EmbeddedDataReader.ReadInt32(27452), System.Drawing.ContentAlignment)
        Me.cmdSalir.TextImageRelation = CType(EmbeddedDataReader.ReadInt32(27456), System.Windows.Forms.TextImageRelation)
        Me.cmdSalir.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(27460) <> 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatStyle = CType(EmbeddedDataReader.ReadInt32(27464), System.Windows.Forms.FlatStyle)
        Me.cmdAceptar.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27468), CType(EmbeddedDataReader.ReadInt32(27472), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27476), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27480)))
        Me.cmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptar.Image = CType(resources.GetObject(StringTable.GetString(33851)), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27484), EmbeddedDataReader.ReadInt32(27488))
        Me.cmdAceptar.Name = StringTable.GetString(33884)
        Me.cmdAceptar.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27492), EmbeddedDataReader.ReadInt32(27496))
        Me.cmdAceptar.TabIndex = EmbeddedDataReader.ReadInt32(27500)
        Me.cmdAceptar.Text = StringTable.GetString(33905)
        Me.cmdAceptar.TextAlign = CType(EmbeddedDataReader.ReadInt32(27504), System.Drawing.ContentAlignment)
        Me.cmdAceptar.TextImageRelation = CType(EmbeddedDataReader.ReadInt32(27508), System.Windows.Forms.TextImageRelation)
        Me.cmdAceptar.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(27512) <> 0
        '
        'frEstado
        '
        Me.frEstado.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27516), EmbeddedDataReader.ReadInt32(27520), EmbeddedDataReader.ReadInt32(27524))
        Me.frEstado.Controls.Add(Me.optTodos)
        Me.frEstado.Controls.Add(Me.Label20)
        Me.frEstado.Controls.Add(Me.optPagados)
        Me.frEstado.Controls.Add(Me.optPendientes)
        Me.frEstado.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27528), EmbeddedDataReader.ReadInt32(27532))
        Me.frEstado.Name = StringTable.GetString(33950)
        Me.frEstado.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27536), EmbeddedDataReader.ReadInt32(27540))
        Me.frEstado.TabIndex = EmbeddedDataReader.ReadInt32(27544)
        '
        'optTodos
        '
        Me.optTodos.AutoSize = EmbeddedDataReader.ReadInt32(27548) <> 0
        Me.optTodos.Checked = EmbeddedDataReader.ReadInt32(27552) <> 0
        Me.optTodos.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27556), CType(EmbeddedDataReader.ReadInt32(27560), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27564), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27568)))
        Me.optTodos.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27572), EmbeddedDataReader.ReadInt32(27576))
        Me.optTodos.Name = StringTable.GetString(33967)
        Me.optTodos.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27580), EmbeddedDataReader.ReadInt32(27584))
        Me.optTodos.TabIndex = EmbeddedDataReader.ReadInt32(27588)
        Me.optTodos.TabStop = EmbeddedDataReader.ReadInt32(27592) <> 0
        Me.optTodos.Text = StringTable.GetString(33984)
        Me.optTodos.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(27596) <> 0
        '
        'Label20
        '
        Me.Label20.AutoSize = EmbeddedDataReader.ReadInt32(27600) <> 0
        Me.Label20.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27604), CType(EmbeddedDataReader.ReadInt32(27608), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27612), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27616)))
        Me.Label20.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27620), EmbeddedDataReader.ReadInt32(27624))
        Me.Label20.Name = StringTable.GetString(2022)
        Me.Label20.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27628), EmbeddedDataReader.ReadInt32(27632))
        Me.Label20.TabIndex = EmbeddedDataReader.ReadInt32(27636)
        Me.Label20.Text = StringTable.GetString(33995)
        '
        'optPagados
        '
        Me.optPagados.AutoSize = EmbeddedDataReader.ReadInt32(27640) <> 0
        Me.optPagados.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27644), CType(EmbeddedDataReader.ReadInt32(27648), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27652), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27656)))
        Me.optPagados.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27660), EmbeddedDataReader.ReadInt32(27664))
        Me.optPagados.Name = StringTable.GetString(34024)
        Me.optPagados.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27668), EmbeddedDataReader.ReadInt32(27672))
        Me.optPagados.TabIndex = EmbeddedDataReader.ReadInt32(27676)
        Me.optPagados.Text = StringTable.GetString(34045)
        Me.optPagados.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(27680) <> 0
        '
        'optPendientes
        '
        Me.optPendientes.AutoSize = EmbeddedDataReader.ReadInt32(27684) <> 0
        Me.optPendientes.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27688), CType(EmbeddedDataReader.ReadInt32(27692), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27696), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27700)))
        Me.optPendientes.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27704), EmbeddedDataReader.ReadInt32(27708))
        Me.optPendientes.Name = StringTable.GetString(34060)
        Me.optPendientes.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27712), EmbeddedDataReader.ReadInt32(27716))
        Me.optPendientes.TabIndex = EmbeddedDataReader.ReadInt32(27720)
        Me.optPendientes.Text = StringTable.GetString(34087)
        Me.optPendientes.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(27724) <> 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27728), EmbeddedDataReader.ReadInt32(27732), EmbeddedDataReader.ReadInt32(27736))
        Me.Panel5.Controls.Add(Me.cbTipoImpuesto)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27740), EmbeddedDataReader.ReadInt32(27744))
        Me.Panel5.Name = StringTable.GetString(1130)
        Me.Panel5.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27748), EmbeddedDataReader.ReadInt32(27752))
        Me.Panel5.TabIndex = EmbeddedDataReader.ReadInt32(27756)
        '
        'cbTipoImpuesto
        '
        Me.cbTipoImpuesto.FlatStyle = CType(EmbeddedDataReader.ReadInt32(27760), System.Windows.Forms.FlatStyle)
        Me.cbTipoImpuesto.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27764), CType(EmbeddedDataReader.ReadInt32(27768), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27772), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27776)))
        Me.cbTipoImpuesto.FormattingEnabled = EmbeddedDataReader.ReadInt32(27780) <> 0
        Me.cbTipoImpuesto.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27784), EmbeddedDataReader.ReadInt32(27788))
        Me.cbTipoImpuesto.Name = StringTable.GetString(34108)
        Me.cbTipoImpuesto.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27792), EmbeddedDataReader.ReadInt32(27796))
        Me.cbTipoImpuesto.TabIndex = EmbeddedDataReader.ReadInt32(27800)
        '
        'Label11
        '
        Me.Label11.AutoSize = EmbeddedDataReader.ReadInt32(27804) <> 0
        Me.Label11.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27808), CType(EmbeddedDataReader.ReadInt32(27812), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27816), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27820)))
        Me.Label11.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27824), EmbeddedDataReader.ReadInt32(27828))
        Me.Label11.Name = StringTable.GetString(1206)
        Me.Label11.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27832), EmbeddedDataReader.ReadInt32(27836))
        Me.Label11.TabIndex = EmbeddedDataReader.ReadInt32(27840)
        Me.Label11.Text = StringTable.GetString(34137)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27844), EmbeddedDataReader.ReadInt32(27848), EmbeddedDataReader.ReadInt32(27852))
        Me.Panel4.Controls.Add(Me.panelProveedor)
        Me.Panel4.Controls.Add(Me.lblNomProveedor)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.txtBuscaNombre)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27856), EmbeddedDataReader.ReadInt32(27860))
        Me.Panel4.Name = StringTable.GetString(1143)
        Me.Panel4.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27864), EmbeddedDataReader.ReadInt32(27868))
        Me.Panel4.TabIndex = EmbeddedDataReader.ReadInt32(27872)
        '
        'panelProveedor
        '
        Me.panelProveedor.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27876), EmbeddedDataReader.ReadInt32(27880), EmbeddedDataReader.ReadInt32(27884))
        Me.panelProveedor.ColorActivado = EmbeddedDataReader.ReadInt32(27888) <> 0
        Me.panelProveedor.ColorPanel_1 = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27892), EmbeddedDataReader.ReadInt32(27896), EmbeddedDataReader.ReadInt32(27900))
        Me.panelProveedor.ColorPanel_2 = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27904), EmbeddedDataReader.ReadInt32(27908), EmbeddedDataReader.ReadInt32(27912))
        Me.panelProveedor.ColorPanel_3 = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(27916), EmbeddedDataReader.ReadInt32(27920), EmbeddedDataReader.ReadInt32(27924))
        Me.panelProveedor.ColorVisible = EmbeddedDataReader.ReadInt32(27928) <> 0
        Me.panelProveedor.FlechaDerVisible = EmbeddedDataReader.ReadInt32(27932) <> 0
        Me.panelProveedor.FlechaIzqVisible = EmbeddedDataReader.ReadInt32(27936) <> 0
        Me.panelProveedor.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27940), EmbeddedDataReader.ReadInt32(27944))
        Me.panelProveedor.MovimientoActivado = EmbeddedDataReader.ReadInt32(27948) <> 0
        Me.panelProveedor.MovimientoVisible = EmbeddedDataReader.ReadInt32(27952) <> 0
        Me.panelProveedor.Name = StringTable.GetString(2632)
        Me.panelProveedor.NumColumnasPanelInterno = EmbeddedDataReader.ReadInt32(27956)
        Me.panelProveedor.NumFilasPanelInterno = EmbeddedDataReader.ReadInt32(27960)
        Me.panelProveedor.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(27964), EmbeddedDataReader.ReadInt32(27968))
        Me.panelProveedor.TabIndex = EmbeddedDataReader.ReadInt32(27972)
        '
        'lblNomProveedor
        '
        Me.lblNomProveedor.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(27976), CType(EmbeddedDataReader.ReadInt32(27980), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(27984), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(27988)))
        Me.lblNomProveedor.ImeMode = CType(EmbeddedDataReader.ReadInt32(27992), System.Windows.Forms.ImeMode)
        Me.lblNomProveedor.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(27996), EmbeddedDataReader.ReadInt32(28000))
        Me.lblNomProveedor.Name = StringTable.GetString(2725)
        Me.lblNomProveedor.RightToLeft = CType(EmbeddedDataReader.ReadInt32(28004), System.Windows.Forms.RightToLeft)
        Me.lblNomProveedor.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28008), EmbeddedDataReader.ReadInt32(28012))
        Me.lblNomProveedor.TabIndex = EmbeddedDataReader.ReadInt32(28016)
        Me.lblNomProveedor.Tag = StringTable.GetString(2756)
        Me.lblNomProveedor.Text = StringTable.GetString(2761)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(StringTable.GetString(2501)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28020), EmbeddedDataReader.ReadInt32(28024))
        Me.PictureBox1.Name = StringTable.GetString(2536)
        Me.PictureBox1.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28028), EmbeddedDataReader.ReadInt32(28032))
        Me.PictureBox1.TabIndex = EmbeddedDataReader.ReadInt32(28036)
        Me.PictureBox1.TabStop = EmbeddedDataReader.ReadInt32(28040) <> 0
        '
        'txtBuscaNombre
        '
        Me.txtBuscaNombre.BackColor = System.Drawing.Color.White
        Me.txtBuscaNombre.BorderStyle = CType(EmbeddedDataReader.ReadInt32(28044), System.Windows.Forms.BorderStyle)
        Me.txtBuscaNombre.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28048), CType(EmbeddedDataReader.ReadInt32(28052), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28056), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28060)))
        Me.txtBuscaNombre.ForeColor = System.Drawing.Color.Black
        Me.txtBuscaNombre.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28064), EmbeddedDataReader.ReadInt32(28068))
        Me.txtBuscaNombre.Name = StringTable.GetString(2559)
        Me.txtBuscaNombre.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28072), EmbeddedDataReader.ReadInt32(28076))
        Me.txtBuscaNombre.TabIndex = EmbeddedDataReader.ReadInt32(28080)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28084), CType(EmbeddedDataReader.ReadInt32(28088), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28092), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28096)))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28100), EmbeddedDataReader.ReadInt32(28104))
        Me.Label4.Name = StringTable.GetString(8222)
        Me.Label4.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28108), EmbeddedDataReader.ReadInt32(28112))
        Me.Label4.TabIndex = EmbeddedDataReader.ReadInt32(28116)
        Me.Label4.Text = StringTable.GetString(2601)
        '
        'Label9
        '
        Me.Label9.AutoSize = EmbeddedDataReader.ReadInt32(28120) <> 0
        Me.Label9.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28124), CType(EmbeddedDataReader.ReadInt32(28128), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28132), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28136)))
        Me.Label9.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28140), EmbeddedDataReader.ReadInt32(28144))
        Me.Label9.Name = StringTable.GetString(1775)
        Me.Label9.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28148), EmbeddedDataReader.ReadInt32(28152))
        Me.Label9.TabIndex = EmbeddedDataReader.ReadInt32(28156)
        Me.Label9.Text = StringTable.GetString(34170)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(EmbeddedDataReader.ReadInt32(28160), EmbeddedDataReader.ReadInt32(28164), EmbeddedDataReader.ReadInt32(28168))
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28172), EmbeddedDataReader.ReadInt32(28176))
        Me.Panel3.Name = StringTable.GetString(243)
        Me.Panel3.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28180), EmbeddedDataReader.ReadInt32(28184))
        Me.Panel3.TabIndex = EmbeddedDataReader.ReadInt32(28188)
        '
        'Label3
        '
        Me.Label3.AutoSize = EmbeddedDataReader.ReadInt32(28192) <> 0
        Me.Label3.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28196), CType(EmbeddedDataReader.ReadInt32(28200), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28204), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28208)))
        Me.Label3.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28212), EmbeddedDataReader.ReadInt32(28216))
        Me.Label3.Name = StringTable.GetString(2588)
        Me.Label3.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28220), EmbeddedDataReader.ReadInt32(28224))
        Me.Label3.TabIndex = EmbeddedDataReader.ReadInt32(28228)
        Me.Label3.Text = StringTable.GetString(34217)
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.optAmbos)
        Me.Panel7.Controls.Add(Me.optTickets)
        Me.Panel7.Controls.Add(Me.optFacturas)
        Me.Panel7.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28232), EmbeddedDataReader.ReadInt32(28236))
        Me.Panel7.Name = StringTable.GetString(521)
        Me.Panel7.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28240), EmbeddedDataReader.ReadInt32(28244))
        Me.Panel7.TabIndex = EmbeddedDataReader.ReadInt32(28248)
        '
        'optAmbos
        '
        Me.optAmbos.AutoSize = EmbeddedDataReader.ReadInt32(28252) <> 0
        Me.optAmbos.Checked = EmbeddedDataReader.ReadInt32(28256) <> 0
        Me.optAmbos.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28260), CType(EmbeddedDataReader.ReadInt32(28264), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28268), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28272)))
        Me.optAmbos.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28276), EmbeddedDataReader.ReadInt32(28280))
        Me.optAmbos.Name = StringTable.GetString(34272)
        Me.optAmbos.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28284), EmbeddedDataReader.ReadInt32(28288))
        Me.optAmbos.TabIndex = EmbeddedDataReader.ReadInt32(28292)
        Me.optAmbos.TabStop = EmbeddedDataReader.ReadInt32(28296) <> 0
        Me.optAmbos.Text = StringTable.GetString(34289)
        Me.optAmbos.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(28300) <> 0
        '
        'optTickets
        '
        Me.optTickets.AutoSize = EmbeddedDataReader.ReadInt32(28304) <> 0
        Me.optTickets.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28308), CType(EmbeddedDataReader.ReadInt32(28312), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28316), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28320)))
        Me.optTickets.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28324), EmbeddedDataReader.ReadInt32(28328))
        Me.optTickets.Name = StringTable.GetString(34300)
        Me.optTickets.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28332), EmbeddedDataReader.ReadInt32(28336))
        Me.optTickets.TabIndex = EmbeddedDataReader.ReadInt32(28340)
        Me.optTickets.Text = StringTable.GetString(34321)
        Me.optTickets.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(28344) <> 0
        '
        'optFacturas
        '
        Me.optFacturas.AutoSize = EmbeddedDataReader.ReadInt32(28348) <> 0
        Me.optFacturas.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28352), CType(EmbeddedDataReader.ReadInt32(28356), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28360), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28364)))
        Me.optFacturas.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28368), EmbeddedDataReader.ReadInt32(28372))
        Me.optFacturas.Name = StringTable.GetString(34336)
        Me.optFacturas.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28376), EmbeddedDataReader.ReadInt32(28380))
        Me.optFacturas.TabIndex = EmbeddedDataReader.ReadInt32(28384)
        Me.optFacturas.Text = StringTable.GetString(34359)
        Me.optFacturas.UseVisualStyleBackColor = EmbeddedDataReader.ReadInt32(28388) <> 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpDesde)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpHasta)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28392), CType(EmbeddedDataReader.ReadInt32(28396), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28400), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28404)))
        Me.GroupBox1.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28408), EmbeddedDataReader.ReadInt32(28412))
        Me.GroupBox1.Name = StringTable.GetString(7073)
        Me.GroupBox1.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28416), EmbeddedDataReader.ReadInt32(28420))
        Me.GroupBox1.TabIndex = EmbeddedDataReader.ReadInt32(28424)
        Me.GroupBox1.TabStop = EmbeddedDataReader.ReadInt32(28428) <> 0
        Me.GroupBox1.Text = StringTable.GetString(34376)
        '
        'dtpDesde
        '
        Me.dtpDesde.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28432), CType(EmbeddedDataReader.ReadInt32(28436), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28440), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28444)))
        Me.dtpDesde.Format = CType(EmbeddedDataReader.ReadInt32(28448), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpDesde.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28452), EmbeddedDataReader.ReadInt32(28456))
        Me.dtpDesde.Name = StringTable.GetString(34409)
        Me.dtpDesde.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28460), EmbeddedDataReader.ReadInt32(28464))
        Me.dtpDesde.TabIndex = EmbeddedDataReader.ReadInt32(28468)
        '
        'Label1
        '
        Me.Label1.AutoSize = EmbeddedDataReader.ReadInt32(28472) <> 0
        Me.Label1.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28476), CType(EmbeddedDataReader.ReadInt32(28480), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28484), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28488)))
        Me.Label1.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28492), EmbeddedDataReader.ReadInt32(28496))
        Me.Label1.Name = StringTable.GetString(1734)
        Me.Label1.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28500), EmbeddedDataReader.ReadInt32(28504))
        Me.Label1.TabIndex = EmbeddedDataReader.ReadInt32(28508)
        Me.Label1.Text = StringTable.GetString(34426)
        '
        'dtpHasta
        '
        Me.dtpHasta.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28512), CType(EmbeddedDataReader.ReadInt32(28516), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28520), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28524)))
        Me.dtpHasta.Format = CType(EmbeddedDataReader.ReadInt32(28528), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpHasta.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28532), EmbeddedDataReader.ReadInt32(28536))
        Me.dtpHasta.Name = StringTable.GetString(34437)
        Me.dtpHasta.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28540), EmbeddedDataReader.ReadInt32(28544))
        Me.dtpHasta.TabIndex = EmbeddedDataReader.ReadInt32(28548)
        '
        'Label2
        '
        Me.Label2.AutoSize = EmbeddedDataReader.ReadInt32(28552) <> 0
        Me.Label2.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28556), CType(EmbeddedDataReader.ReadInt32(28560), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28564), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28568)))
        Me.Label2.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28572), EmbeddedDataReader.ReadInt32(28576))
        Me.Label2.Name = StringTable.GetString(1850)
        Me.Label2.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28580), EmbeddedDataReader.ReadInt32(28584))
        Me.Label2.TabIndex = EmbeddedDataReader.ReadInt32(28588)
        Me.Label2.Text = StringTable.GetString(14562)
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font(StringTable.GetString(287), EmbeddedDataReader.ReadSingle(28592), CType(EmbeddedDataReader.ReadInt32(28596), System.Drawing.FontStyle), CType(EmbeddedDataReader.ReadInt32(28600), System.Drawing.GraphicsUnit), CByte(EmbeddedDataReader.ReadInt32(28604)))
        Me.lblTitulo.ForeColor = System.Drawing.Color.Black
        Me.lblTitulo.Location = New System.Drawing.Point(EmbeddedDataReader.ReadInt32(28608), EmbeddedDataReader.ReadInt32(28612))
        Me.lblTitulo.Name = StringTable.GetString(3185)
        Me.lblTitulo.Size = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28616), EmbeddedDataReader.ReadInt32(28620))
        Me.lblTitulo.TabIndex = EmbeddedDataReader.ReadInt32(28624)
        Me.lblTitulo.Text = StringTable.GetString(34454)
        Me.lblTitulo.TextAlign = CType(EmbeddedDataReader.ReadInt32(28628), System.Drawing.ContentAlignment)
        '
        'tmrDesplazamiento
        '
        Me.tmrDesplazamiento.Enabled = EmbeddedDataReader.ReadInt32(28632) <> 0
        Me.tmrDesplazamiento.Interval = EmbeddedDataReader.ReadInt32(28636)
        '
        'frmCriteriosBusqueda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(EmbeddedDataReader.ReadSingle(28640), EmbeddedDataReader.ReadSingle(28644))
        Me.AutoScaleMode = CType(EmbeddedDataReader.ReadInt32(28648), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(EmbeddedDataReader.ReadInt32(28652), EmbeddedDataReader.ReadInt32(28656))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = CType(EmbeddedDataReader.ReadInt32(28660), System.Windows.Forms.FormBorderStyle)
        Me.Name = StringTable.GetString(34497)
        Me.Text = StringTable.GetString(34497)
        Me.Panel1.ResumeLayout(EmbeddedDataReader.ReadInt32(28664) <> 0)
        Me.Panel2.ResumeLayout(EmbeddedDataReader.ReadInt32(28668) <> 0)
        Me.frEstado.ResumeLayout(EmbeddedDataReader.ReadInt32(28672) <> 0)
        Me.frEstado.PerformLayout()
        Me.Panel5.ResumeLayout(EmbeddedDataReader.ReadInt32(28676) <> 0)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(EmbeddedDataReader.ReadInt32(28680) <> 0)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(EmbeddedDataReader.ReadInt32(28684) <> 0)
        Me.Panel3.PerformLayout()
        Me.Panel7.ResumeLayout(EmbeddedDataReader.ReadInt32(28688) <> 0)
        Me.Panel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(EmbeddedDataReader.ReadInt32(28692) <> 0)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(EmbeddedDataReader.ReadInt32(28696) <> 0)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents optAmbos As System.Windows.Forms.RadioButton
    Friend WithEvents optTickets As System.Windows.Forms.RadioButton
    Friend WithEvents optFacturas As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents frEstado As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cbTipoImpuesto As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents optTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents optPagados As System.Windows.Forms.RadioButton
    Friend WithEvents optPendientes As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents tmrDesplazamiento As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtBuscaNombre As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents panelProveedor As PanelTactil.PanelTactil
    Friend WithEvents lblNomProveedor As Label
End Class
