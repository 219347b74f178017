' Loads the expense history into gridGastos for the chosen date range and filters, then restyles
' and recalculates each row and fills the totals boxes. A WHERE clause is built from the
' CriteriosBusqueda values, and a client/store restriction is added when _database has a client.
' The grid rows are then walked to set state, colour and ImporteGasto. Two aggregate queries over
' gastosVar reuse the same WHERE to fill the total, tax, net and pending boxes. Option Compare
' Text makes the string tests such as "PAGADO" or "FIJO" ignore case.
Option Compare Text

Imports Comprobaciones
Imports PanelTactil
Imports ConexionBD
Imports Utilidades

Partial Public Class frmHistoricoGastos
    Inherits Form

    Private Sub LoadHistorial(cc As CriteriosBusqueda)
        lblDesde.Text = cc.desde.ToShortDateString
        lblHasta.Text = cc.hasta.ToShortDateString

        Dim reader As DataTableReader
        Dim Consulta As String = _database.ConsultaGasMasGastos
        Dim gastodesde As String = Format(cc.desde, _searchDateFormat)
        Dim gastohasta As String = Format(cc.hasta, _searchDateFormat)
        ' Both dates are formatted with _searchDateFormat and quoted into the SQL, and both bounds
        ' are inclusive.
        Dim where As String = " WHERE t1.fecha>='" & gastodesde & "' AND t1.fecha<='" & gastohasta & "'"

        ' A code of zero or less means no filter. The same applies to tipoImpuesto.
        If (cc.codProveedor > 0) Then
            where += " AND t1.codProveedor= " & cc.codProveedor

        End If
        If (cc.tipoImpuesto > 0) Then
            where += " AND t1.codTipoImpuesto = " & cc.tipoImpuesto

        End If
        ' Any tipoGasto other than FIJO or VARIABLE adds no condition. The same holds for
        ' estadoPago below.
        If (cc.tipoGasto = "FIJO") Then
            where += " AND t1.esfijo"

        ElseIf cc.tipoGasto = "VARIABLE" Then
            where += " AND not t1.esfijo"

        End If
        If (cc.estadoPago = "PAGADO") Then
            where += " AND t1.pagado"

        ElseIf cc.estadoPago = "PENDIENTE" Then
            where += " AND not t1.pagado"

        End If
        Dim soloAgencia = ""

        ' In the grid query, rows whose idCliente is null are kept alongside the client's own
        ' rows. The store filter applies only when a client is set.
        If (_database.idCliente > 0) Then
            soloAgencia = " AND (t1.idCliente = " & _database.idCliente & " OR t1.idCliente is null)"

            If (_database.tienda > 0) Then
                soloAgencia = soloAgencia & " AND t1.codTienda=" & _database.tienda

            End If
        End If

        ' The base query from ConsultaGasMasGastos is extended directly, so it must end where a
        ' WHERE clause can follow.
        Consulta = Consulta + where + soloAgencia + " ORDER BY t1.fecha"

        Dim tabla As DataTable = _database.ConsultaBD_DataTable(Consulta)
        gridGastos.DataSource = tabla

        'Marcar los gastos que tengan literal para pintarlos de otro color

        For Each row As DataGridViewRow In gridGastos.Rows
            ' A missing or DBNull Empleado counts as 0 and gets GASTO_IMPORTE_FIJO.
            Dim empleado As Integer = 0

            If IsNothing(row.Cells("Empleado").Value) = False AndAlso IsDBNull(row.Cells("Empleado").Value) = False Then
                empleado = CInt(row.Cells("Empleado").Value)

            End If
            If empleado <> 0 Then
                row.Cells(VistaGastos.esBanco).Value = GASTO_IMPORTE_NORMAL

            Else
                row.Cells(VistaGastos.esBanco).Value = GASTO_IMPORTE_FIJO

            End If
            ' Unpaid rows are tinted when _applyPaymentFilter is True. Otherwise LiberarPosicion
            ' is called on them before they are hidden.
            If row.Cells("estado").Value = "PAGADO" Then
                row.DefaultCellStyle.BackColor = Panel9.BackColor

            Else
                If _applyPaymentFilter = True Then
                    row.DefaultCellStyle.BackColor = Panel10.BackColor

                Else
                    LiberarPosicion(row)
                    row.Visible = False

                End If
            End If
            ' Later colour assignments override earlier ones. A row with a nonzero IdLitGasto ends
            ' up with Panel8's colour, whatever was set before.
            If row.Cells("Cliente").Value = "Liquidación Proveedor" Then
                row.DefaultCellStyle.BackColor = Panel11.BackColor

            End If
            If row.Cells(VistaGastos.IdLitGasto).Value <> 0 Then
                row.DefaultCellStyle.BackColor = Panel8.BackColor
                row.Cells(VistaGastos.Proveedor).Value = row.Cells(VistaGastos.Proveedor).Value
                row.Cells("TipoGasto").Value = "OTROS GASTOS"
            End If
            ' When Pagado is not null and vencimiento is already past, the row is marked VENCIDO
            ' and PagadoStr gets the DiasDesdeFecha result.
            If IsDBNull(row.Cells("Pagado").Value) = False Then
                If row.Cells("vencimiento").Value < Date.Now Then
                    row.Cells("estado").Value = "VENCIDO"
                    row.Cells("PagadoStr").Value = Utilidades.UsoGeneral.DiasDesdeFecha(row.Cells("vencimiento").Value)

                End If
            End If
            ' Employee settlements are forced to PAGADO. Example: Neto 1000, baseNeto 100, Base1
            ' 200 gives Importe 700 and Base1 38, so Impuesto is 138 and ImporteGasto is
            ' 700*0.81+138 = 705.
            If row.Cells("TipoGasto").Value = "LIQUIDACIÓN EMPLEADO" Then
                row.Cells("estado").Value = "PAGADO"
                row.DefaultCellStyle.BackColor = Panel9.BackColor
                row.Cells("PagadoStr").Value = CStr(row.Cells("vencimiento").Value)
                row.Cells("Importe").Value = CDbl(row.Cells("Neto").Value)
                row.Cells("Neto").Value = CDbl(row.Cells("Neto").Value)

                Dim Importe As Double = CDbl(row.Cells("Neto").Value) - CDbl(row.Cells("baseNeto").Value) - CDbl(row.Cells("Base1").Value)
                Dim base1 As Double = CDbl(row.Cells("Base1").Value)

                ' Base1 is overwritten before Impuesto is computed, so Impuesto uses the scaled
                ' value. Importe was already taken from the original Base1.
                row.Cells("Base1").Value = base1 * 0.19


                Dim Impuesto As Double = CDbl(row.Cells("Base1").Value) + CDbl(row.Cells("baseNeto").Value)

                row.Cells("ImporteGasto").Value = (Importe * 0.81) + Impuesto

            Else
                ' Example: Neto 1000, baseNeto 100, base1 200 gives 900*0.81 + 200*1.19 = 967.
                ' When Neto is not positive, the loaded ImporteGasto is left as it was.
                If row.Cells("Neto").Value > 0 Then
                    row.Cells("ImporteGasto").Value = (CDbl(row.Cells("Neto").Value) - CDbl(row.Cells("baseNeto").Value)) * 0.81 + CDbl(row.Cells("base1").Value) * 1.19

                End If
            End If
        Next

        ' The totals use gastosVar with the same WHERE. Unlike the grid query, the client filter
        ' here leaves out rows with a null idCliente.
        Dim query1 As String = "SELECT sum(t1.baseImponible) as total, sum(t1.Impuesto1+t1.Impuesto2) as totalImpuesto, sum(t1.Neto) as totalNeto from gastosVar as t1 " & where

        If (_database.idCliente > 0) Then
            query1 = query1 & " AND t1.idCliente = " & _database.idCliente

            If (_database.tienda > 0) Then
                query1 = query1 & " AND t1.codTienda=" & _database.tienda

            End If
        End If
        reader = _database.ConsultaBD_DataTableReader(query1)

        If (reader.Read) Then
            txtTotal.Text = FormatNumber(IIf(IsDBNull(reader("total")), 0, reader("total")), _decimalDigits, TriState.UseDefault, TriState.True, TriState.UseDefault)
            ' This box shows the base plus the tax, not the tax alone.
            txtTotalImpuesto.Text = FormatNumber(IIf(IsDBNull(reader("total")), 0, reader("total")) + IIf(IsDBNull(reader("totalImpuesto")), 0, reader("totalImpuesto")), _decimalDigits, TriState.UseDefault, TriState.True, TriState.UseDefault)
            txtTotalNeto.Text = FormatNumber(IIf(IsDBNull(reader("totalNeto")), 0, reader("totalNeto")), _decimalDigits, TriState.UseDefault, TriState.True, TriState.UseDefault)

        End If

        reader.Close()
        ' where starts with a space, so it can be appended right after the table alias.
        query1 = "SELECT sum(t1.importe) FROM gastosVar as t1" & where

        If (_database.idCliente > 0) Then
            query1 = query1 & " AND t1.idCliente = " & _database.idCliente

            If (_database.tienda > 0) Then
                query1 = query1 & " AND t1.codTienda=" & _database.tienda

            End If
        End If
        reader = _database.ConsultaBD_DataTableReader(query1)

        If (reader.Read) Then
            Dim pagado As Double = 0

            pagado = CDbl(IIf(IsDBNull(reader(0)), 0, reader(0)))
            Dim totalGasto As Double = 0

            If txtTotal.Text.Length > 0 Then
                ' The formatted total is parsed back from the text box, and pending is that total
                ' minus the summed importe.
                totalGasto = CDbl(txtTotal.Text)

            End If
            txtTotalPendiente.Text = FormatNumber(totalGasto - pagado, _decimalDigits, TriState.UseDefault, TriState.True, TriState.UseDefault)

        End If
        ' With the PAGADO filter, the PagadoStr column is shown in place of Importe.
        If cc.estadoPago = "PAGADO" Then
            gridGastos.Columns("PagadoStr").Visible = True
            gridGastos.Columns(VistaGastos.Importe).Visible = False

        End If
        reader.Close()
        gridGastos.ClearSelection()

    End Sub

End Class
