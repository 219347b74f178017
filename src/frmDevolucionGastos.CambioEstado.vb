' Opens and fills the status-change panel (frCambioEstado) for the expense row selected in
' gridGastos, and lists that expense's movements in a separate panel. The open handler copies the
' row's supplier, concept, amount, attachment name and dates into labels and hidden edit controls.
' It then loads gridPagos through LoadExpenseRows and the tax-detail grid through
' CargarGridDetalles, which runs after lblPendientePago is first set and may overwrite it. All
' lookups rely on the shared fields _selectedRowIndex, _currentExpenseId, _database, _editMode and
' _decimalDigits being set first.
Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by LoadExpenseRows for _currentExpenseId, both when the status panel opens and when
    ''' the movements panel is shown.
    ''' </summary>
    Friend WithEvents gridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' Does nothing unless a row is selected (_selectedRowIndex above -1) and gridGastos has rows,
    ''' because every step below reads cells of that selected row.
    ''' </summary>
    Private Sub cmdDevolucion_Click(sender As Object, e As EventArgs) Handles cmdDevolverGasto.Click, cmdDevolucion.Click
        If _selectedRowIndex > -1 And gridGastos.Rows.Count > 0 Then
            picCambiaConcepto.Visible = _editMode
            picCambiaImporte.Visible = _editMode
            picCambiaProveedor.Visible = _editMode
            picCambiarFecha.Visible = _editMode
            ' When _editMode is set, the panel shows paid and returned amounts and hides payment
            ' entry. Otherwise it shows the pending amount and the fields for a new payment.
            If _editMode Then
                Label17.Text = "Importe pagado:"
                Label20.Text = "Importe devuelto:"

                Label16.Visible = False
                Label19.Visible = False
                txtPago.Visible = False
                Label19.Visible = False
                dtpFecha.Visible = False
                frFPago.Visible = False
                frInfoModificacion.Visible = True
            Else
                Label17.Text = "Pendiente de pago:"
                Label20.Text = "Importe a pagar:"
                Label16.Visible = True
                Label19.Visible = True
                txtPago.Visible = True
                Label19.Visible = True
                dtpFecha.Visible = True
                frFPago.Visible = True
                frInfoModificacion.Visible = False
            End If

            LoadExpenseRows(_database, _currentExpenseId, gridPagos)
            ' The panel first takes cmdHistorial's position and is then centred horizontally. For
            ' example, a form 800 wide and a panel 600 wide give Left = 100.
            frCambioEstado.Location = cmdHistorial.Location

            frCambioEstado.Left = (Me.Width - frCambioEstado.Width) / 2

            ' These defaults are used when the row's Proveedor cell is DBNull. In that case
            ' IdProveedor is not read and stays 3.
            Dim Proveedor As String = FunAuxiliares.NOMBRE_DB_EMPRESAS
            Dim IdProveedor As Long = 3

            If IsDBNull(gridGastos.Rows(_selectedRowIndex).Cells("Proveedor").Value) = False Then
                Proveedor = gridGastos.Rows(_selectedRowIndex).Cells("Proveedor").Value
                IdProveedor = gridGastos.Rows(_selectedRowIndex).Cells("IdProveedor").Value

            End If

            lblProveedor.Text = Proveedor
            lblProveedor.Visible = True
            ' Each editable field gets its current value in a hidden control while a read-only
            ' label is shown, so the edit controls already hold the data if they are revealed.
            cbProveedoresMod.SelectedValue = IdProveedor
            cbProveedoresMod.Visible = False

            lblconcepto.Text = gridGastos.Rows(_selectedRowIndex).Cells("Concepto").Value
            lblconcepto.Visible = True
            txtConceptoMod.Text = lblconcepto.Text
            txtConceptoMod.Visible = False

            lblImporte.Text = gridGastos.Rows(_selectedRowIndex).Cells("Importe").Value
            lblImporte.Visible = True

            ' The attachment name is cleared on every opening so that one from a previously shown
            ' expense is not kept. It is set again only when Nombre is neither DBNull nor empty.
            _attachmentName = ""
            lblNomAdjunto.Visible = False
            lblNomAdjunto.Text = ""
            If (IsDBNull(gridGastos.Rows(_selectedRowIndex).Cells("Nombre").Value) = False) Then
                If gridGastos.Rows(_selectedRowIndex).Cells("Nombre").Value.ToString.Length > 0 Then
                    _attachmentName = gridGastos.Rows(_selectedRowIndex).Cells("Nombre").Value
                    lblNomAdjunto.Text = _attachmentName
                    lblNomAdjunto.Visible = True
                End If
            End If

            dtpFechaGasto.Value = gridGastos.Rows(_selectedRowIndex).Cells("Fecha").Value

            ' The payment date falls back to the expense date when FechaPago is DBNull.
            Dim Fecha_Pago As Date = dtpFechaGasto.Value
            If IsDBNull(gridGastos.Rows(_selectedRowIndex).Cells("FechaPago").Value) = False Then Fecha_Pago = gridGastos.Rows(_selectedRowIndex).Cells("FechaPago").Value
            dtpFechaPago.Value = Fecha_Pago
            Dim Pdte_Pago As Double = 0

            ' The pending amount is rounded to _decimalDigits decimals away from zero, so 12.345 with
            ' two decimals gives 12.35. A result of exactly zero is replaced by the full Importe.
            Pdte_Pago = Math.Round(GetPendingAmount(_database, gridGastos.Rows(_selectedRowIndex).Cells("IdGastos").Value, 0), _decimalDigits, MidpointRounding.AwayFromZero)
            If Pdte_Pago = 0 Then Pdte_Pago = gridGastos.Rows(_selectedRowIndex).Cells("Importe").Value

            ' When gridImpuesto gets at least one row, CargarGridDetalles replaces the text set
            ' here with that grid's first-row ImportePagado cell.
            If _editMode Then
                lblPendientePago.Text = gridGastos.Rows(_selectedRowIndex).Cells("Importe").Value

                CargarGridDetalles()
            Else
                ' With all three TriState arguments False, there is no leading zero, no
                ' parentheses for negatives and no digit grouping. So 1234.5 with two decimals
                ' shows as 1234.50.
                lblPendientePago.Text = FormatNumber(Pdte_Pago, _decimalDigits, TriState.False, TriState.False, TriState.False)
                CargarGridDetalles()
            End If
            lblPendientePago.Visible = True

            ' Copied after CargarGridDetalles has run, so this holds the label's final text.
            txtImporteMod.Text = lblPendientePago.Text
            txtImporteMod.Visible = False

            txtPago.Text = ""
            dtpFecha.Value = Date.Now
            lblNomFPago.Text = ""
            ' The payment-method name starts empty, while Tag holds the default method id that a
            ' new payment starts from.
            lblNomFPago.Tag = FORMAPAGO_POR_DEFECTO
            frCambioEstado.Visible = True


            LoadPaymentHistory()
            ' When _editMode hides txtPago, Focus has no effect, because a hidden control cannot
            ' take focus.
            txtPago.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds gridImpuesto from the Gastos_Detalles rows of _currentExpenseId. The grid stays
    ''' hidden when there are none. The BaseIRPF column starts hidden and appears once any row has
    ''' BaseIRPF above zero.
    ''' </summary>
    Sub CargarGridDetalles()
        gridImpuesto.Visible = False
        If gridImpuesto.Rows.Count > 0 Then gridImpuesto.Rows.Clear()
        gridImpuesto.Columns("BaseIRPF").Visible = False
        Dim Cadena1 As String = "Select * from Gastos_Detalles where IdGasto  =" & _currentExpenseId

        Dim dtr As DataTableReader = _database.ConsultaBD_DataTableReader(Cadena1)
        Dim NumRegistro As Integer
        Do While dtr.Read
            NumRegistro = gridImpuesto.Rows.Add
            Dim fila As DataGridViewRow = gridImpuesto.Rows(NumRegistro)

            fila.Cells("TipoImpuesto").Value = IIf(IsDBNull(dtr.Item("TipoImpuesto")), "", dtr.Item("TipoImpuesto"))

            fila.Cells("PBase").Value = IIf(IsDBNull(dtr.Item("PBase")), "", dtr.Item("PBase"))

            ' A DBNull numeric field counts as 0. For example, BaseIvaIncluido 121 and ImporteIva
            ' 21 give Base 100. BaseIva also subtracts BaseIRPF, so with BaseIRPF 40 it is 60.
            fila.Cells("Base").Value = IIf(IsDBNull(dtr.Item("BaseIvaIncluido")), 0, dtr.Item("BaseIvaIncluido")) - IIf(IsDBNull(dtr.Item("ImporteIva")), 0, dtr.Item("ImporteIva"))
            fila.Cells("BaseIva").Value = IIf(IsDBNull(dtr.Item("BaseIvaIncluido")), 0, dtr.Item("BaseIvaIncluido")) - IIf(IsDBNull(dtr.Item("ImporteIva")), 0, dtr.Item("ImporteIva")) - IIf(IsDBNull(dtr.Item("BaseIRPF")), 0, dtr.Item("BaseIRPF"))
            fila.Cells("IRPF").Value = IIf(IsDBNull(dtr.Item("PIRPF")), 0, dtr.Item("PIRPF"))
            fila.Cells("TotalIva").Value = IIf(IsDBNull(dtr.Item("ImporteIva")), 0, dtr.Item("ImporteIva"))
            fila.Cells("BaseIvaIncluido").Value = IIf(IsDBNull(dtr.Item("BaseIvaIncluido")), 0, dtr.Item("BaseIvaIncluido"))
            ' A DBNull Credito is shown as 1, not 0.
            fila.Cells("Credito").Value = IIf(IsDBNull(dtr.Item("Credito")), 1, dtr.Item("Credito"))

            fila.Cells("TotalIrpf").Value = IIf(IsDBNull(dtr.Item("ImporteIrpf")), 0, dtr.Item("ImporteIrpf"))
            fila.Cells("BaseIRPF").Value = IIf(IsDBNull(dtr.Item("BaseIRPF")), 0, dtr.Item("BaseIRPF"))

            If fila.Cells("BaseIRPF").Value > 0 Then gridImpuesto.Columns("BaseIRPF").Visible = True
            fila = Nothing
        Loop

        dtr.Close()

        ' In either mode, the label takes the first row's ImportePagado cell.
        If gridImpuesto.Rows.Count > 0 Then
            gridImpuesto.Visible = True

            If _editMode Then
                lblPendientePago.Text = gridImpuesto.Rows(0).Cells("ImportePagado").Value
            Else
                lblPendientePago.Text = gridImpuesto.Rows(0).Cells("ImportePagado").Value
            End If
        End If

    End Sub
    ''' <summary>
    ''' Swaps the data panel for the movements panel before loading it.
    ''' </summary>
    Private Sub cmdVerMovimientos_Click(sender As Object, e As EventArgs) Handles cmdVerMovimientos.Click
        frDatos.Visible = False
        frMovimientos.Visible = True


        Cargarmovimientoscuentas()
    End Sub
    ''' <summary>
    ''' Titles the panel with the number in lblNumero, then reloads gridPagos for the current
    ''' expense.
    ''' </summary>
    Private Sub Cargarmovimientoscuentas()
        Label31.Text = "Movimiento de la cuenta Nº" & lblNumero.Text


        LoadExpenseRows(_database, _currentExpenseId, gridPagos)

        frMovimientos.Visible = True
    End Sub


End Class
