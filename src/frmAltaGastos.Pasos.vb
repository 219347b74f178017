' Drives a three-panel wizard for entering expense lines: panel one picks the type, panel two
' takes one document's amounts, and panel three follows once at least one line is in the tax grid.
' RecalculateAmounts keeps net, tax rate, tax value and total consistent, working from the net
' when it is numeric and otherwise backing the net out of the total. The _recalculating flag is
' the state shared with ApplySurcharge, which adds the surcharge amount onto the total. Each
' panel's VisibleChanged handler sets the Previous, Next and Save buttons, so navigation only has
' to toggle panel visibility.
Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    '@@@@@@@@@@
    '@ EVENTOS @
    '@@@@@@@@@@@

    Private Sub RecalculateAmounts(sender As Object, e As EventArgs) Handles txtTipoImpuesto.TextChanged, txtNeto.TextChanged
        ' _recalculating guards against re-entry: writing txtImporte, txtNeto or the surcharge box below
        ' raises their own TextChanged, and any handler that checks the flag skips while it is
        ' True.
        If _recalculating = False Then
            _recalculating = True

            Dim neto As Double = 0
            Dim importe As Double = 0
            Dim iva As Double = 0
            Dim valImpuesto As Double = 0

            If IsNumeric(txtNeto.Text) Then
                ' Implicit conversion uses the current culture; text that is not a number counts
                ' as empty.
                neto = txtNeto.Text
                If IsNumeric(txtTipoImpuesto.Text) Then
                    iva = txtTipoImpuesto.Text
                    ' Forward case: net 100 at rate 21 gives tax 21.00 and total 121.00.
                    valImpuesto = Math.Round(neto * (iva / 100), 2, MidpointRounding.AwayFromZero)
                End If
                ' With the rate empty the tax is 0, so the total is the net.
                importe = neto + valImpuesto
                txtImporte.Text = FormatNumber(importe, 2, TriState.False, TriState.False, TriState.False)
            ElseIf IsNumeric(txtImporte.Text) Then
                importe = txtImporte.Text
                If IsNumeric(txtTipoImpuesto.Text) Then
                    iva = txtTipoImpuesto.Text
                    ' Reverse case: total 121 at rate 21 gives 121 / 1.21 = 100, times 0.21 =
                    ' 21.00 tax, so the net is 100.00.
                    valImpuesto = Math.Round((importe / (1 + (iva / 100))) * (iva / 100), 2, MidpointRounding.AwayFromZero)
                End If
                neto = importe - valImpuesto
                txtNeto.Text = FormatNumber(neto, 2, TriState.False, TriState.False, TriState.False)
            End If

            ' Any recalculation discards the surcharge rate and its label, so the surcharge has to
            ' be entered after the amounts.
            If txtTipoRecargoEquiv.Text.Length > 0 Then
                txtTipoRecargoEquiv.Text = ""
                lblRecargoEquivalencia.Text = ""
            End If

            lblValorImpuesto.Text = FormatNumber(valImpuesto, 2, TriState.False, TriState.False, TriState.False)
            _recalculating = False
        End If
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        Process.Start("www.youtube.com/user/exampleChannel")
    End Sub

    Private Sub OnSearchTextChanged(sender As Object, e As EventArgs) Handles txtBuscaNombre.TextChanged
        LoadProveedores(txtBuscaNombre.Text)
    End Sub

    ''' <summary>
    ''' From panel one this only switches panels. From panel two it first tries to add the current
    ''' line, and then moves on whenever the grid holds any row, even if that attempt failed.
    ''' </summary>
    Private Sub OnNextPanelClick(sender As Object, e As EventArgs) Handles cmdSiguiente.Click

        If FirstPanel.Visible Then
            OcultarPaneles()
            SecondPanel.Visible = True
            DocumentNumberBox.Focus()
        Else
            If SecondPanel.Visible Then
                ValidateAndAddDetail(btnGuardarDetalle, Nothing)
                If gridImpuesto.Rows.Count > 0 Then
                    OcultarPaneles()
                    frTres.Visible = True
                End If
            End If
        End If
    End Sub

    Sub OcultarPaneles()
        FirstPanel.Visible = False
        SecondPanel.Visible = False
        frTres.Visible = False
    End Sub

    Private Sub ShowFirstPanel(sender As Object, e As EventArgs)
        OcultarPaneles()
        FirstPanel.Visible = True
    End Sub

    Private Sub ShowThirdPanel(sender As Object, e As EventArgs)
        OcultarPaneles()
        frTres.Visible = True
    End Sub

    ''' <summary>
    ''' From panel two or one this returns to panel one only when _isInvoice is False.
    ''' </summary>
    Private Sub OnPreviousPanelClick(sender As Object, e As EventArgs) Handles cmdAnterior.Click
        If frTres.Visible Then
            OcultarPaneles()
            SecondPanel.Visible = True
            DocumentNumberBox.Focus()
        Else
            If _isInvoice = False Then
                OcultarPaneles()
                FirstPanel.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers acts only when its panel becomes visible. Hiding a panel leaves the
    ''' buttons as the next shown panel sets them.
    ''' </summary>
    Private Sub UpdateButtonsForPanelOne(sender As Object, e As EventArgs) Handles FirstPanel.VisibleChanged
        If FirstPanel.Visible Then
            cmdAnterior.Visible = False
            cmdGuardar.Visible = False
            cmdSiguiente.Visible = True
        End If
    End Sub

    Private Sub UpdateButtonsForPanelTwo(sender As Object, e As EventArgs) Handles SecondPanel.VisibleChanged
        If SecondPanel.Visible Then

            cmdSiguiente.Visible = True
            If _isInvoice = False Then
                cmdAnterior.Visible = True
            Else
                cmdAnterior.Visible = False
            End If
            cmdGuardar.Visible = False
        End If
    End Sub

    Private Sub UpdateButtonsForPanelThree(sender As Object, e As EventArgs) Handles frTres.VisibleChanged
        If frTres.Visible Then
            cmdGuardar.Visible = True
            cmdAnterior.Visible = True
            cmdSiguiente.Visible = True
        End If
    End Sub

    Private Sub UpdateNotesCounter(sender As Object, e As EventArgs) Handles txtObs.TextChanged
        ' Shows the length against 500. Nothing in this method stops longer text.
        Label31.Text = txtObs.Text.Length & "/500"
    End Sub

    Private Sub HighlightSender(sender As Object, e As EventArgs) Handles txtObs.GotFocus
        ' sender is late-bound, so BackColor is resolved at run time on whatever control raised
        ' the event.
        sender.BackColor = Color.Yellow
    End Sub

    Private Sub ClearHighlight(sender As Object, e As EventArgs) Handles txtObs.LostFocus
        sender.BackColor = Color.White
    End Sub

    Private Sub ValidateAndAddDetail(sender As Object, e As EventArgs) Handles btnGuardarDetalle.Click
        ' The And operator evaluates every test. All five boxes must be non-empty, including the
        ' surcharge rate that RecalculateAmounts clears.
        If cbConceptos.Text.Length > 0 And DocumentNumberBox.Text.Length > 0 And txtImporte.Text.Length > 0 _
            And txtTipoImpuesto.Text.Length > 0 And txtTipoRecargoEquiv.Text.Length > 0 Then
            ' The text is converted to a number for the comparison, so a total of 0,00 is
            ' rejected.
            If txtImporte.Text > 0 Then
                añadirDetalleGrid()
            Else
                ' Messages appear only while the grid is empty. Once rows exist, a failed add from
                ' Next passes silently and the wizard still advances.
                If gridImpuesto.RowCount = 0 Then
                    MsgBox("Problemas con el importe.", MsgBoxStyle.OkOnly)
                End If
            End If
        Else
            If gridImpuesto.RowCount = 0 Then
                MsgBox("¿Completa todos los datos?", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Sub añadirDetalleGrid()

        ' Rows.Add returns the index of the new row, which the With block then fills.
        Dim fila As Integer = gridImpuesto.Rows.Add()
        With gridImpuesto.Rows(fila)
            .Cells("clmConcepto").Value = cbConceptos.Text
            .Cells("clmNumDoc").Value = DocumentNumberBox.Text
            ' The date is stored as text in _dateFormat, not as a date value.
            .Cells("clmFecha").Value = dtpFecha.Value.ToString(_dateFormat)
            ' CDbl converts using the current culture and fails on empty text, so every one of
            ' these boxes and labels must hold a number here.
            .Cells("clmNeto").Value = CDbl(txtNeto.Text)
            .Cells("clmIva").Value = CDbl(txtTipoImpuesto.Text)
            .Cells("clmValorIva").Value = CDbl(lblValorImpuesto.Text)
            .Cells("clmTotal").Value = CDbl(txtImporte.Text)
            .Cells("clmValorRecargoEquiv").Value = CDbl(lblRecargoEquivalencia.Text)
            .Cells("clmRecargoEquiv").Value = CDbl(txtTipoRecargoEquiv.Text)
        End With

        'LIMPIAR CAMPOS
        lblRecargoEquivalencia.Text = ""
        ' The surcharge is cleared before the rate, so the recalculation triggered next has no
        ' surcharge text to reset.
        txtTipoRecargoEquiv.Text = ""
        lblValorImpuesto.Text = ""
        ' Clearing the rate reruns RecalculateAmounts, which writes the net into the total and 0.00
        ' into the tax label. Total and then net are cleared after it, so net's own recalculation
        ' finds no total and both end up empty.
        txtTipoImpuesto.Text = ""
        txtImporte.Text = ""
        txtNeto.Text = ""


    End Sub

    Private Sub OnTaxGridCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridImpuesto.CellClick

        ' A row index of -1 is the header row, which is never deleted.
        If (e.RowIndex > -1) Then
            ' Only a click in the delete column removes the row.
            If e.ColumnIndex = gridImpuesto.Columns("clmBorrarImpuesto").Index Then
                'Metodo para borrar fila
                gridImpuesto.Rows.RemoveAt(e.RowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the labor path, this one leaves _isInvoice, _supplierId and SecondPanel as they were.
    ''' </summary>
    Private Sub OnFiscalExpenseClick(sender As Object, e As EventArgs) Handles cmdGastoFiscal.Click
        cmdSiguiente.Visible = True
        cmdNuevoGasto.Visible = True
        frTipoGasto.Visible = True
        FirstPanel.Visible = True
    End Sub

    Private Sub OnLaborExpenseClick(sender As Object, e As EventArgs) Handles cmdGastoLaboral.Click
        cmdSiguiente.Visible = True
        cmdNuevoGasto.Visible = True
        frTipoGasto.Visible = True
        SecondPanel.Visible = False
        ' Resetting _isInvoice to False re-enables returning to panel one from panel two.
        _isInvoice = False
        optFactura.Checked = True
        ' A zero supplier id means no supplier is chosen for a labor expense.
        _supplierId = 0
        FirstPanel.Visible = True
        cmdAnterior.Visible = False
        DocumentNumberBox.Focus()
    End Sub

    ''' <summary>
    ''' Skips while a recalculation is running, so the total it writes is not added onto again.
    ''' </summary>
    Private Sub ApplySurcharge(sender As Object, e As EventArgs)
        If _recalculating = False Then
            Dim ok As Boolean

            ok = True
            ' A lone comma is the start of a decimal still being typed, so it is ignored until
            ' more digits follow.
            If txtTipoRecargoEquiv.Text.Length = 1 Then
                If InStr(txtTipoRecargoEquiv.Text, ",") > 0 Then
                    ok = False
                End If
            End If

            If ok Then
                _recalculating = True
                Dim importe1 As Double = 0
                Dim recargoEquiv1 As Double = 0
                If txtTipoRecargoEquiv.Text.Length > 0 Then
                    recargoEquiv1 = txtTipoRecargoEquiv.Text
                    If txtImporte.Text.Length > 0 Then
                        importe1 = txtImporte.Text
                    End If
                    ' Adds the surcharge amount to the current total, for example 121.00 plus 5.2
                    ' gives 126.20. Each accepted run adds the box's full value onto whatever
                    ' total is already there.
                    importe1 = importe1 + recargoEquiv1
                    ' txtImporte is not in RecalculateAmounts' Handles list, so this write does
                    ' not recompute the net.
                    txtImporte.Text = FormatNumber(importe1, 2, TriState.False, TriState.False, TriState.False)
                End If
                _recalculating = False
            End If
        End If
    End Sub

End Class
