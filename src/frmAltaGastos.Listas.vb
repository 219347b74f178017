' Fills the expense form's supplier and payment-method touch panels and its concept combo from the
' database, each query limited to active rows and, when set, to the current client and shop. Each
' panel row becomes a coloured button whose click stores the row's numeric value in a form-level
' id and shows its text in a label. Confirming the supplier dialog with OK reloads the supplier
' panel.
Imports EmbeddedResources
Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    'Lista de Colores para los paneles

    ''' <summary>
    ''' Carga los Proveedores en la variable de Panel Proveedor
    ''' </summary>
    Private Sub LoadProveedores(Optional ByVal Nombre As String = "")
        Dim lista2 As New List(Of Object)

        Dim lsSql As String = "SELECT Proveedores.Nombre, Proveedores.IdProveedor FROM Proveedores WHERE (Estado = 'A')"
        ' The shop filter is nested in the client check, so a shop number set with a client id of
        ' zero adds no filter at all.
        If (_database.idCliente > 0) Then
            lsSql += " AND idCliente = " & CStr(_database.idCliente)
            If _database.tienda > 0 Then lsSql += " AND Tienda = " & _database.tienda
        End If
        If Nombre.Length > 0 Then
            ' Quotes are doubled so a name containing an apostrophe stays inside the SQL literal,
            ' and the trailing percent makes this a prefix match.
            lsSql += " and nombre Like '" & Nombre.Replace("'", "''") & "%'"
        End If
        lsSql += " ORDER BY Nombre"

        'Disparamos la consulta
        Dim lrdDatos As DataTableReader = _database.ConsultaBD_DataTableReader(lsSql)

        Dim i As Int32 = 0
        Do While lrdDatos.Read
            ' Colours cycle by row index: with a four-colour palette, the fifth row (i = 4) reuses
            ' colour 0. The field keeps only the last row's object once the loop ends.
            objpanel_Proveedor = AppHelpers.CreatePanelObject(CStr(lrdDatos("Nombre")), CLng(lrdDatos("IdProveedor")), 10, AppHelpers.PanelPalette(i Mod AppHelpers.PanelPalette.Length))
            AddHandler objpanel_Proveedor.ClickBoton, AddressOf OnProveedorClicked
            lista2.Add(objpanel_Proveedor)
            i = i + 1
        Loop
        panelProveedor.MostrarLista(lista2)
    End Sub

    ''' <summary>
    ''' La selección de un Proveedor lo deja puesto en el formulario
    ''' </summary>
    Private Sub OnProveedorClicked(ByVal obj As Object, ByVal objetoPanel As Object)
        Dim Objeto As PanelTactil.ObjetoPanel = CType(objetoPanel, PanelTactil.ObjetoPanel)

        ' Leaving on an empty value avoids CLng failing on an empty string.
        If Objeto.Valor = "" Then Exit Sub
        _supplierId = CLng(Objeto.Valor)
        lblNomProveedor.Text = Objeto.TextoBoton
        cmdHistorial.Text = "Historial " & lblNomProveedor.Text
        ' The history button only appears when the ObligarProveedores setting is nonzero.
        cmdHistorial.Visible = (_utilities.DevuelveConfiguracion("ObligarProveedores") <> 0)
        DocumentNumberBox.Focus()
        txtBuscaNombre.Text = ""
    End Sub

    Private Sub OnBuscarProveedorClicked(sender As Object, e As EventArgs) Handles cmdNuevoProveedor.Click, cmdBuscarProveedor.Click
        Dim mifrm As Proveedores.frmPrincipal = Proveedores.frmPrincipal.Instance(_database, _utilities, _panelColors, (_utilities.DevuelveConfiguracion("ObligarProveedores") <> 0))
        If mifrm.ShowDialog = DialogResult.OK Then
            ' The reload passes no name, so the list comes back unfiltered.
            LoadProveedores()
        End If
    End Sub

#Region " Carga de Combos"

    Private Sub LoadConceptos()
        Dim lsSql As String = "SELECT Conceptos.Nombre, Conceptos.IdConceptos FROM Conceptos WHERE (Estado = 'A')"
        If (_database.idCliente > 0) Then
            lsSql += " AND idCliente = " & CStr(_database.idCliente)
            If _database.tienda > 0 Then lsSql += " AND Tienda = " & _database.tienda
        End If
        Dim dtDatos As DataTable = _database.ConsultaBD_DataTable(lsSql)

        'Enlace de datos con el ComboBox
        cbConceptos.DataSource = dtDatos
        cbConceptos.DisplayMember = "Nombre"

        ' Suggestions are drawn from the bound concept names.
        cbConceptos.AutoCompleteMode = AutoCompleteMode.Suggest
        cbConceptos.AutoCompleteSource = AutoCompleteSource.ListItems

    End Sub

#End Region

    ''' <summary>
    ''' Carga las Formas de Pago en el Panel de Formas de Pago
    ''' </summary>
    Private Sub LoadFormasPago()
        Dim lista2 As New List(Of Object)

        ' The conditions appended below start with AND, so the stored query must already end in a
        ' WHERE clause.
        Dim lsSql As String = StringTable.GetString(9163)
        If (_database.idCliente > 0) Then
            lsSql += " AND idCliente = " & CStr(_database.idCliente)
            If _database.tienda > 0 Then lsSql += " AND Tienda = " & _database.tienda
        End If

        'Disparamos la consulta
        Dim lrdDatos As DataTableReader = _database.ConsultaBD_DataTableReader(lsSql)

        Dim i As Int32 = 0
        Do While lrdDatos.Read
            ' The colours come from _panelColors, the same array passed to the supplier dialog.
            objpanel_FPago = AppHelpers.CreatePanelObject(CStr(lrdDatos("Nombre")), CLng(lrdDatos("IdProveedor")), 10, _panelColors(i Mod _panelColors.Length))
            AddHandler objpanel_FPago.ClickBoton, AddressOf OnFormaPagoClicked
            lista2.Add(objpanel_FPago)
            i = i + 1
        Loop
        PanelFPago.MostrarLista(lista2)
    End Sub

    ''' <summary>
    ''' La selección de una Forma de Pago la deja puesta en el formulario
    ''' </summary>
    Private Sub OnFormaPagoClicked(ByVal obj As Object, ByVal objetoPanel As Object)
        Dim Objeto As PanelTactil.ObjetoPanel = CType(objetoPanel, PanelTactil.ObjetoPanel)

        ' Same guard as for suppliers: an empty value leaves the previous payment method selected.
        If Objeto.Valor = "" Then Exit Sub
        _paymentMethodId = CLng(Objeto.Valor)
        lblNomFPago.Text = Objeto.TextoBoton
    End Sub

End Class
