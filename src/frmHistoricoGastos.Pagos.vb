Imports System.IO
Imports PanelTactil
Imports EmbeddedResources

Partial Public Class frmHistoricoGastos
    Inherits Form

#Region "Funciones Auxiliares"

    ' Funcion: Oculta el panel de cambio de estado o cierra el formulario
    Private Sub ToggleStatePanelOrClose(sender As Object, e As EventArgs) Handles cmdSalir.Click

        ' The exit button first closes the state-change panel; the form itself closes only when
        ' that panel is not showing.
        If frCambioEstado.Visible Then
            frCambioEstado.Visible = False
        Else
            Close()
        End If

    End Sub

    ' Funcion: To show a detail of the expense
    '
    ' Created: 08/02/2019
    ' Modified: 08/02/2019
    Private Sub GridGastosCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridGastos.CellClick

        ' The row-count check and the header check keep clicks on an empty grid or on the header
        ' row out, since both would make the row lookups below fail.
        If gridGastos.RowCount > 0 AndAlso e.RowIndex > FILA_CABECERA Then

            ' _currentRow and _currentExpenseId are read later by CargarGridDetalles,
            ' UpdateChangeStateVisibility, RegisterPayment and the delete handler, so every one of
            ' them acts on the row selected here.
            _currentRow = gridGastos.CurrentRow.Index
            _currentExpenseId = gridGastos.Rows(_currentRow).Cells(VistaGastos.Id).Value

            'si está cerrado el gasto no se permiten pagos.
            _allowPartialPayment = False

            ' Both payment buttons are hidden first, so only rows whose state matches
            ' EstadoPendiente turn them back on.
            cmdPagoGasto.Visible = False
            cmdPagarGasto.Visible = False

            ' If estado of gasto is pendiente permit pago parcial or pay, at example descubiertos
            If gridGastos.Rows(_currentRow).Cells(EstadoGasto).Value = EstadoPendiente Then

                _allowPartialPayment = True    ' sólo estado pendientes podrán tener pagos parciales
                cmdPagoGasto.Visible = _allowPartialPayment
                cmdPagarGasto.Visible = True

            End If

            lblNumero.Text = gridGastos.Rows(_currentRow).Cells(NumGasto.Name).Value
            lblFecha.Text = gridGastos.Rows(_currentRow).Cells(FechaGasto).Value
            lblNomProveedor.Text = IIf(IsDBNull(gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value),
                                       My.Resources.Frases.nulo, gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value)

            ' The default of -1 stands when the cell is Nothing; a supplier id of exactly 0 blanks
            ' the name, replacing the nulo text shown for a DBNull name.
            Dim idProveedorSeleccionado As Integer = -1
            If Not IsNothing(gridGastos.Rows(_currentRow).Cells(IdProveedor).Value) Then idProveedorSeleccionado = gridGastos.Rows(_currentRow).Cells(IdProveedor).Value
            If idProveedorSeleccionado = 0 Then
                lblNomProveedor.Text = ""
            End If

            lblImporteGasto.Text = gridGastos.Rows(_currentRow).Cells(Importe.Name).Value

            ' This overrides the cmdPagoGasto visibility set above: when the payment filter is
            ' off, the button stays hidden even for a pending expense.
            If _applyPaymentFilter Then

                frAcciones.Visible = True
                cmdPagoGasto.Visible = True

            Else

                frAcciones.Visible = False
                cmdPagoGasto.Visible = False

            End If

            frMovimientos.Visible = True
            frDatos.Visible = True

            ' Rows with the manual origin always show cmdPagarGasto, whatever their state.
            If gridGastos.Rows(_currentRow).Cells(Origen).Value = CrmAppOriginManual Then

                cmdPagarGasto.Visible = True

            End If

        End If

    End Sub

    ' Function: Obtiene el importe pagado del gasto seleccionado
    '
    ' Created: 01/02/2019
    ' Modified: 01/02/2019
    Public Function ObtenerImportePagado() As Double

        Dim pagado As Double = 0
        ' The query is keyed on _currentExpenseId, with the client filter and, inside it, the shop
        ' filter added only when they are above zero.
        Dim consulta As String = "SELECT pagado as Pagado FROM gastos WHERE id=" & _currentExpenseId

        If _database.idCliente > 0 Then
            consulta &= " AND idCliente=" & _database.idCliente
            If _database.tienda > 0 Then consulta &= " AND tienda=" & _database.tienda
        End If

        Dim dtr As DataTableReader = _database.ConsultaBD_DataTableReader(consulta)

        If (dtr.Read()) Then
            ' A DBNull amount becomes 0, and if no row matches the initial 0 is returned.
            pagado = IIf(IsDBNull(dtr.Item("Pagado")), 0, dtr.Item("Pagado"))
        End If
        dtr.Close()

        Return pagado
    End Function

    Private Sub RegisterPayment()

        ' Funcion: Obtener los datos del gasto y realizar un pago parcial
        '
        ' Created: 01/02/2019
        ' Modified: 01/02/2019

        Dim fecha As String = dtpFecha.Value.ToString(_dateFormat)
        ' The amount is capped at the pending amount, e.g. typing 150 with 100 pending records a
        ' payment of 100; CDbl throws if either text is not numeric.
        Dim cantidadPagar As String = txtPago.Text

        If CDbl(txtPago.Text) > CDbl(lblPendientePago.Text) Then

            cantidadPagar = lblPendientePago.Text

        End If

        ' se inserta un registro de gastos pagados
        If _allowPartialPayment Then
            ' When partial payments are allowed, the header and line rows are also written through
            ' Insertar_en_SolicitudMOD before the paid-expense row.
            Insertar_en_SolicitudMOD(gridGastos.Rows(_currentRow).Cells(Numero_gasto).Value, lblconcepto.Text, cantidadPagar)
        End If

        ' The insert text is built by joining column prefix constants and values with
        ' separadorBD_Local, and it is closed by the trailing quote and parenthesis after the
        ' manual origin.
        Dim cadenaInsert As String = Cons_gastosPagados_BD_Local_Insert & _currentExpenseId & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_saldo & AppHelpers.GetClientAmount(_database, _currentExpenseId) & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_fecha & fecha & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_idFormaPago & lblNomFPago.Tag & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_importe & cantidadPagar & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_codEmpleado & AppHelpers.CurrentPermissions.codigo & separadorBD_Local
        cadenaInsert = cadenaInsert & Cons_gastosPagados_BD_Local_Insert_terminal & AppHelpers.Terminal & separadorBD_Local

        cadenaInsert &= CRM_APP_ORIGIN_PAGOS_Avanzados_Insert & CrmAppOriginManual & "')"

        _database.Insert_BD_Local(Cons_gastosPagados_BD_Local_Tabla, cadenaInsert, "")

        ' The status update runs only after the payment row has been written.
        UpdateExpenseStatus()

    End Sub

    Private Sub UpdateExpenseStatus()

        ' Funcion: Actualizar el pago aniadido al gasto
        '
        ' Created: 01/02/2019
        ' Modified: 01/02/2019

        Dim cantidadPagada As Double = lblImporte.Text
        ' lblImporte.Text is converted to Double implicitly, so it must hold a number; the update
        ' below runs only when that amount exceeds the stored paid amount, e.g. 121 against 100.
        Dim cantidadPagadaGasto As Double = ObtenerImportePagado()

        ' si la cantidad pagada si la de la columna pagado no llegan al total del gasto
        If (cantidadPagada > cantidadPagadaGasto) = True Then

            Dim cadenaUpdate As String = Cons_gastosPagados_BD_Local_Update_estado_pago

            cadenaUpdate = cadenaUpdate & Cons_gastosPagados_BD_Local_Insert_idFormaPago & lblNomFPago.Tag & separadorBD_Local

            ' Only the row matching _currentExpenseId is updated, with the payment form taken from
            ' lblNomFPago.Tag.
            _database.Update_BD_Local(Cons_gastosPagados_BD_Local_Tabla, cadenaUpdate, Cons_gastosPagados_BD_Local_Where & _currentExpenseId)

        End If
    End Sub

    ' Funcion: Ayuda al usuario en el programa
    '
    ' Created: 01/02/2019
    ' Modified: 01/02/2019
    Private Sub OpenHelpDocument(sender As Object, e As EventArgs) Handles cmdAyuda.Click

        ' The manual's path is the startup folder, CARPETA_MANUAL, the form title in lower case
        ' with spaces removed, then EXTENSION_PDF; e.g. a title of "Historico Gastos" becomes
        ' "historicogastos".
        If File.Exists(Application.StartupPath & CARPETA_MANUAL & LCase(Replace(lblTitulo.Text, " ", "")) & EXTENSION_PDF) Then

            ' The PDF is opened through the shell with whatever program the system associates with
            ' it.
            System.Diagnostics.Process.Start(Application.StartupPath & CARPETA_MANUAL & LCase(Replace(lblTitulo.Text, " ", "")) & EXTENSION_PDF)

        Else

            ' The array is declared with an upper bound of 4, giving the five parts of the
            ' message.
            Dim s(4) As String
            s(0) = "El manual "
            s(1) = LCase(Replace(lblTitulo.Text, " ", ""))
            s(2) = My.Resources.Resources.Carpeta_no_encontrada
            s(3) = Application.StartupPath
            s(4) = My.Resources.Resources.informar_administrador

            MsgBox(String.Concat(s), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "frmHistoricosGastos " & My.Resources.Resources.carpeta_no_localizada)

        End If

    End Sub

#End Region

#Region "cmdEliminar gastos descubiertos"

    ' Esta funcion nos borra gastos descubiertos
    '
    ' Created: 01/02/2019
    ' Modified: 01/02/2019
    Private Sub DeleteExpenseClick(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        ' The paid-expense rows are deleted before the expense row itself, both keyed on
        ' _currentExpenseId.
        _database.Delete_BD_Local(Cons_gastosPagados_BD_Local_Tabla, Cons_gastosPagados_BD_Local_Where & _currentExpenseId)
        _database.Delete_BD_Local(Cons_gastos_BD_Local_Tabla, Cons_gastos_BD_Local_Where & _currentExpenseId)

        frEliminarGasto.Visible = False
        ' The list is reloaded with the last saved criteria, so the deleted expense disappears
        ' from the grid.
        LoadHistorial(_searchCriteria)

    End Sub

    ' Esta funcion nos sirve para no eliminar gastos descubiertos
    '
    ' Created: 01/02/2019
    ' Modified: 01/02/2019
    Private Sub HideDeletePanel(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        frEliminarGasto.Visible = False

    End Sub

    ' Esta funcion pone visible frmBusqueda
    '
    ' Created: 04/02/2019
    ' Modified: 04/02/2019
    Private Sub OpenSearchCriteria(sender As Object, e As EventArgs) Handles cmdHistorial.Click

        ' The second argument passes whether the payment filter is on as a Boolean.
        Dim formBusqueda As New frmCriteriosBusqueda(_database, _applyPaymentFilter = True)

        If formBusqueda.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The criteria are stored so that later reloads, after a delete or a saved payment,
            ' repeat the same search.
            _searchCriteria = formBusqueda._criterios

            LoadHistorial(_searchCriteria)
            ' The edit state is cleared after the reload, because the previously selected row may
            ' no longer be in the grid.
            LimpiarModificarGasto()

        End If

    End Sub

#End Region

    Private Sub ShowStateChangePanel(sender As Object, e As EventArgs) Handles cmdCancelarPago.Click

        ' Showing the panel triggers UpdateChangeStateVisibility, and setting _editMode makes
        ' ConfirmPaymentClick save taxes before any payment.
        frCambioEstado.Visible = True   'mandamos al frame frCambioEstado
        _editMode = True

    End Sub

#Region "Lanzar cmdGuardarPago"

    ' Function: hace que el gasto tenga pagos parciales
    '
    ' Created: 09/02/2018
    ' Modified: 12/04/2018
    Private Sub ConfirmPaymentClick(sender As Object, e As EventArgs) Handles cmdGuardarPago.Click

        Dim continuar_en_DatosGastos As Boolean = False

        If _editMode Then

            ' In edit mode the taxes are always saved, and a payment is added only when a payment
            ' form is chosen and txtPago holds a positive number.
            SaveExpenseTaxes()

            If lblNomFPago.Tag > cero And (IsNumeric(txtPago.Text) AndAlso txtPago.Text > 0) Then

                RegisterPayment()

            End If

            continuar_en_DatosGastos = True

        Else

            ' Outside edit mode only the payment form is checked here; a non-numeric txtPago fails
            ' later inside RegisterPayment.
            If lblNomFPago.Tag > cero Then

                RegisterPayment()

                continuar_en_DatosGastos = True

            Else

                MsgBox("faltan los datos", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")

            End If

        End If

        ' After a successful save the form leaves edit mode, reloads the list with the saved
        ' criteria and clears the selected expense.
        If continuar_en_DatosGastos Then

            frCambioEstado.Visible = False
            _editMode = False
            LoadHistorial(_searchCriteria)
            LimpiarModificarGasto()

        End If

    End Sub

#End Region

#Region "PanelTactil"

    ' Created: 04/04/2019
    ' Modified: 04/04/2019
    Private Sub LoadPaymentPanel()

        Dim lista As New List(Of Object)
        ' The payment-form query gets the client filter and, only inside it, the shop filter.
        Dim cadena As String = Cons_SqLite_fmPago

        If _database.idCliente > 0 Then

            cadena &= F_Cliente & _database.idCliente

            If _database.tienda > 0 Then cadena &= F_Tienda & _database.tienda

        End If

        Dim dtrFPago As DataTableReader = _database.ConsultaBD_DataTableReader(cadena)

        Dim i As Integer = cero

        While dtrFPago.Read()
            ' Each payment form becomes one panel object whose value is its id and whose colour is
            ' taken from _buttonColors by i Mod longitudArrayFixed.
            objpanel_FPago = CrearObjetoPanel(dtrFPago(ValorFormasPago_FPago),
                                              dtrFPago(idFormaPago_FPago),
                                              tamanioLetraBoton,
                                              _buttonColors(i Mod longitudArrayFixed))
            AddHandler objpanel_FPago.ClickBoton, AddressOf OnPaymentOptionClicked
            lista.Add(objpanel_FPago)
            ' i steps by 5, so consecutive buttons skip through the colour array; if
            ' longitudArrayFixed were 8, the indices would run 0, 5, 2, 7, 4 and so on.
            i = i + 5
        End While

        ' The list is shown only after every object has been built and given its click handler.
        PanelFPago.MostrarLista(lista)
        dtrFPago.Close()

    End Sub

    ' Created: 03/04/2019
    ' Modified: 03/04/2019
    Private Sub OnPaymentOptionClicked(sender As Object, e As Object)

        Dim objTactil As ObjetoPanel

        ' The event argument is the clicked panel object itself.
        objTactil = e

        If objTactil.Valor Is Nothing Then
            ' no hacemos nada
        Else
            ' The chosen id is stored in lblNomFPago.Tag as a Long; ConfirmPaymentClick compares
            ' it with cero, and RegisterPayment writes it into the insert.
            lblNomFPago.Tag = CLng(objTactil.Valor)
            lblNomFPago.Text = objTactil.TextoBoton
        End If

    End Sub

#End Region

End Class
