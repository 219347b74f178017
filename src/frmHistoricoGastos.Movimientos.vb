Imports EmbeddedResources

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    Public Sub CargarGridDetalles()

        ' The grid's visibility here and again below comes from flags read from the embedded data;
        ' the second assignment only runs when the loaded row count passes the threshold checked
        ' after the read loop.
        gridImpuesto.Visible = EmbeddedDataReader.ReadInt32(26596) <> 0

        ' Existing rows are cleared first, so each call rebuilds the grid from the database
        ' instead of appending to what a previous expense left behind.
        If gridImpuesto.Rows.Count > EmbeddedDataReader.ReadInt32(26600) Then gridImpuesto.Rows.Clear()

        ' The query is keyed on _currentExpenseId, so GridGastosCellClick must have set it to the
        ' selected expense before this runs.
        Dim cadSQL As String = StringTable.GetString(25961) & _currentExpenseId
        Dim tr As DataTableReader = _database.ConsultaBD_DataTableReader(cadSQL)
        ' One grid row is added per reader row; DBNull fields become an empty string for text
        ' cells or an embedded default for numeric cells, so no conversion fails on a null.
        While tr.Read

            Dim item As Integer = gridImpuesto.Rows.Add()

            With gridImpuesto.Rows(item)
                .Cells(StringTable.GetString(9370)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(9370))), "", tr.Item(StringTable.GetString(9370)))
                ' This column is filled from a different source field than its own name, unlike
                ' the cell above.
                .Cells(StringTable.GetString(8633)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(26058))), "", tr.Item(StringTable.GetString(26058)))
                ' This cell takes the same source field as the first cell of the row, so the two
                ' always hold the same value.
                .Cells(StringTable.GetString(8671)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(9370))), "", tr.Item(StringTable.GetString(9370)))
                ' This cell is derived as one source field minus another, with each side defaulted
                ' separately when null; the two fields are the ones copied unchanged into the
                ' cells two and three lines below.
                .Cells(StringTable.GetString(8713)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(26097))), EmbeddedDataReader.ReadInt32(26604), tr.Item(StringTable.GetString(26097))) - IIf(IsDBNull(tr.Item(StringTable.GetString(26120))), EmbeddedDataReader.ReadInt32(26608), tr.Item(StringTable.GetString(26120)))
                .Cells(StringTable.GetString(8753)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(26178))), EmbeddedDataReader.ReadInt32(26612), tr.Item(StringTable.GetString(26178)))
                .Cells(StringTable.GetString(8790)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(26120))), EmbeddedDataReader.ReadInt32(26616), tr.Item(StringTable.GetString(26120)))
                .Cells(StringTable.GetString(8891)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(26097))), EmbeddedDataReader.ReadInt32(26620), tr.Item(StringTable.GetString(26097)))
                .Cells(StringTable.GetString(17016)).Value = IIf(IsDBNull(tr.Item(StringTable.GetString(17016))), EmbeddedDataReader.ReadInt32(26624), tr.Item(StringTable.GetString(17016)))
            End With
        End While
        ' The reader is closed only after the last row has been copied, because the grid cells are
        ' filled straight from it.
        tr.Close()

        If gridImpuesto.Rows.Count > EmbeddedDataReader.ReadInt32(26628) Then
            gridImpuesto.Visible = EmbeddedDataReader.ReadInt32(26632) <> 0
            Dim pendiente As Double = EmbeddedDataReader.ReadDouble(26636)
            ' The pending balance comes from GetBalance for the expense id held in the selected
            ' gridGastos row, rounded to _decimalDigits with a rounding mode read from embedded
            ' data; _currentRow must still point at a valid row.
            pendiente = Math.Round(GetBalance(_database, CLng(gridGastos.Rows(_currentRow).Cells(StringTable.GetString(1113)).Value), EmbeddedDataReader.ReadInt32(26644)), _decimalDigits, CType(EmbeddedDataReader.ReadInt32(26648), MidpointRounding))

            ' When the rounded balance equals the embedded sentinel value, the amount is taken
            ' from a fixed row of gridImpuesto instead.
            If pendiente = EmbeddedDataReader.ReadDouble(26652) Then pendiente = CDbl(gridImpuesto.Rows(EmbeddedDataReader.ReadInt32(26660)).Cells(StringTable.GetString(26256)).Value)

            ' In edit mode the label shows the raw cell text from gridImpuesto, unformatted;
            ' otherwise it shows the computed balance through FormatNumber with its options read
            ' from embedded data.
            If _editMode Then
                lblPendientePago.Text = CStr(gridImpuesto.Rows(EmbeddedDataReader.ReadInt32(26664)).Cells(StringTable.GetString(26256)).Value)
            Else
                lblPendientePago.Text = FormatNumber(pendiente, _decimalDigits, CType(EmbeddedDataReader.ReadInt32(26668), TriState), CType(EmbeddedDataReader.ReadInt32(26672), TriState), CType(EmbeddedDataReader.ReadInt32(26676), TriState))
            End If

        End If
    End Sub

    Private Sub ShowMovementsClick(sender As Object, e As EventArgs) Handles cmdVerMovimientos.Click
        frDatos.Visible = EmbeddedDataReader.ReadInt32(26680) <> 0
        frMovimientos.Visible = EmbeddedDataReader.ReadInt32(26684) <> 0
        ' The panels are switched before the refresh, which then sets frMovimientos visibility
        ' again from its own embedded flag.
        RefreshPaymentsPanel()
    End Sub

    Private Sub RefreshPaymentsPanel()
        ' The label's prefix comes from the string table, followed by whatever number lblNumero
        ' currently shows.
        Label31.Text = StringTable.GetString(26283) & lblNumero.Text
        Dim totGasto As Double = EmbeddedDataReader.ReadDouble(26688)
        Dim cobrado As Double = EmbeddedDataReader.ReadDouble(26696)
        Dim beneficio As Double = EmbeddedDataReader.ReadDouble(26704)
        Dim margen As Double = EmbeddedDataReader.ReadDouble(26712)
        Dim masIva As Double = EmbeddedDataReader.ReadDouble(26720)

        ' Payments are loaded for _currentExpenseId straight into gridPagos, which becomes bound
        ' to the returned table.
        LoadPayments(_database, _currentExpenseId, gridPagos)

        frMovimientos.Visible = EmbeddedDataReader.ReadInt32(26728) <> 0
    End Sub

    Friend Sub LoadPayments(ByVal tsCon As ConexionBD.ConexionBD, ByVal idGasto As Long, _
                              ByVal gr As DataGridView)

        Dim SQl As String = ""
        ' The client filter, and only inside it the shop filter, are appended when the
        ' connection's idCliente and tienda exceed embedded thresholds, matching the nesting used
        ' in GetBalance.
        SQl = StringTable.GetString(26354) & idGasto

        If tsCon.idCliente > EmbeddedDataReader.ReadInt32(26732) Then

            SQl = SQl & StringTable.GetString(27934) & tsCon.idCliente & StringTable.GetString(28017) & tsCon.idCliente

            If tsCon.tienda > EmbeddedDataReader.ReadInt32(26760) Then SQl = SQl & StringTable.GetString(28068) & tsCon.tienda & StringTable.GetString(28145) & tsCon.tienda
        End If

        SQl &= StringTable.GetString(28190)

        Dim tablaCaptura As DataTable = tsCon.ConsultaBD_DataTable(SQl)
        Dim totdinero As Double = EmbeddedDataReader.ReadDouble(26788)
        For Each fila As DataRow In tablaCaptura.Rows
            ' Each returned row gets its own balance from GetBalance, using one of its columns as
            ' the idVenta argument, rounded to _decimalDigits.
            totdinero = Math.Round(GetBalance(tsCon, idGasto, CLng(fila.Item(StringTable.GetString(13258)))), _decimalDigits, CType(EmbeddedDataReader.ReadInt32(26796), MidpointRounding))

            ' The rounded balance is written back into the row only when the comparison flag
            ' against an embedded threshold equals a second embedded value; otherwise the row
            ' keeps the value from the query.
            If If(Not (totdinero >= EmbeddedDataReader.ReadDouble(26800)), 1, 0) = EmbeddedDataReader.ReadInt32(26808) Then fila.Item(StringTable.GetString(28285)) = totdinero
        Next
        ' Binding happens after the loop, so the grid shows the adjusted balances.
        gr.DataSource = tablaCaptura

        ' The payments are reloaded only when SaveLocalRecord wrote a row, or the same state would repeat
        If If(gr.Rows.Count = 0, EmbeddedDataReader.ReadInt32(26832), If(gr.Rows(EmbeddedDataReader.ReadInt32(26812)).Cells(StringTable.GetString(13065)).Value.ToString.Length = EmbeddedDataReader.ReadInt32(26816) And gr.Rows(EmbeddedDataReader.ReadInt32(26820)).Cells(StringTable.GetString(13142)).Value.ToString <> StringTable.GetString(6584), 1, 0)) <> 0 Then
            If SaveLocalRecord(tsCon, idGasto) Then LoadPayments(tsCon, idGasto, gr)
        End If
    End Sub

    Private Function SaveLocalRecord(ByVal tsCon As ConexionBD.ConexionBD, ByVal idGasto As Long) As Boolean

        ' The source row for the new record is looked up by idGasto alone, with no client or shop
        ' filter.
        Dim SQLNuevo As String = StringTable.GetString(28296) & idGasto

        Dim tr As DataTableReader = tsCon.ConsultaBD_DataTableReader(SQLNuevo)
        If tr.Read Then
            Dim takeSQL As String = StringTable.GetString(4370) & idGasto & StringTable.GetString(4068)
            takeSQL &= StringTable.GetString(28426)
            ' Values read from the row are turned to text with single quotes doubled, because they
            ' are placed inside quoted SQL literals.
            takeSQL = takeSQL & StringTable.GetString(4357) & tr.Item(StringTable.GetString(6390)).ToString.Replace("'", "''") & StringTable.GetString(4068)
            takeSQL = takeSQL & StringTable.GetString(4488) & tr.Item(StringTable.GetString(1054)).ToString.Replace("'", "''") & StringTable.GetString(4068)
            takeSQL &= StringTable.GetString(28449)
            takeSQL &= StringTable.GetString(4515)
            ' A null field is replaced by an embedded default, and the value is converted with the
            ' invariant culture so its decimal separator does not depend on the machine's regional
            ' settings.
            takeSQL = takeSQL & StringTable.GetString(28470) & Convert.ToString(IIf(IsDBNull(tr.Item(StringTable.GetString(28489))), EmbeddedDataReader.ReadInt32(26836), tr.Item(StringTable.GetString(28489))), Globalization.CultureInfo.InvariantCulture) & StringTable.GetString(4068)
            takeSQL &= StringTable.GetString(28506)
            takeSQL = takeSQL & StringTable.GetString(28533) & AppHelpers.Terminal & StringTable.GetString(4068)
            takeSQL &= StringTable.GetString(4571)
            Dim newID As Integer = tsCon.Insert_BD_Local(StringTable.GetString(28552), takeSQL, "")
            ' Success is reported only when the insert returns an id above zero; no matching row
            ' also returns False.
            Return newID > 0
        End If
        Return False
    End Function

    Friend Function GetBalance(ByVal tsCon As ConexionBD.ConexionBD, ByVal idGasto As Long, ByVal idVenta As Long) As Double

        Dim resultado As Double = EmbeddedDataReader.ReadDouble(26840)
        Dim SQLMovimientos As String = StringTable.GetString(28601) & idGasto

        ' The sale filter is added only when idVenta exceeds an embedded threshold, so the calls
        ' from CargarGridDetalles and LoadPayments can ask for either the whole expense or one
        ' sale.
        If idVenta > EmbeddedDataReader.ReadInt32(26848) Then SQLMovimientos = SQLMovimientos & StringTable.GetString(28911) & idVenta

        If tsCon.idCliente > EmbeddedDataReader.ReadInt32(26852) Then
            SQLMovimientos = SQLMovimientos & StringTable.GetString(28946) & tsCon.idCliente

            If tsCon.tienda > EmbeddedDataReader.ReadInt32(26856) Then SQLMovimientos = SQLMovimientos & StringTable.GetString(29029) & tsCon.tienda
        End If

        Dim tr2 As DataTableReader = tsCon.ConsultaBD_DataTableReader(SQLMovimientos)
        If tr2.Read Then
            ' Null total or collected sums become embedded defaults, so the subtraction never sees
            ' DBNull.
            Dim total As Double = CDbl(IIf(IsDBNull(tr2.Item(StringTable.GetString(29106))), EmbeddedDataReader.ReadInt32(26860), tr2.Item(StringTable.GetString(29106))))
            Dim cobrado As Double = CDbl(IIf(IsDBNull(tr2.Item(StringTable.GetString(29135))), EmbeddedDataReader.ReadInt32(26864), tr2.Item(StringTable.GetString(29135))))
            resultado = total - cobrado

            ' When the total equals an embedded value, the result is replaced by another embedded
            ' value instead of total minus collected.
            If total = EmbeddedDataReader.ReadDouble(26868) Then resultado = EmbeddedDataReader.ReadDouble(26876)
        End If
        ' If the query returns no row, the initial embedded value is returned unchanged.
        Return resultado
    End Function

    Private Sub SwapPanelVisibility(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        frMovimientos.Visible = EmbeddedDataReader.ReadInt32(26884) <> 0
        frDatos.Visible = EmbeddedDataReader.ReadInt32(26888) <> 0
    End Sub

    Private Sub OnNoAction(sender As Object, e As EventArgs) Handles lblHasta.Click

    End Sub

End Class
