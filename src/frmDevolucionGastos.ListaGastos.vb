' Fills the expenses grid of the refund form for a search range and shows summary totals below it.
' One criteria string, built from the search settings, is reused as the filter of three queries:
' the grid query and two sum queries. After the grid is bound, each row is recoloured by payment,
' deferral and state, and its tax, surcharge and total columns are recomputed. The sum queries
' then fill the total, tax, net and pending text boxes, and the pending value is read back from
' the already formatted total.
Imports ConexionBD
Imports Utilidades
Imports PanelTactil

Partial Public Class frmDevolucionGastos
    Inherits Form

#Region "Funciones y subrutinas"

    'Rellena el grid de los gastos
    Private Sub LoadGastosReport(_searchCriteria As CriteriosBusqueda)

        ' The labels show the range as short dates, while the query text formats the same dates
        ' with _searchDateFormat.
        lblDesde.Text = _searchCriteria.desde.ToShortDateString
        lblHasta.Text = _searchCriteria.hasta.ToShortDateString

        ' sCriterios is appended straight after "from gastos" in the two sum queries below, so it
        ' acts as the filter clause for all three queries and must stay valid there.
        Dim aLinea() = {My.Resources.Resources.msgDevolucion_de, Format(_searchCriteria.desde, _searchDateFormat), My.Resources.Resources.msgDevolucion_a, Format(_searchCriteria.hasta, _searchDateFormat), My.Resources.Resources.msgDevolucion_comprasDel}
        Dim sCriterios = String.Concat(aLinea)
        ' Supplier and tax type are only filtered when positive; a zero or negative code means no
        ' filter.
        If _searchCriteria.codProveedor > 0 Then
            sCriterios &= My.Resources.Resources.msgLibro_ParaElProveedor & CStr(_searchCriteria.codProveedor)
        End If
        If _searchCriteria.tipoImpuesto > 0 Then
            sCriterios &= My.Resources.Resources.msgLibro_tipoImpuesto & CStr(_searchCriteria.tipoImpuesto)
        End If
        ' Any tipoGasto other than "D" or "N" adds no deferral condition, and any estadoPago other
        ' than "1" or "0" adds no payment condition.
        If _searchCriteria.tipoGasto = "D" Then
            sCriterios &= My.Resources.Resources.msgLibro_diferido
        ElseIf _searchCriteria.tipoGasto = "N" Then
            sCriterios &= My.Resources.Resources.msgLibro_NoDiferido
        End If
        If _searchCriteria.estadoPago = "1" Then
            sCriterios &= My.Resources.Resources.msgLibro_Pagada
        ElseIf _searchCriteria.estadoPago = "0" Then
            sCriterios &= My.Resources.Resources.msgLibro_NoPagada
        End If

        'Parte del mensaje común para todas las consultas
        Dim sClienteDevoluciones = ""
        ' The customer filter applies only when a customer is set, and the store is narrowed only
        ' when it is above TODAS_TIENDAS.
        If _database.idCliente > 0 Then
            sClienteDevoluciones = String.Concat(New String() {sClienteDevoluciones, " and cliente=", CStr(_database.idCliente), " and nombreCliente=(select (case when presSoloNombre='0' then rtrim(nombre)+' '+rtrim(ape1)+' '+rtrim(ape2) else rtrim(nombre) end) from clientes where codigo=", CStr(_database.idCliente)})
            If _database.tienda > TODAS_TIENDAS Then
                sClienteDevoluciones = String.Concat(New String() {sClienteDevoluciones, " and tienda=", CStr(_database.tienda)})
            End If
            ' This parenthesis closes the subselect opened above, so it must come after the
            ' optional store condition.
            sClienteDevoluciones &= ")"
        End If
        'Cargamos el grid de gastos
        Dim sSelect = My.Resources.Resources.msgDevolucionGastos_ConsultaGastos

        ' The grid query is two resource fragments wrapped around the criteria and customer
        ' clauses, so this order has to be kept.
        sSelect &= sCriterios & sClienteDevoluciones & My.Resources.Resources.msgDevolucionGastos_ConsultaGastos2
        Dim tablaGastos = _database.ConsultaBD_DataTable(sSelect)
        gridGastos.DataSource = tablaGastos
        'Ponemos el color de fondo según el estado.
        Dim estado As Integer
        Dim fecha As Date

        For Each oRow As DataGridViewRow In gridGastos.Rows
            estado = 0
            If IsNothing(oRow.Cells("Estado").Value) Then
                estado = CInt(oRow.Cells("Estado").Value)
            End If
            ' Rows with state 2 are labelled as booked; every other state is labelled open.
            If estado = 2 Then
                oRow.Cells("colEstado").Value = My.Resources.Resources.msgDevolucionGASTOS_Contabilizada
            Else
                oRow.Cells("colEstado").Value = My.Resources.Resources.msgDevolucionGastos_Abierta
            End If

            ' Later colour assignments override earlier ones. Deferred overrides the payment
            ' colour, and state 2 overrides both, so a booked row always shows Panel8's colour.
            If oRow.Cells("pagada").Value = My.Resources.Resources.msgDevolucion_pago_ordinario Then
                oRow.DefaultCellStyle.BackColor = Me.Panel10.BackColor
            ElseIf _applyPaymentFilter Then
                oRow.DefaultCellStyle.BackColor = Me.Panel9.BackColor
            End If
            If oRow.Cells("tipoGasto").Value = My.Resources.Resources.msgDevolucionGastos_Diferido Then
                oRow.DefaultCellStyle.BackColor = Me.Panel11.BackColor
            End If
            If oRow.Cells("estado").Value = 2 Then
                oRow.DefaultCellStyle.BackColor = Me.Panel8.BackColor
                oRow.Cells("albaran").Value = oRow.Cells("albaran").Value
                oRow.Cells("colEstado").Value = My.Resources.Resources.msgDevolucionGASTOS_Contabilizada
            End If

            ' The due-date test only runs for rows that have a due date. Only due dates after
            ' today get a cash-movement name and an order date.
            If Not IsDBNull(oRow.Cells("fechaVenc").Value) Then
                If oRow.Cells("fechaVenc").Value > Now.Date Then
                    oRow.Cells("colVencimiento").Value = GetCashMovementName(CLng(oRow.Cells("idFPago").Value), fecha)
                    oRow.Cells("fechaOrden").Value = fecha
                End If
            End If


            ' Deferred rows treat total as tax-inclusive. If total is 121 and PorcentajeCuota
            ' gives 0.21, colImporte = 121 - 121 / 1.21 = 21 and colBaseImp = 121 - 21 = 100.
            If oRow.Cells("tipoGasto").Value = "Diferido" Then
                'Suponemos que el gasto se compró hoy
                oRow.Cells("colImporte").Value = oRow.Cells("total").Value - oRow.Cells("total").Value _
                            / (1 + PorcentajeCuota(oRow.Cells("colPorcImpuesto").Value, Now.Date))
                oRow.Cells("colBaseImp").Value = oRow.Cells("total").Value - oRow.Cells("colImporte").Value
                If oRow.Cells("colRecargo").Value > 0 Then
                    oRow.Cells("colRecargo").Value = oRow.Cells("colRecargo").Value
                Else
                    oRow.Cells("colRecargo").Value = oRow.Cells("total").Value _
                                      * PorcentajeCuota(oRow.Cells("colPorcRecargo").Value, Now.Date)
                End If
            Else
                ' Non-deferred rows treat baseImp as tax-exclusive: base 100 at 0.21 tax and 0.052
                ' surcharge gives colImporte 21 and colRecargo 5.2.
                oRow.Cells("colImporte").Value = oRow.Cells("baseImp").Value _
                                * PorcentajeCuota(oRow.Cells("colPorcImpuesto").Value, Now.Date)
                oRow.Cells("colBaseImp").Value = oRow.Cells("baseImp").Value
                oRow.Cells("colRecargo").Value = oRow.Cells("baseImp").Value _
                                   * PorcentajeCuota(oRow.Cells("colPorcRecargo").Value, Now.Date)

            End If
            ' For deferred rows, colBaseImp plus colImporte gives back the original total, for
            ' example 100 + 21 = 121, and the surcharge is left out.
            Dim total As Double = 0

            If oRow.Cells("tipoGasto").Value = "Diferido" Then
                total = oRow.Cells("colBaseImp").Value + oRow.Cells("colImporte").Value
            Else
                total = oRow.Cells("colBaseImp").Value + oRow.Cells("colImporte").Value + oRow.Cells("colRecargo").Value
            End If
            ' colImporte is replaced by the row total when that total is positive. In the
            ' non-deferred example it becomes 100 + 21 + 5.2 = 126.2; otherwise it keeps the tax
            ' amount.
            If total > 0 Then
                oRow.Cells("colImporte").Value = total
            End If

        Next

        ' **************************************
        ' Sacamos los totales de los gastos
        sSelect = "select sum(total) as total" &
                    ",sum(totalImpuesto) as totalImpuesto" &
                    ",sum(totalImpuesto+total) as neto" &
                    ",sum(Precio_Coste) as totalRecargo" &
                    " from gastos " & sCriterios
        ' The sum queries filter by customer and store directly, without the customer-name
        ' subselect used by the grid query.
        If _database.idCliente > 0 Then
            sSelect = sSelect & " and cliente=" & CStr(_database.idCliente)
            If _database.tienda > TODAS_TIENDAS Then
                sSelect = sSelect & " and tienda=" & CStr(_database.tienda)
            End If
        End If
        Dim lector As DataTableReader = _database.ConsultaBD_DataTableReader(sSelect)

        If lector.Read Then

            ' When no rows match, the sums come back as DBNull and are shown as 0. The tax box
            ' adds the surcharge column, summed under the alias totalRecargo.
            txtTotal.Text = FormatNumber(IIf(IsDBNull(lector.Item("total")), 0, lector.Item("total")), _decimalDigits)
            txtTotalImpuesto.Text = FormatNumber(IIf(IsDBNull(lector.Item("totalImpuesto")), 0, lector.Item("totalImpuesto")) + IIf(IsDBNull(lector.Item("totalRecargo")), 0, lector.Item("totalRecargo")), _decimalDigits)
            txtTotalNeto.Text = FormatNumber(IIf(IsDBNull(lector.Item("neto")), 0, lector.Item("neto")), _decimalDigits)

        End If

        ' **************************************
        ' Sacamos el total de las entregas a cuenta
        sSelect = "select sum(total)-sum(pagadoEnMetalico+pagadoConTarjeta) as deudaPendiente" &
                  ",sum(total) as total" &
                  " from gastos " & sCriterios
        If _database.idCliente > 0 Then
            sSelect = sSelect & " and cliente=" & CStr(_database.idCliente)
            If _database.tienda > TODAS_TIENDAS Then
                sSelect = sSelect & " and tienda=" & CStr(_database.tienda)
            End If
        End If
        lector = _database.ConsultaBD_DataTableReader(sSelect)

        If lector.Read Then
            Dim subtotal As Double = 0
            ' With a sum of 500 and 200 paid in cash or by card, deudaPendiente is 300, and the
            ' box shows 500 - 300 = 200.
            subtotal = CDbl(IIf(IsDBNull(lector.Item("deudaPendiente")), 0, lector.Item("deudaPendiente")))
            Dim total As Double = 0
            ' The total is parsed back from the formatted txtTotal text, so it depends on that
            ' text converting with the current culture.
            If txtTotal.Text.Length > 0 Then
                total = CDbl(txtTotal.Text)
            End If
            txtTotalPendiente.Text = FormatNumber(total - subtotal, _decimalDigits)
        End If
        ' Filtering for paid expenses swaps the pagada column for pendiente. This method never
        ' swaps them back.
        If _searchCriteria.estadoPago = "1" Then
            gridGastos.Columns.Item("pendiente").Visible = True
            gridGastos.Columns.Item("pagada").Visible = False
        End If

        lector.Close()
        ' Ponemos las filas sin seleccionar, para que no salgan seleccionadas
        gridGastos.ClearSelection()
    End Sub


#End Region


End Class
