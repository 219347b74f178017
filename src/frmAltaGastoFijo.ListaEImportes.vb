' Fills the fixed-expense form's frequency combo, loads rows from the gastos_fijos table into the
' grid, and deletes a row after the user confirms in a panel. Clicking the delete column stores
' that row's ID in _expenseToDeleteId and shows the panel. Confirming deletes by that ID and
' reloads the grid. The net, gross and tax-rate boxes recalculate one another on TextChanged. They
' share the _recalculating flag so that a handler writing into another box does not start that
' box's own handler.
Partial Public Class frmAltaGastoFijo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an in-memory table so the combo shows the text while SelectedValue gives the numeric
    ''' id; id 0 with empty text is the blank choice.
    ''' </summary>
    Private Sub LoadFrequencies()
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("id")
        dt.Columns.Add("valor")
        dt.Rows.Add(New Object() {0, ""})
        dt.Rows.Add(New Object() {1, "Diario"})
        dt.Rows.Add(New Object() {2, "Semanal"})
        dt.Rows.Add(New Object() {3, "Quincenal"})
        dt.Rows.Add(New Object() {4, "Mensual"})
        dt.Rows.Add(New Object() {5, "2 Meses"})
        dt.Rows.Add(New Object() {6, "Trimestral"})
        dt.Rows.Add(New Object() {7, "Semestral"})
        dt.Rows.Add(New Object() {8, "Anual"})
        cbFrecuencia.DataSource = dt
        cbFrecuencia.DisplayMember = "valor"
        cbFrecuencia.ValueMember = "id"
    End Sub
    Private Sub LoadExpenses()
        ' The aliases become the grid's column names, and OnGridCellClick reads cells by the
        ' CONCEPTO and ID aliases, so renaming them breaks the delete path.
        Dim sql As String = "select id as [ID], nombre as [CONCEPTO], cantidad as [BRUTO], cantidad_sin_impuestos as NETO, impuesto as [%IMPUESTO] from gastos_fijos order by id"
        gridGastos.DataSource = _connection.ConsultaBD_DataTable(sql)

    End Sub
    Private Sub OnGridCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridGastos.CellClick
        ' RowIndex -1 is the header row, and clicks in column 0 are ignored as well.
        If e.RowIndex > -1 And e.ColumnIndex > 0 Then
            If e.ColumnIndex() = Eliminar.Index Then
                lblConcepto.Text = gridGastos.Rows(e.RowIndex).Cells("CONCEPTO").Value
                ' The ID is held until cmdEliminar is clicked; cancelling only hides the panel and
                ' leaves the stored value in place.
                _expenseToDeleteId = gridGastos.Rows(e.RowIndex).Cells("ID").Value
                frEliminarGasto.Visible = True
            End If
        End If
    End Sub

    Private Sub HideDeletePanel(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        frEliminarGasto.Visible = False
    End Sub

    Private Sub DeleteExpense(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ' The grid is reloaded after the delete so it matches the table, and then the panel is
        ' hidden.
        _connection.Delete_BD_Local("gastos_fijos", "id=" & _expenseToDeleteId)
        LoadExpenses()
        frEliminarGasto.Visible = False
    End Sub

    Private Sub HandleNoOp(sender As Object, e As EventArgs) Handles txtConcepto.TextChanged

    End Sub
    Private Sub RecalculateTaxFromNet(sender As Object, e As EventArgs) Handles txtNeto.TextChanged
        ' Writing txtImporte or txtNeto below raises their TextChanged handlers, and this flag
        ' makes them return at once instead of recalculating back and forth.
        If _recalculating = False Then
            _recalculating = True
            Dim netoSinImpuestos As Double = 0
            Dim tipoImpuesto As Double = 0
            Dim finalGasto As Double = 0
            Dim valorImpuesto As Double = 0
            If txtNeto.Text.Length > 0 Then
                If txtTipoImpuesto.Text.Length > 0 Then
                    netoSinImpuestos = CDbl(txtNeto.Text)
                    tipoImpuesto = CDbl(txtTipoImpuesto.Text)
                    ' Tax is the rounded share of the net: a net of 100 at 21 gives 21.00 tax and
                    ' a gross of 121.00. ToEven rounding sends an exact midpoint to the even cent.
                    valorImpuesto = Math.Round(netoSinImpuestos * (tipoImpuesto / 100), 2, MidpointRounding.ToEven)
                    finalGasto = netoSinImpuestos + valorImpuesto
                End If
            End If
            ' If either box is empty, both outputs show 0.00, so clearing the net also zeroes the
            ' gross.
            Me.lblValorImpuesto.Text = FormatNumber(valorImpuesto, 2, TriState.True, TriState.False, TriState.True)

            txtImporte.Text = FormatNumber(finalGasto, 2, TriState.True, TriState.False, TriState.True)
            _recalculating = False
        End If
    End Sub

    Private Sub RecalculateNetFromGross(sender As Object, e As EventArgs) Handles txtImporte.TextChanged
        If _recalculating = False Then
            _recalculating = True
            Dim netoSinImpuestos As Double = 0
            Dim tipoImpuesto As Double = 0
            Dim finalGasto As Double = 0
            Dim valorImpuesto As Double = 0
            If txtImporte.Text.Length > 0 Then
                If txtTipoImpuesto.Text.Length > 0 Then
                    finalGasto = CDbl(txtImporte.Text)
                    tipoImpuesto = CDbl(txtTipoImpuesto.Text)
                    ' Extracts the tax contained in the gross: 121 at 21 gives 121 / 1.21 = 100,
                    ' times 0.21 = 21.00, which leaves a net of 100.00. The net is the gross minus
                    ' the rounded tax, so net plus tax equals the gross.
                    valorImpuesto = Math.Round(finalGasto / (1 + tipoImpuesto / 100) * (tipoImpuesto / 100), 2, MidpointRounding.ToEven)
                    netoSinImpuestos = finalGasto - valorImpuesto
                End If
                ' The net is written only when the gross has text; an empty gross leaves the net
                ' untouched but still resets the tax label.
                txtNeto.Text = FormatNumber(netoSinImpuestos, 2, TriState.True, TriState.False, TriState.True)
            End If

            Me.lblValorImpuesto.Text = FormatNumber(valorImpuesto, 2, TriState.True, TriState.False, TriState.True)
            _recalculating = False
        End If
    End Sub

    Private Sub RecalculateTotals(sender As Object, e As EventArgs) Handles txtTipoImpuesto.TextChanged
        If _recalculating = False Then
            _recalculating = True
            Dim netoSinImpuestos As Double = 0
            Dim tipoImpuesto As Double = 0
            Dim finalGasto As Double = 0
            Dim valorImpuesto As Double = 0
            ' A net value takes priority: a rate change keeps the net and recomputes the gross,
            ' and only with an empty net does it derive the net from the gross.
            If txtNeto.Text.Length > 0 Then
                If txtTipoImpuesto.Text.Length > 0 Then
                    netoSinImpuestos = CDbl(txtNeto.Text)
                    tipoImpuesto = CDbl(txtTipoImpuesto.Text)
                    valorImpuesto = Math.Round(netoSinImpuestos * (tipoImpuesto / 100), 2, MidpointRounding.ToEven)
                    finalGasto = netoSinImpuestos + valorImpuesto
                End If
                txtImporte.Text = FormatNumber(finalGasto, 2, TriState.True, TriState.False, TriState.True)
            ElseIf txtImporte.Text.Length > 0 Then
                If txtTipoImpuesto.Text.Length > 0 Then
                    finalGasto = CDbl(txtImporte.Text)
                    tipoImpuesto = CDbl(txtTipoImpuesto.Text)
                    valorImpuesto = Math.Round(finalGasto / (1 + tipoImpuesto / 100) * (tipoImpuesto / 100), 2, MidpointRounding.ToEven)
                    netoSinImpuestos = finalGasto - valorImpuesto
                End If
                txtNeto.Text = FormatNumber(netoSinImpuestos, 2, TriState.True, TriState.False, TriState.True)
            End If
            Me.lblValorImpuesto.Text = FormatNumber(valorImpuesto, 2, TriState.True, TriState.False, TriState.True)
            _recalculating = False
        End If
    End Sub

    Private Sub OnNumericKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNeto.KeyPress, txtImporte.KeyPress, txtTipoImpuesto.KeyPress
        Dim comprobar As New Comprobaciones.Comprobaciones
        ' Each key typed in the three amount boxes goes through textoNumerico together with the
        ' sending box and 2, and the returned character replaces the typed one.
        e.KeyChar = comprobar.textoNumerico(e.KeyChar, sender, 2)
    End Sub

    Private Sub OpenLink(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        System.Diagnostics.Process.Start("https://youtu.be/IrVVy1IFmWo")
    End Sub

    Private Sub OnSearchTextChanged(sender As Object, e As EventArgs) Handles txtBuscaNombre.TextChanged
        ' Every change to the search text reloads the touch-panel supplier list with the current
        ' text.
        CargarProveedoresPanelTactil(txtBuscaNombre.Text)
    End Sub
End Class
