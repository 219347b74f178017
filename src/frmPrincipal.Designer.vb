<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelGrati = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LogoGrati = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.frNuevo = New System.Windows.Forms.Panel()
        Me.cmdCuadroGastos = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdGastoVariable = New System.Windows.Forms.Button()
        Me.cmdGastoFijo = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdDevolverGastos = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdConsultarGastos = New System.Windows.Forms.Button()
        Me.cmdAltaGastos = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelGrati.SuspendLayout()
        CType(Me.LogoGrati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frNuevo.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(0, 102, 153)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 90)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(984, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(0, 102, 153)
        Me.Panel2.Location = New System.Drawing.Point(0, 690)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 39)
        Me.Panel2.TabIndex = 1
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.White
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.Location = New System.Drawing.Point(50, 340)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(150, 130)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = ""
        Me.Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        Me.Panel3.Controls.Add(Me.PanelGrati)
        Me.Panel3.Controls.Add(Me.frNuevo)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Location = New System.Drawing.Point(0, 100)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1008, 580)
        Me.Panel3.TabIndex = 2
        '
        'PanelGrati
        '
        Me.PanelGrati.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.PanelGrati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGrati.Controls.Add(Me.Label6)
        Me.PanelGrati.Controls.Add(Me.LogoGrati)
        Me.PanelGrati.Controls.Add(Me.Label7)
        Me.PanelGrati.Controls.Add(Me.Label8)
        Me.PanelGrati.Controls.Add(Me.Label10)
        Me.PanelGrati.Location = New System.Drawing.Point(560, 20)
        Me.PanelGrati.Name = "PanelGrati"
        Me.PanelGrati.Size = New System.Drawing.Size(420, 300)
        Me.PanelGrati.TabIndex = 3
        Me.PanelGrati.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(398, 30)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogoGrati
        '
        Me.LogoGrati.BackColor = System.Drawing.Color.Transparent
        Me.LogoGrati.Image = CType(resources.GetObject("LogoGrati.Image"), System.Drawing.Image)
        Me.LogoGrati.Location = New System.Drawing.Point(135, 50)
        Me.LogoGrati.Name = "LogoGrati"
        Me.LogoGrati.Size = New System.Drawing.Size(150, 150)
        Me.LogoGrati.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoGrati.TabIndex = 1
        Me.LogoGrati.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(10, 205)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(398, 25)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(10, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(398, 25)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(10, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(398, 30)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frNuevo
        '
        Me.frNuevo.Controls.Add(Me.cmdCuadroGastos)
        Me.frNuevo.Controls.Add(Me.Label5)
        Me.frNuevo.Controls.Add(Me.cmdGastoVariable)
        Me.frNuevo.Controls.Add(Me.cmdGastoFijo)
        Me.frNuevo.Location = New System.Drawing.Point(20, 20)
        Me.frNuevo.Name = "frNuevo"
        Me.frNuevo.Size = New System.Drawing.Size(520, 300)
        Me.frNuevo.TabIndex = 1
        '
        'cmdCuadroGastos
        '
        Me.cmdCuadroGastos.BackColor = System.Drawing.Color.White
        Me.cmdCuadroGastos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCuadroGastos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCuadroGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCuadroGastos.ForeColor = System.Drawing.Color.Black
        Me.cmdCuadroGastos.Image = CType(resources.GetObject("cmdCuadroGastos.Image"), System.Drawing.Image)
        Me.cmdCuadroGastos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCuadroGastos.Location = New System.Drawing.Point(340, 50)
        Me.cmdCuadroGastos.Name = "cmdCuadroGastos"
        Me.cmdCuadroGastos.Size = New System.Drawing.Size(150, 130)
        Me.cmdCuadroGastos.TabIndex = 3
        Me.cmdCuadroGastos.Text = ""
        Me.cmdCuadroGastos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCuadroGastos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCuadroGastos.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(500, 30)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdGastoVariable
        '
        Me.cmdGastoVariable.BackColor = System.Drawing.Color.White
        Me.cmdGastoVariable.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdGastoVariable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGastoVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGastoVariable.ForeColor = System.Drawing.Color.Black
        Me.cmdGastoVariable.Image = CType(resources.GetObject("cmdGastoVariable.Image"), System.Drawing.Image)
        Me.cmdGastoVariable.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdGastoVariable.Location = New System.Drawing.Point(30, 50)
        Me.cmdGastoVariable.Name = "cmdGastoVariable"
        Me.cmdGastoVariable.Size = New System.Drawing.Size(150, 130)
        Me.cmdGastoVariable.TabIndex = 1
        Me.cmdGastoVariable.Text = ""
        Me.cmdGastoVariable.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGastoVariable.UseVisualStyleBackColor = False
        '
        'cmdGastoFijo
        '
        Me.cmdGastoFijo.BackColor = System.Drawing.Color.White
        Me.cmdGastoFijo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdGastoFijo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGastoFijo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGastoFijo.ForeColor = System.Drawing.Color.Black
        Me.cmdGastoFijo.Image = CType(resources.GetObject("cmdGastoFijo.Image"), System.Drawing.Image)
        Me.cmdGastoFijo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdGastoFijo.Location = New System.Drawing.Point(185, 50)
        Me.cmdGastoFijo.Name = "cmdGastoFijo"
        Me.cmdGastoFijo.Size = New System.Drawing.Size(150, 130)
        Me.cmdGastoFijo.TabIndex = 2
        Me.cmdGastoFijo.Text = ""
        Me.cmdGastoFijo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGastoFijo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdGastoFijo.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.PictureBox4)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Location = New System.Drawing.Point(560, 20)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(420, 300)
        Me.Panel5.TabIndex = 2
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox4.Location = New System.Drawing.Point(135, 50)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(398, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(135, 50)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(10, 205)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(398, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(10, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(398, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(10, 260)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(398, 30)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmdDevolverGastos)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.cmdConsultarGastos)
        Me.Panel4.Controls.Add(Me.cmdAltaGastos)
        Me.Panel4.Location = New System.Drawing.Point(20, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(520, 300)
        Me.Panel4.TabIndex = 0
        '
        'cmdDevolverGastos
        '
        Me.cmdDevolverGastos.BackColor = System.Drawing.Color.White
        Me.cmdDevolverGastos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdDevolverGastos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDevolverGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevolverGastos.ForeColor = System.Drawing.Color.Black
        Me.cmdDevolverGastos.Image = CType(resources.GetObject("cmdDevolverGastos.Image"), System.Drawing.Image)
        Me.cmdDevolverGastos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDevolverGastos.Location = New System.Drawing.Point(185, 155)
        Me.cmdDevolverGastos.Name = "cmdDevolverGastos"
        Me.cmdDevolverGastos.Size = New System.Drawing.Size(150, 130)
        Me.cmdDevolverGastos.TabIndex = 4
        Me.cmdDevolverGastos.Text = ""
        Me.cmdDevolverGastos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDevolverGastos.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(30, 155)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(150, 130)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(340, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 130)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdConsultarGastos
        '
        Me.cmdConsultarGastos.BackColor = System.Drawing.Color.White
        Me.cmdConsultarGastos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdConsultarGastos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultarGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultarGastos.ForeColor = System.Drawing.Color.Black
        Me.cmdConsultarGastos.Image = CType(resources.GetObject("cmdConsultarGastos.Image"), System.Drawing.Image)
        Me.cmdConsultarGastos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultarGastos.Location = New System.Drawing.Point(185, 10)
        Me.cmdConsultarGastos.Name = "cmdConsultarGastos"
        Me.cmdConsultarGastos.Size = New System.Drawing.Size(150, 130)
        Me.cmdConsultarGastos.TabIndex = 1
        Me.cmdConsultarGastos.Text = ""
        Me.cmdConsultarGastos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConsultarGastos.UseVisualStyleBackColor = False
        '
        'cmdAltaGastos
        '
        Me.cmdAltaGastos.BackColor = System.Drawing.Color.White
        Me.cmdAltaGastos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAltaGastos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAltaGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAltaGastos.ForeColor = System.Drawing.Color.Black
        Me.cmdAltaGastos.Image = CType(resources.GetObject("cmdAltaGastos.Image"), System.Drawing.Image)
        Me.cmdAltaGastos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAltaGastos.Location = New System.Drawing.Point(30, 10)
        Me.cmdAltaGastos.Name = "cmdAltaGastos"
        Me.cmdAltaGastos.Size = New System.Drawing.Size(150, 130)
        Me.cmdAltaGastos.TabIndex = 0
        Me.cmdAltaGastos.Text = ""
        Me.cmdAltaGastos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAltaGastos.UseVisualStyleBackColor = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelGrati.ResumeLayout(False)
        CType(Me.LogoGrati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frNuevo.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdConsultarGastos As System.Windows.Forms.Button
    Friend WithEvents cmdAltaGastos As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents frNuevo As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdGastoVariable As System.Windows.Forms.Button
    Friend WithEvents cmdGastoFijo As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PanelGrati As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LogoGrati As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents cmdDevolverGastos As Button
    Friend WithEvents cmdCuadroGastos As Button
End Class
