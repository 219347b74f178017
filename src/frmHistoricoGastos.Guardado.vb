' Saves edits to one expense, identified by _currentExpenseId, from the edit controls.
' SaveExpenseTaxes splits the entered gross amount into base and tax using the rate from
' ObtenertipoimpuestoGasto or from the selected tax row. It copies any chosen invoice into the
' Facturas folder and writes tblImpuestosGasto and tblgastos through _database. The remaining
' handlers colour the edit controls on focus, delete a confirmed payment and reload both
' histories, and show or hide paid or pending rows in gridGastos by their back colour before
' recalculating totals.
Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stored rate is only a starting value. When gridImpuesto has rows, the current row's
    ''' porcentaje replaces it.
    ''' </summary>
    Private Sub SaveExpenseTaxes()
        Dim porcentaje As Double = ObtenertipoimpuestoGasto(_currentExpenseId)

        Dim base As Double = 0
        Dim impuesto As Double = 0

        If gridImpuesto.Rows.Count > 0 Then
            porcentaje = gridImpuesto.CurrentRow.Cells("porcentaje").Value
        End If

        If porcentaje > 0 Then
            ' Worked example: an amount of 107 at 7 gives base 107 / 1.07 = 100 and tax 7. When
            ' the rate is not positive, base and tax both stay 0.
            base = txtImporteMod.Text / (1 + (porcentaje / 100))
            impuesto = txtImporteMod.Text - base
        End If

        ' Any file with the same name is deleted first, because File.Copy without an overwrite
        ' flag throws when the destination already exists.
        If _attachmentFileName.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath + "/Facturas/" + (_attachmentFileName)) Then
                ' Si existe se borra el fichero
                System.IO.File.Delete(Application.StartupPath + "/Facturas/" + (_attachmentFileName))
            End If
            System.IO.File.Copy(_attachmentSourcePath, Application.StartupPath + "/Facturas/" + _attachmentFileName)
        End If


        If gridImpuesto.Rows.Count > 0 Then
            If porcentaje > 0 Then
                base = txtImporteMod.Text / (1 + (porcentaje / 100))
                impuesto = txtImporteMod.Text - base
            End If
            ' Only the current row receives the new split and the full entered amount. Other rows
            ' keep the values already in their cells.
            gridImpuesto.CurrentRow.Cells("base2").Value = base
            gridImpuesto.CurrentRow.Cells("impuesto").Value = impuesto
            gridImpuesto.CurrentRow.Cells("importetipo2").Value = CDbl(txtImporteMod.Text)

            Dim importe As Double = 0.0
            Dim basimp As Double = 0.0
            Dim sql As String = ""
            ' Each grid row updates its own tblImpuestosGasto record, matched by idgasto and
            ' idimpuesto. Meanwhile importe and basimp sum all rows into totals for the parent
            ' expense. For example, rows of 107 and 55 give an importe of 162.
            For Each rows As DataGridViewRow In gridImpuesto.Rows
                With rows
                    importe += .Cells("importetipo2").Value
                    basimp += .Cells("base2").Value
                    sql = "idgasto = '" & _currentExpenseId & "', "
                    sql &= "concepto = '" & txtConceptoMod.Text.Replace("'", "''") & "', "
                    sql &= "importe = '" & .Cells("importetipo2").Value & "', "
                    sql &= "ibase = '" & .Cells("base2").Value & "', "
                    sql &= "porcentaje = '" & .Cells("porcentaje").Value & "', "
                    sql &= "fecha = '" & dtpFechaGasto.Value & "', "
                End With
                _database.Update_BD_Local("tblImpuestosGasto", sql, "idgasto = " & _currentExpenseId & " AND idimpuesto = " & rows.Cells("idimpuesto").Value)
            Next
            Dim idproveedor As Integer = 0
            ' idproveedor stays 0 when no provider is selected.
            If Not IsNothing(cbProveedoresMod.SelectedValue) = True Then idproveedor = cbProveedoresMod.SelectedValue
            Dim sql1 As String = ""
            sql1 &= "idgasto = '" & _currentExpenseId & "', "
            sql1 &= "idproveedor = '" & idproveedor & "', "
            sql1 &= "concepto = '" & txtConceptoMod.Text.Replace("'", "''") & "', "
            sql1 &= "importe = '" & importe & "', "
            sql1 &= "fecha = '" & dtpFechaGasto.Value & "', "
            sql1 &= "fechapago = '" & dtpFechaPago.Value & "', "
            sql1 &= "ibase = '" & basimp & "', "
            ' factura is written only when a new attachment was chosen, so an earlier invoice
            ' reference is otherwise left unchanged.
            If _attachmentFileName.Length > 0 Then
                sql1 &= "factura = '" & _attachmentFileName.Replace("'", "''") & "', "
            End If

            ' The second update repeats the summed amount only on tblgastos rows for this expense
            ' whose idpago is 0.
            _database.Update_BD_Local("tblgastos", sql1, "idgasto = " & _currentExpenseId)
            _database.Update_BD_Local("tblgastos", "importe = '" & importe & "', ", "idgasto = " & _currentExpenseId & " AND idpago = 0")
        Else
            ' With no tax rows, the entered text is stored directly as importe. ibase gets the
            ' base computed above, which is 0 when the rate was not positive.
            Dim sql As String = ""
            sql &= "idgasto = '" & _currentExpenseId & "', "
            sql &= "idproveedor = '" & cbProveedoresMod.SelectedValue & "', "
            sql &= "concepto = '" & txtConceptoMod.Text.Replace("'", "''") & "', "
            sql &= "importe = '" & txtImporteMod.Text.Replace("'", "''") & "', "
            sql &= "fecha = '" & dtpFechaGasto.Value & "', "
            sql &= "fechapago = '" & dtpFechaPago.Value & "', "
            sql &= "ibase = '" & base & "', "
            If _attachmentFileName.Length > 0 Then
                sql &= "factura = '" & _attachmentFileName.Replace("'", "''") & "', "
            End If

            _database.Update_BD_Local("tblgastos", sql, "idgasto = " & _currentExpenseId)
            _database.Update_BD_Local("tblgastos", "importe = '" & txtImporteMod.Text.Replace("'", "''") & "', ", "idgasto = " & _currentExpenseId & " AND idpago = 0")
        End If

        ' Clearing the attachment state prevents a later save from copying the same file again or
        ' rewriting factura.
        _attachmentFileName = ""
        _attachmentSourcePath = ""

    End Sub
    ''' <summary>
    ''' Reads the porcentaje of the first tblImpuestosGasto row returned for the expense. The result
    ''' is 7 when no row exists or the value is null.
    ''' </summary>
    Public Function ObtenertipoimpuestoGasto(numgasto As Long) As Double
        Dim resultado As Double = 7.0
        Dim sql As String
        sql = "SELECT porcentaje FROM tblImpuestosGasto WHERE idgasto = " & numgasto

        Dim datareader As DataTableReader
        datareader = _database.ConsultaBD_DataTableReader(sql)
        If datareader.Read Then
            resultado = IIf(IsDBNull(datareader.Item("porcentaje")), 7, datareader.Item("porcentaje"))
        End If
        datareader.Close()

        Return resultado
    End Function

    ''' <summary>
    ''' sender is used late-bound, so these handlers rely on the control exposing BackColor and,
    ''' here, SelectAll.
    ''' </summary>
    Private Sub HighlightOnEnter(sender As Object, e As EventArgs) Handles txtImporteMod.GotFocus, txtConceptoMod.GotFocus
        sender.BackColor = Color.Yellow
        sender.SelectAll()
    End Sub
    Private Sub ClearHighlightOnLeave(sender As Object, e As EventArgs) Handles txtImporteMod.LostFocus, txtConceptoMod.LostFocus, cbProveedoresMod.LostFocus
        sender.BackColor = Color.White
    End Sub

    Private Sub HighlightOnGotFocus(sender As Object, e As EventArgs) Handles cbProveedoresMod.GotFocus
        sender.BackColor = Color.Yellow
    End Sub

    Private Sub DeletePaymentOnConfirm(sender As Object, e As DataGridViewCellEventArgs) Handles gridHistPagos.CellClick
        ' Only clicks on a row of the "borrar" column act. "No" and "Cancel" both leave the payment in
        ' place.
        If e.ColumnIndex = gridHistPagos.Columns("borrar").Index AndAlso e.RowIndex > FILA_CABECERA Then
            ' The prompt shows the hidden identifier, but the delete below uses the row's idpago
            ' cell.
            Dim result As MsgBoxResult = MsgBox("¿ Está usted seguro de que desea eliminar el pago " & gridHistPagos.Rows(e.RowIndex).Cells("identificador_oculto").Value & "?", vbYesNoCancel, "Borrar Pago")

            If result = MsgBoxResult.Yes Then
                Dim idpago As Long
                idpago = gridHistPagos.Rows(e.RowIndex).Cells("idpago").Value
                ' Only the grgastoscargos link for this expense and payment is removed. Both grids
                ' are then reloaded, the expense list with the saved _searchCriteria, so balances
                ' and colours reflect the deletion.
                _database.Delete_BD_Local("grgastoscargos", "idgasto = " & _currentExpenseId & " AND idpago = " & idpago)

                LoadHistorialPagos()
                LoadHistorial(_searchCriteria)


            End If


        End If
    End Sub

    ''' <summary>
    ''' The URL is handed to the default handler, and which of the two is opened depends on
    ''' _applyPaymentFilter.
    ''' </summary>
    Private Sub OpenVideo(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        If _applyPaymentFilter = True Then
            System.Diagnostics.Process.Start("https://www.youtube.com/watch?v=f_W9G4zKCgo")
        Else
            System.Diagnostics.Process.Start("https://www.youtube.com/watch?v=IF0SWsxgoCI")
        End If
    End Sub

    ''' <summary>
    ''' Paid rows are recognised only by having Panel9's back colour. CurrentCell is cleared first
    ''' because a DataGridView throws when hiding the row that holds the current cell.
    ''' </summary>
    Private Sub FilterPaidRows(sender As Object, e As EventArgs) Handles chkPagados.CheckedChanged
        For Each row As DataGridViewRow In gridGastos.Rows
            If row.DefaultCellStyle.BackColor = Panel9.BackColor Then
                gridGastos.CurrentCell = Nothing
                LiberarPosicion(row)
                row.Visible = chkPagados.Checked

            End If
        Next
        ' Totals are recomputed after the visibility change, once all matching rows have been
        ' processed.
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' The same approach as the paid filter applies here, with pending rows identified by Panel10's
    ''' back colour.
    ''' </summary>
    Private Sub FilterPendingRows(sender As Object, e As EventArgs) Handles chkPendiente.CheckedChanged
        For Each row As DataGridViewRow In gridGastos.Rows
            If row.DefaultCellStyle.BackColor = Panel10.BackColor Then
                gridGastos.CurrentCell = Nothing
                LiberarPosicion(row)
                row.Visible = chkPendiente.Checked
            End If
        Next
        UpdateTotals()

    End Sub
End Class
