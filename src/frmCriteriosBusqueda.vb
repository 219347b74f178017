Option Explicit On
Option Strict On
Imports PanelTactil
Imports EmbeddedResources

Public Class frmCriteriosBusqueda

    Dim esPanelTactil As Boolean = EmbeddedDataReader.ReadInt32(28796) <> 0

    Friend _criterios As CriteriosBusqueda = New CriteriosBusqueda

    Dim _PosicionIzquierda As Single  'Almacenaremos la posición del formulario
    Dim bd As ConexionBD.ConexionBD
    Dim codProveedorElegido As Long = EmbeddedDataReader.ReadInt32(28800)

    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, Optional CriterioEstadoVisible As Boolean = True)
        bd = _bd

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        frEstado.Visible = CriterioEstadoVisible

        _criterios.estadoPago = ""
        ' When the flag matches Constantes.NoPagado as a Boolean, the search starts limited to
        ' pending expenses.
        If CriterioEstadoVisible = CBool(Constantes.NoPagado) Then
            _criterios.estadoPago = Constantes.cadPendiente
        End If


        'Colorear el formulario
        Dim clsCol As Redimensionar.Colorear = New Redimensionar.Colorear(bd.conexion, "", "")
        clsCol.ColorearFormulario(Me)

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#Region "BOTONES BARRA"
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region "Automovimiento"
    ''' <summary>
    ''' The timer stops once Left is at or past the target and snaps to it. Example: a 1280 px work
    ''' area and a 600 px form give a target of 340.
    ''' </summary>
    Private Sub tmrDesplazamiento_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDesplazamiento.Tick
        'En el evento tick del TIMER
        'miramos si ya hemos llegado al limite...
        If Not Me.Left > _PosicionIzquierda Then
            'hemos llegado al limite... paramos el timer
            'para que no se siga ejecutando
            tmrDesplazamiento.Enabled = False

            ' llevamos el formulario a su posición final
            ' para estar seguros que se ponga exacto
            Me.Left = CInt(_PosicionIzquierda)

        Else
            'no hemos llegado al limite... movemos 50 pixeles hacia la izquierda
            Me.Left += -50
        End If
    End Sub

    Private Sub frmCriteriosBusqueda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'En le evento load del formulario...
        'situamos verticalmente el formulario dentro de la pantalla
        Me.Top = _
           CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 _
              - Me.Height / 2)

        'ahora almacenaremos las posiciones limite
        _PosicionIzquierda = CSng( _
                Screen.PrimaryScreen.WorkingArea.Width / 2 _
                    - Me.Width / 2)

        ' The starting point assumes a 1024 px wide screen.
        Me.Left = 1024 - Me.Width

        ' These assignments raise ValueChanged, which writes the same values back into _criterios.
        dtpDesde.Value = _criterios.desde
        dtpHasta.Value = _criterios.hasta

        'Cargo Proveedores panel tactil
        cargarProveedores()
        CargarTiposImpuesto()
        ' This must run after CargarTiposImpuesto so that index 0 exists. Setting it raises
        ' SelectedIndexChanged.
        cbTipoImpuesto.SelectedIndex = 0
    End Sub
#End Region

    'Cargo Proveedores panel tactil
    Friend WithEvents objpanel_Proveedor As ObjetoPanel
    Friend WithEvents objpanel_FPago As ObjetoPanel


    Private Sub cargarProveedores(Optional ByVal textoBuscado As String = "")

        Dim objs As List(Of Object) = New List(Of Object)
        Dim query As String = "SELECT nombre_proveedor, cod_proveedor, nombre_registro_err FROM proveedores"

        ' Suppliers are scoped by client, and by shop as well, only when those ids are positive.
        If (bd.idCliente > 0) Then
            query = query & " WHERE id_cliente = " & bd.idCliente

            If (bd.tienda > 0) Then
                query = query & " AND id_tienda = " & bd.tienda
            End If
        End If

        'Filtro de busqueda
        If textoBuscado.Length > 0 Then
            ' Single quotes are doubled so that a name such as O'Brien stays inside the LIKE
            ' literal.
            query = query & If(bd.idCliente > 0, " AND", " WHERE") & " (nombre_proveedor LIKE '%" & textoBuscado.Replace("'", "''") & "%' )"
        End If

        query = query & " ORDER BY nombre_proveedor"

        Dim DtR As DataTableReader = bd.ConsultaBD_DataTableReader(query)

        Dim cont As Integer = 0
        While (DtR.Read())
            ' Colours cycle through the palette entries: with 4 entries the 5th supplier (cont 4)
            ' reuses colour 0.
            objpanel_Proveedor = AppHelpers.CreatePanelObject(CStr(DtR("nombre_proveedor")), CType(DtR("cod_proveedor"), Long), 3, AppHelpers.PanelPalette(cont Mod AppHelpers.PanelPalette.Length))
            AddHandler objpanel_Proveedor.ClickBoton, AddressOf objButtonProveedor_ClickBoton
            objs.Add(objpanel_Proveedor)
            cont = cont + 1

        End While

        ' Each call replaces the whole panel list with the rows just read.
        panelProveedor.MostrarLista(objs)

    End Sub


#Region "Seleccion proveedor"

    Private Sub objButtonProveedor_ClickBoton(ByVal sender As Object, ByVal e2 As Object)
        Dim obj As ObjetoPanel = DirectCast(e2, ObjetoPanel)

        ' Buttons whose Valor is ObjectSlot.Value are ignored, so the supplier chosen before stays
        ' in the criteria.
        If obj.Valor Is ObjectSlot.Value Then
            Exit Sub
        End If

        codProveedorElegido = CType(obj.Valor, Long)

        lblNomProveedor.Text = obj.TextoBoton

        _criterios.codProveedor = codProveedorElegido

        ' Clearing a non-empty search box raises TextChanged, which reloads the full supplier list
        ' without a filter.
        txtBuscaNombre.Text = ""

    End Sub
#End Region

#Region "TIPOS DE IMPUESTO"

    Private Sub CargarTiposImpuesto()

        Dim query As String = StringTable.GetString(34538)

        If bd.idCliente > 0 Then
            query = query + StringTable.GetString(3445) & bd.idCliente

            If bd.tienda > 0 Then
                query = query & " AND id_tienda = " & bd.tienda
            End If
        End If

        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(query)

        cbTipoImpuesto.Items.Clear()
        ' This entry sits at index 0 ahead of the queried values, and frmCriteriosBusqueda_Load selects it by
        ' default.
        cbTipoImpuesto.Items.Add(StringTable.GetString(33984))

        While dtr.Read()
            cbTipoImpuesto.Items.Add(dtr(StringTable.GetString(21060)))
        End While

    End Sub
#End Region

    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged
        _criterios.desde = dtpDesde.Value
    End Sub

    Private Sub dtpHasta_ValueChanged(sender As Object, e As EventArgs) Handles dtpHasta.ValueChanged
        _criterios.hasta = dtpHasta.Value
    End Sub

    Private Sub panelProveedor_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub optTipoGasto_CheckedChanged(sender As Object, e As EventArgs) Handles optAmbos.CheckedChanged, optTickets.CheckedChanged, optFacturas.CheckedChanged
        ' Both starts from empty, so the both option leaves no tipoGasto filter.
        _criterios.tipoGasto = ""
        If optFacturas.Checked = True Then
            _criterios.tipoGasto = Constantes.facturas
        ElseIf optTickets.Checked = True Then
            _criterios.tipoGasto = Constantes.tickets
        End If
    End Sub

    Private Sub cbTipoImpuesto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTipoImpuesto.SelectedIndexChanged
        ' Only Double items change tipoImpuesto. The leading entry is a string, so choosing it
        ' keeps the previous value.
        If (cbTipoImpuesto.SelectedItem.GetType Is GetType(Double)) Then
            _criterios.tipoImpuesto = CType(cbTipoImpuesto.SelectedItem, Double)
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the cleared and the newly checked button. Each call rebuilds
    ''' estadoPago from the current state, so the order of the two calls does not matter.
    ''' </summary>
    Private Sub optEstado_CheckedChanged(sender As Object, e As EventArgs) Handles optTodos.CheckedChanged, optPagados.CheckedChanged, optPendientes.CheckedChanged
        _criterios.estadoPago = ""
        If optPendientes.Checked = True Then
            _criterios.estadoPago = Constantes.cadPendiente
        ElseIf optPagados.Checked = True Then
            _criterios.estadoPago = Constantes.cadPagado
        End If
    End Sub

    Private Sub txtBuscaNombre_TextChanged(sender As Object, e As EventArgs) Handles txtBuscaNombre.TextChanged
        cargarProveedores(txtBuscaNombre.Text)
    End Sub

End Class
