' Drives the expense history list: two check boxes show or hide grid rows picked out by background
' colour, and every change re-sums the visible rows into the total boxes. The same grid rows are
' copied into DatosListados records, which the print button hands to a new report window along
' with an embedded report definition name. The rest wires small helpers to the form: a database
' connection opener with a test command, an attachment picker that only records the chosen path,
' key filtering for the amount box, and control visibility for the change-state panel.
Imports System.Data.OleDb
Imports System.IO
Imports Comprobaciones.Comprobaciones

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows whose background matches Panel11's colour form the order group. The check box shows or
    ''' hides only those rows and leaves the others as they are. The totals are then recomputed,
    ''' because they count visible rows only.
    ''' </summary>
    Private Sub ApplyPedidoFilter(sender As Object, e As EventArgs) Handles chkPedido.CheckedChanged
        Dim fila As DataGridViewRow
        For Each fila In gridGastos.Rows
            If fila.DefaultCellStyle.BackColor = Panel11.BackColor Then
                ' The current cell is cleared before visibility changes, because the grid will not
                ' hide the row that holds the current cell, nor put the current cell on a hidden row.
                gridGastos.CurrentCell = Nothing
                LiberarPosicion(fila)
                fila.Visible = chkPedido.Checked
            End If
        Next
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' Works like the order filter, but for rows coloured like Panel8, driven by chkPrevisto.
    ''' </summary>
    Private Sub ApplyPrevistoFilter(sender As Object, e As EventArgs) Handles chkPrevisto.CheckedChanged
        Dim fila As DataGridViewRow
        For Each fila In gridGastos.Rows
            If fila.DefaultCellStyle.BackColor = Panel8.BackColor Then
                gridGastos.CurrentCell = Nothing
                LiberarPosicion(fila)
                fila.Visible = chkPrevisto.Checked
            End If
        Next
        UpdateTotals()
    End Sub

    '''<summary>
    ''' Funcion que hace la suma final y la presenta en los cuadros de totales
    '''</summary>
    Private Sub UpdateTotals()
        ' Sums four columns across visible rows only, so a hidden filter group drops out of every
        ' box. A DBNull Pagado counts as ZERO.
        Dim sumaSinIva As Double = 0.0
        Dim sumaConIva As Double = 0.0
        Dim bTotal As Double = 0.0
        Dim sumaPagado As Double = 0.0
        Dim fila As DataGridViewRow
        For Each fila In gridGastos.Rows

            If (fila.Visible = True) Then

                sumaSinIva = CDbl(sumaSinIva + fila.Cells("gastoSinIva").Value)
                sumaConIva = CDbl(sumaConIva + fila.Cells("gastoImporteConIva").Value)
                bTotal = CDbl(bTotal + fila.Cells("Total").Value)
                sumaPagado = CDbl(sumaPagado + IIf(IsDBNull(fila.Cells("Pagado").Value), ZERO, fila.Cells("Pagado").Value))

            End If
        Next

        ' FormatNumber rounds to _decimalDigits, keeps a leading zero, groups thousands and shows
        ' negatives in parentheses. So an overpayment appears in the pending box as, for example,
        ' (5.00).
        txtTotalNeto.Text = FormatNumber(sumaSinIva, _decimalDigits, TriState.True, TriState.True, TriState.True)
        txtTotalImpuesto.Text = FormatNumber(sumaConIva, _decimalDigits, TriState.True, TriState.True, TriState.True)
        txtTotal.Text = FormatNumber(bTotal, _decimalDigits, TriState.True, TriState.True, TriState.True)
        ' Pending is the visible total minus the summed Pagado amounts, e.g. a total of 121.00
        ' with 100.00 paid shows 21.00.
        txtTotalPendiente.Text = FormatNumber(bTotal - sumaPagado, _decimalDigits, TriState.True, TriState.True, TriState.True)
    End Sub

    Private Sub FocusFechaGasto(sender As Object, e As EventArgs) Handles picCambiarFecha.Click
        dtpFechaGasto.Focus()
    End Sub

    Private Sub FocusFechaPago(sender As Object, e As EventArgs) Handles PictureBox2.Click
        dtpFechaPago.Focus()
    End Sub

    '''<summary>
    ''' Funcion que llama al reportwiewer
    '''</summary>
    Private Sub ShowCloudReport(ByVal documentoNube As String, ByVal tabla As List(Of DatosListados))
        ' A new report window is created on every call and shown modelessly, so several can be
        ' open at once. The data list and the embedded .rdlc resource name are assigned before
        ' Show.
        Dim grafico As New frmGrafico_Nube
        grafico.tabla = tabla
        grafico.ReportViewer1.LocalReport.ReportEmbeddedResource = documentoNube ''Parametro en la llamada
        grafico.Show()
    End Sub

    '''<summary>
    ''' Abre la conexion con la base de datos
    '''</summary>
    Private Function OpenDatabaseConnection() As OleDbConnection
        Dim cn As OleDbConnection
        ' The connection string is PROVEEDOR, the application folder and BBDD joined as they are.
        ' The connection is returned already open, and the caller must close it.
        cn = New OleDbConnection(PROVEEDOR & Application.StartupPath & BBDD)
        cn.Open()
        Return cn
    End Function

    '''<summary>
    ''' Ejecuta una consulta de prueba sobre la conexion
    '''</summary>
    Private Sub ExecuteCommand(cn As OleDbConnection)
        ' Runs a fixed query through ExecuteNonQuery on the caller's open connection and disposes
        ' only the command, so the connection stays open.
        Dim query As String = "SELECT @@1 AS TEST"
        Dim orden As New OleDbCommand(query, cn)
        orden.ExecuteNonQuery()
        orden.Dispose()
    End Sub

    Private Sub BrowseForFile(sender As Object, e As EventArgs) Handles btnModImg.Click
        Dim opendialog As New OpenFileDialog()
        opendialog.Title = "Archivo de picture"
        opendialog.InitialDirectory = DIRECIEMTORIOARCHIVOINICIAL
        opendialog.FilterIndex = 1
        opendialog.RestoreDirectory = True
        ' Cancelling leaves the previous attachment fields unchanged. Only the full path and the
        ' bare file name are stored, e.g. C:\docs\factura.pdf gives factura.pdf; nothing is copied
        ' or opened here.
        If opendialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim ruta As String = opendialog.FileName
                If ruta.Length > 0 Then
                    _attachmentSourcePath = ruta
                    _attachmentFileName = System.IO.Path.GetFileName(ruta) 'el nombre del archivo
                End If
            Catch ex As Exception
                MessageBox.Show("ERROR" & ex.Message)
            End Try
        End If
    End Sub

    Private Sub FilterNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporteMod.KeyPress
        Dim c As New Comprobaciones.Comprobaciones
        ' The returned character replaces the typed one. Whatever textoNumerico returns for this
        ' key, given the box and _decimalDigits, is what reaches txtImporteMod.
        e.KeyChar = c.textoNumerico(e.KeyChar, sender, _decimalDigits)
    End Sub

    Private Sub UpdateChangeStateVisibility(sender As Object, e As EventArgs) Handles frCambioEstado.VisibleChanged
        'Panel de cambio de estado nuevo
        If frCambioEstado.Visible = True Then
            btnImprimirGastos.Visible = False
            'codigo para el comportamiento con proveedor
            Dim color As Boolean = True
            ' The row at _currentRow decides the mode. With no LineaGasto value, the sentinel
            ' DEFAULT_ENTERO_NEGATIVO stays, color becomes False, and the edit icons and labels
            ' below are hidden. Otherwise they are shown, and the amount and concept icons are
            ' also passed to celdaOcultarMostrar.
            Dim lineaGasto As Integer = DEFAULT_ENTERO_NEGATIVO
            If IsNothing(gridGastos.Rows(_currentRow).Cells("LineaGasto").Value) = False Then
                lineaGasto = CInt(gridGastos.Rows(_currentRow).Cells("LineaGasto").Value)
            End If

            If lineaGasto = DEFAULT_ENTERO_NEGATIVO Then
                color = False
            Else
                picCambiaProveedor.Visible = color
                Label21.Visible = color
                lblProveedor.Visible = color
                'proveedores del gasto
                Call celdaOcultarMostrar(picCambiaImporte, MOSTRAR_CONTROL)
                Call celdaOcultarMostrar(picCambiaConcepto, MOSTRAR_CONTROL)
            End If
            picCambiaProveedor.Visible = color
            Label21.Visible = color
            lblProveedor.Visible = color
            picCambiaConcepto.Visible = color
            picCambiaImporte.Visible = color
            picCambiarFecha.Visible = color

            PictureBox1.Visible = color
            PictureBox2.Visible = color
            Label35.Visible = color

        Else
            ' Printing is offered only while the change-state panel is hidden.
            btnImprimirGastos.Visible = True
        End If
    End Sub

    Private Sub CopyImpuestoRowToFields(sender As Object, e As DataGridViewCellEventArgs) Handles gridImpuesto.CellClick
        ' Clicks on rows at or below FILA_CABECERA, such as the header row at index -1, are
        ' ignored. Otherwise column 1 of the clicked row is copied into the pending label, the
        ' payment box and the amount box.
        If e.RowIndex > FILA_CABECERA Then

            lblPendientePago.Text = gridImpuesto.Rows(e.RowIndex).Cells(1).Value

            txtPago.Text = gridImpuesto.Rows(e.RowIndex).Cells(1).Value
            txtImporteMod.Text = gridImpuesto.Rows(e.RowIndex).Cells(1).Value

        End If
    End Sub

    '''<summary>
    ''' Creamos la lista de gastos para imprimir en el reportwiewer
    '''</summary>
    Public Function CrearListadoGastos() As List(Of DatosListados)
        ' Builds one record per grid row, hidden rows included, unlike UpdateTotals, which counts
        ' visible rows only.
        Dim tabla As New List(Of DatosListados)
        Dim fila As DataGridViewRow
        For Each fila In gridGastos.Rows
            Dim registro As New DatosListados

            registro.Fecha3 = CDate(fila.Cells("Fecha").Value)
            registro.Texto1 = CStr(fila.Cells("gastoConcepto").Value)
            registro.Texto2 = CStr(IIf(IsDBNull(fila.Cells("lblProveedor").Value), "", fila.Cells("lblProveedor").Value))
            registro.Texto4 = CStr(IIf(IsDBNull(fila.Cells("Pedido").Value), "", fila.Cells("Pedido").Value))
            ' Texto3 takes LONGITUD_LINEA_GASTO characters of LineaGasto, starting at the 1-based
            ' position INICIO_LINEA_GASTO, because Mid counts from 1.
            registro.Texto3 = Mid(CStr(fila.Cells("LineaGasto").Value), INICIO_LINEA_GASTO, LONGITUD_LINEA_GASTO)
            registro.Numerico10 = ObtenertipoimpuestoGasto(CLng(fila.Cells("TipoImpuesto").Value))

            registro.Numerico2 = CDbl(fila.Cells("gastoSinIva").Value)
            registro.Numerico3 = CDbl(fila.Cells("gastoImporteConIva").Value)
            registro.Numerico4 = CDbl(fila.Cells("Total").Value)
            registro.Numerico5 = CDbl(IIf(IsDBNull(fila.Cells("Pagado").Value), ZERO, fila.Cells("Pagado").Value))
            ' Pending per row follows the same rule as the totals box: Total minus Pagado, with a
            ' DBNull Pagado taken as ZERO. For example, a Total of 50.00 with no payment gives
            ' 50.00.
            registro.Numerico6 = CDbl(fila.Cells("Total").Value - IIf(IsDBNull(fila.Cells("Pagado").Value), ZERO, fila.Cells("Pagado").Value))
            registro.Texto5 = CStr(IIf(CBool(fila.Cells("gastoPagado").Value) = True, "Pagado", ""))
            registro.Texto10 = CStr(fila.Cells("gastoFormaPago").Value)
            registro.Texto20 = CStr(IIf(IsDBNull(fila.Cells("gastoTipoImpuesto").Value), "", fila.Cells("gastoTipoImpuesto").Value))

            registro.Texto22 = CStr(IIf(IsDBNull(fila.Cells("Vencimientos").Value), "", fila.Cells("Vencimientos").Value))
            ' The three form-level texts are copied unchanged onto every record.
            registro.Texto35 = Me._extraText35
            registro.Texto34 = Me._extraText34
            registro.Texto33 = Me._extraText33


            tabla.Add(registro)
        Next fila
        Return tabla
    End Function

    '''<summary>
    ''' Ejecuta el reportwiewer
    '''</summary>
    Private Sub ShowGastosReport(sender As Object, e As EventArgs) Handles btnImprimirGastos.Click
        ' Passes the embedded report name and a fresh list built from all grid rows at the moment
        ' of the click.
        ShowCloudReport("Gastos.Gastos.rdlc", CrearListadoGastos())
    End Sub

End Class
