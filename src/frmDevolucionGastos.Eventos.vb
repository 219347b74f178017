Imports ConexionBD.ConexionBD
Imports Comprobaciones.Comprobaciones

Partial Public Class frmDevolucionGastos
	Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Controles"

	Friend WithEvents lblNomFPago As System.Windows.Forms.Label
#End Region

#Region "Eventos"

#Region "Eventos Controles"

	''' <summary>
	''' The first press leaves the state-change panel, and the next one closes the form.
	''' </summary>
	Private Sub HandleBackClick(sender As Object, e As EventArgs) Handles cmdSalir.Click
		' Si está en la pantalla del Cambio de estado vuelve a la de edición
		If Me.frCambioEstado.Visible = True Then
			Me.frCambioEstado.Visible = False
		Else
			Me.Close()
			'se llama a la funcion salir del  formulario
		End If
	End Sub

	Private Sub OnExpenseCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridGastos.CellClick
		' RowIndex is -1 when the header row is clicked. RowCount > 0 keeps an empty grid from
		' reading CurrentRow.
		If (Me.gridGastos.RowCount > 0) AndAlso (e.RowIndex > -1) Then
			Me._selectedRowIndex = Me.gridGastos.CurrentRow.Index
			Me._currentExpenseId = Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.NumGasto).Value
			' The refund buttons are hidden first so that buttons from the previously selected row
			' do not stay visible. Only a refunded expense turns them back on.
			Me._canRefund = 0
			Me.cmdDevolucion.Visible = 0
			Me.cmdDevolverGasto.Visible = 0
			' Si esta devuelta
			If Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.EstadoGasto).Value = EstadosGasto.Devuelto Then
				Me._canRefund = 1
				Me.cmdDevolucion.Visible = 1
				Me.cmdDevolverGasto.Visible = 1
			End If
			Me.lblNumero.Text = Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.CodigoGasto).Value
			Me.lblFecha.Text = Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.FechaEntrada).Value
			' A supplier name of DBNull shows FunAuxiliares.NOMBRE_DB_EMPRESAS instead.
			Me.lblNomProveedor.Text = IIf(IsDBNull(Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.NombreProveedor).Value),
        FunAuxiliares.NOMBRE_DB_EMPRESAS, Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.NombreProveedor).Value)
			Me.lblImporteGasto.Text = Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.ImporteDevolucion).Value
			' This runs after the state check, so when _applyPaymentFilter is False the refund button is
			' hidden even for a refunded expense.
			If Me._applyPaymentFilter Then
				Me.frAcciones.Visible = 1
				Me.cmdDevolucion.Visible = 1
			Else
				Me.frAcciones.Visible = 1
				Me.cmdDevolucion.Visible = 0
			End If
			' Se siguen mostrando los datos y movimientos
			Me.frMovimientos.Visible = 1
			Me.frDatos.Visible = 1

			' cmdDevolverGasto can be shown by either the expense state or the refund state.
			If Me.gridGastos.Rows(Me._selectedRowIndex).Cells(GastosTPV.EstadoDevolucion).Value = FunAuxiliares.ESTADO_DEVUELTO Then
				Me.cmdDevolverGasto.Visible = 1
			End If
		End If
	End Sub

	Private Sub OpenHelpDocument(sender As Object, e As EventArgs) Handles cmdAyuda.Click
		' The manual path is the startup path plus the manuals folder, the lowercased title
		' without the MANUAL text, and the extension. The same path is built again for
		' Process.Start.
		If System.IO.File.Exists(Application.StartupPath +
         RUTA_MANUALES +
         LCase(Replace(Me.lblTitulo.Text, FunAuxiliares.MANUAL, "")) +
         FunAuxiliares.EXTENSION_MANUALES) Then
			Dim p As System.Diagnostics.Process
			p = System.Diagnostics.Process.Start(Application.StartupPath +
            RUTA_MANUALES +
            LCase(Replace(Me.lblTitulo.Text, FunAuxiliares.MANUAL, "")) +
            FunAuxiliares.EXTENSION_MANUALES)
		Else
			Dim variosTextos(4) As String
			variosTextos(0) = FunAuxiliares.MENSAJE
			variosTextos(1) = LCase(Replace(Me.lblTitulo.Text, FunAuxiliares.MANUAL, ""))
			variosTextos(2) = FunAuxiliares.EXTENSION_MANUALES_NOEXISTE
			variosTextos(3) = Application.StartupPath
			variosTextos(4) = FunAuxiliares.CARPETA_MANUALES
			MsgBox(String.Concat(variosTextos), vbExclamation, FunAuxiliares.TITULO_NOEXISTE)
		End If
	End Sub

	Private Sub OnDeleteExpenseClick(sender As Object, e As EventArgs) Handles cmdEliminar.Click
		Dim numFilas As Integer
		' This deletes the expense from the last clicked row and then reloads the list with the
		' last search criteria.
		numFilas = Me._database.Delete_BD_Local(TABLA_GASTOS, CONDICIONES_DE & DB_NUMGASTO & ESIGUAL &
                        Me._currentExpenseId)
		Me.frEliminarGasto.Visible = 0
		LoadGastosReport(Me._searchCriteria)
	End Sub

	Private Sub OnCancelDeleteClick(sender As Object, e As EventArgs) Handles cmdCancelar.Click
		Me.frEliminarGasto.Visible = 0
	End Sub


	Private Sub OnSearchClick(sender As Object, e As EventArgs) Handles cmdHistorial.Click
		Dim buscar As New frmCriteriosBusqueda(Me._database, Me._applyPaymentFilter)
		' The criteria are replaced only on OK, so Cancel keeps the current list.
		If buscar.ShowDialog = DialogResult.OK Then
			Me._searchCriteria = buscar._criterios
			LoadGastosReport(Me._searchCriteria)
			ResetForm()
		End If
	End Sub

	Private Sub OnToggleStateClick(sender As Object, e As EventArgs) Handles cmdCancelarPago.Click
		Me.frCambioEstado.Visible = 1
		' This flag picks the branch taken when the state change is confirmed.
		Me._editMode = True
	End Sub

	Private Sub OnConfirmStateChangeClick(sender As Object, e As EventArgs) Handles cmdGuardarPago.Click

		Dim errores As Boolean
		errores = False
		If Me._editMode Then
			'Comprobación que el proveedor tenga nombre
			' Si se cambia a pagada 
			' comprobamos que está puesta la fecha de pago
			ValidateStateChange()
			'Comprobamos que, si se está pagando con anticipo, haya anticipo suficiente
			If (Me.lblNomFPago.Tag > FORMAPAGO_POR_DEFECTO AndAlso CDbl(Me.txtPago.Text) > TOTALGASTO) Then
				SaveRefundRecord()
			End If
			errores = False
		Else
			If Me.lblNomFPago.Tag > FORMAPAGO_POR_DEFECTO Then
				' A payment larger than the pending amount is rejected. The state-change panel
				' stays open.
				If CDbl(Me.txtPago.Text) > CDbl(Me.lblPendientePago.Text) Then
					MsgBox(ERROR_IMPORTEPAGO, vbOKOnly, TITULO_ATENCION)
					Return
				Else
					SaveRefundRecord()
					errores = False
				End If
			Else
				MsgBox(CONFIRMAR_CAMBIO_ESTADO, vbOKCancel, TITULO_CONFIRMACION)
			End If
		End If
		If errores Then
			Me.frCambioEstado.Visible = 1
			Me._editMode = True
			LoadGastosReport(Me._searchCriteria)
			ResetForm()
		End If
	End Sub

#End Region
#End Region

#Region "Funciones"

	' Funcion que nos indica cuanto se ha pagado de un gasto hasta el momento
	Public Function ObtenerImportePagado() As Double
		Dim resultado As Double = 0.0#
		' The query is always filtered by the current expense number. The client filter is added
		' only when idCliente > 0, and the store filter only inside it.
		Dim sql As String = SELECT_DB & DB_NUMGASTO & FROM_DB & TABLA_PAGOGASTOS & WHERE & DB_NUMGASTO & ESIGUAL & Me._currentExpenseId
		' Puede haber mas de una empresa, dos tiendas de la misma empresa u otros clientes, la consulta cambia si
		' esto sucede o no.
		If (Me._database.idCliente > 0) Then
			sql = sql & AND_CLIENTE & Me._database.idCliente
			If (Me._database.tienda > TODAS_TIENDAS) Then
				sql = sql & TIENDA & Me._database.tienda
			End If
		End If
		Dim lector As DataTableReader
		lector = Me._database.ConsultaBD_DataTableReader(sql)
		' Only the first row is read. A null amount counts as 0.
		If (lector.Read) Then
			resultado = IIf(IsDBNull(lector.Item(IMPORTE_PAGADO)), 0, lector.Item(IMPORTE_PAGADO))
		End If
		Return resultado
	End Function

	Private Sub SaveRefundRecord()
		Dim fechaPago As String
		Dim Pago As String

		fechaPago = Me.dtpFecha.Value.ToString(Me._dateFormat)
		Pago = Me.txtPago.Text

		crearGastoDevolucion()
	End Sub

	' Marca el gasto como pagado cuando el importe pagado cubre el total
	Private Sub UpdatePaymentStatus()
		Dim importe As Double = CDbl(Me.lblImporte.Text)
		Dim pagado As Double = ObtenerImportePagado()
		' The expense is marked paid when the amount paid is at least the total. For example,
		' total 100 and paid 100 is marked paid, but paid 99.5 is not.
		If (importe > pagado) = False Then
			Dim campos As String = CAMPO_ESTADO_PAGADO
			campos = campos & CAMPO_FORMAPAGO & Me.lblNomFPago.Tag & FIN_CAMPO
			Dim numFilas As Integer
			numFilas = Me._database.Update_BD_Local(TABLA_GASTOS, campos, CONDICIONES_DE & DB_NUMGASTO & ESIGUAL & Me._currentExpenseId)
		End If
	End Sub

#End Region

End Class
