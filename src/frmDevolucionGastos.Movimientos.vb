Imports EmbeddedResources

Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Carga el Grid de movimientos y prepara el primer proveedor que se mostrará en los combos para su busqueda, modificación..
    ''' </summary>
    ''' <param name="cnxBD">Obejto Conexion para realizar las consultas a la BBDD local</param>
    ''' <param name="IdProveedor">Codigo del proveedor que se abre por defecto. Los datos que se cargan en el grid son todos los movimientos de todos los proveedores, pero si inicialmente se le pide añadir uno nuevo, en la ventana emergente aparecerá cargado el proveedor que se estaba visualizando.</param>
    ''' <param name="grdData">datagridview donde se van a cargar las devoluciones.</param>
    Friend Sub LoadExpenseRows(cnxBD As ConexionBD.ConexionBD, IdProveedor As Long, grdData As DataGridView)
        Dim SQL As String = ""
        Dim Importe As Double
        Dim IDMovimiento As Long

        SQL = StringTable.msg(26354) & CStr(IdProveedor)

        ' The store filter is only added inside the client filter, so a store is never filtered on
        ' when idCliente is 0.
        If cnxBD.idCliente > 0 Then
            SQL &= StringTable.msg(27934) & "" & CStr(cnxBD.idCliente)
            If cnxBD.tienda > TODAS_TIENDAS Then
                SQL &= StringTable.msg(28068) & CStr(cnxBD.tienda)
            End If
        End If


        SQL &= " order by Numero asc"

        Dim dtApuntes As DataTable

        dtApuntes = cnxBD.ConsultaBD_DataTable(SQL)
        For Each dr As DataRow In dtApuntes.Rows
            ' This is overwritten on every row, so after the loop it holds the id of the last row
            ' (the highest Numero), and that is the id InsertReturnRecord receives below.
            IDMovimiento = CLng(dr(StringTable.msg(13258)))

            ' _decimalDigits is the number of decimal places here, so it must stay within 0 to 15 or
            ' Math.Round throws; with 2, a pending 12.345 becomes 12.35 because midpoints round
            ' away from zero.
            Importe = Math.Round(GetPendingAmount(cnxBD, IdProveedor, IDMovimiento), _decimalDigits, MidpointRounding.AwayFromZero)

            ' A negative pending amount leaves the row's column with the value the query returned.
            If Importe >= 0 Then
                dr(StringTable.msg(28285)) = Importe
            End If
        Next
        grdData.DataSource = dtApuntes

        ' An empty result inserts nothing and does not reload.
        If grdData.Rows.Count = 0 Then
            'vacio --> hacer NADA
        Else
            If grdData.Rows(0).Cells(StringTable.msg(13065)).Value.ToString.Length > 0 And Not grdData.Rows(0).Cells(StringTable.msg(13142)).Value.ToString = "&nbsp;" Then
                InsertReturnRecord(cnxBD, IDMovimiento)
                ' This reloads the grid for the same supplier after the insert, and the call
                ' repeats whenever the first row still meets the condition above.
                LoadExpenseRows(cnxBD, IdProveedor, grdData)
            End If
        End If

    End Sub

    Private Sub InsertReturnRecord(cnxBD As ConexionBD.ConexionBD, idMovimiento As Long)
        Dim tblRegistro As DataTableReader
        Dim SqlRegistro As String
        SqlRegistro = StringTable.msg(28296) & idMovimiento
        tblRegistro = cnxBD.ConsultaBD_DataTableReader(SqlRegistro)

        ' If no record exists for the movement, nothing is inserted.
        If tblRegistro.Read Then
            Dim SqlCosteGastos As String

            SqlCosteGastos = StringTable.msg(4370) & idMovimiento & StringTable.msg(4068)

            'Insert en la tabla de Facturas de Compra
            SqlCosteGastos &= StringTable.msg(28426)

            SqlCosteGastos &= StringTable.msg(4357) & tblRegistro.Item(StringTable.msg(6390)).ToString.Replace("'", "''") & StringTable.msg(4068)
            SqlCosteGastos &= StringTable.msg(4488) & tblRegistro.Item(StringTable.msg(1054)).ToString.Replace("'", "''") & StringTable.msg(4068)
            SqlCosteGastos &= StringTable.msg(28449)
            SqlCosteGastos &= StringTable.msg(4515)
            ' A null value is written as 0, and a number always with a decimal point.
            SqlCosteGastos &= StringTable.msg(28470) & Convert.ToString(IIf(IsDBNull(tblRegistro.Item(StringTable.msg(28489))), 0, tblRegistro.Item(StringTable.msg(28489))), Globalization.CultureInfo.InvariantCulture) & StringTable.msg(4068)
            SqlCosteGastos &= StringTable.msg(28506)
            SqlCosteGastos &= StringTable.msg(28533) & AppHelpers.Terminal & StringTable.msg(4068)
            SqlCosteGastos &= StringTable.msg(4571)
            Dim resultado As Integer
            resultado = cnxBD.Insert_BD_Local(StringTable.msg(28552), SqlCosteGastos, "")

        End If

    End Sub


    ''' <summary>
    ''' Devuelve el importe susceptible de ser devuelto de un gasto, sólo se exluiran devoluciones posteriores al gasto.
    ''' </summary>
    ''' <param name="cnxBD"></param>
    ''' <param name="IdProveedor"></param>
    ''' <param name="IDMovimiento"></param>
    ''' <returns></returns>
    Friend Function GetPendingAmount(cnxBD As ConexionBD.ConexionBD, IdProveedor As Long, IDMovimiento As Long) As Double
        Dim Pendiente As Double = 0
        Dim SQL As String = StringTable.msg(28601) & IdProveedor
        ' An id of 0 or less leaves out the movement filter, so the query covers the whole
        ' supplier.
        If IDMovimiento > 0 Then SQL &= StringTable.msg(28911) & "" & IDMovimiento

        If cnxBD.idCliente > 0 Then
            SQL &= StringTable.msg(28946) & "" & cnxBD.idCliente
            If cnxBD.tienda > TODAS_TIENDAS Then
                SQL &= StringTable.msg(29029) & CStr(cnxBD.tienda)
            End If
        End If

        Dim tblRegistro As DataTableReader
        tblRegistro = cnxBD.ConsultaBD_DataTableReader(SQL)

        If tblRegistro.Read Then
            Dim Facturado As Double = IIf(IsDBNull(tblRegistro(StringTable.msg(29106))), 0, tblRegistro(StringTable.msg(29106)))
            Dim Devuelto As Double = IIf(IsDBNull(tblRegistro(StringTable.msg(29135))), 0, tblRegistro(StringTable.msg(29135)))
            ' Pending is billed minus returned; for example, 100 billed and 30 returned gives 70.
            ' Null columns count as 0.
            Pendiente = Facturado - Devuelto
            ' With nothing billed the result is 0, even if returns exist.
            If Facturado = 0 Then Pendiente = 0
        End If

        ' When no row comes back, this returns 0.
        Return Pendiente
    End Function

    ''' <summary>
    ''' The movements panel and the data panel are shown one at a time.
    ''' </summary>
    Private Sub ToggleSections(sender As Object, e As EventArgs) Handles Button3.Click

        frMovimientos.Visible = False
        frDatos.Visible = True
    End Sub

    Private Sub OnNoOpEvent(sender As Object, e As EventArgs) Handles lblHasta.Click

    End Sub

    Private Sub InsertMovement(IDMovimiento As Long, Concepto As String, Importe As Double)

        Dim SQL As String = ""

        ' Both statements below use this id, so it must be obtained before either is built.
        _currentExpenseId = AppHelpers.UpsertLocalRecord(_database)
        SQL &= StringTable.msg(4370) & _currentExpenseId & StringTable.msg(4068)

        SQL &= StringTable.msg(4012)

        SQL &= StringTable.msg(4047) & IDMovimiento & StringTable.msg(4068)
        ' Single quotes are doubled so the concept stays inside its SQL literal.
        SQL &= StringTable.msg(4071) & Replace(Concepto, "'", "''") & StringTable.msg(4068)
        ' Importe is written with a decimal point whatever the culture.
        SQL &= StringTable.msg(4090) & Importe.ToString(Globalization.CultureInfo.InvariantCulture) & StringTable.msg(4068)

        'Insert en la tabla de registros entradaSalida
        SQL &= StringTable.msg(29158)

        SQL &= StringTable.msg(29181)
        ' Both inserts format the date with the same _dateFormat, so the two tables get the same
        ' value.
        SQL &= StringTable.msg(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.msg(4068)
        SQL &= StringTable.msg(4440)
        SQL &= StringTable.msg(4182)

        SQL &= StringTable.msg(4201)
        SQL &= StringTable.msg(4238)
        SQL &= StringTable.msg(4257) & AppHelpers.CurrentPermissions.codigo & StringTable.msg(4068)

        SQL &= StringTable.msg(9781)

        Dim resultado As Integer
        resultado = _database.Insert_BD_Local(StringTable.msg(4389), SQL, "")

        'Insert en la tabla de Facturas de Compra
        SQL = StringTable.msg(4402) & _currentExpenseId & StringTable.msg(4068)
        SQL &= StringTable.msg(4421) & AppHelpers.GetClientAmount(_database, _currentExpenseId) & StringTable.msg(4068)

        SQL &= StringTable.msg(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.msg(4068)
        SQL &= StringTable.msg(4440)
        SQL &= StringTable.msg(4467)
        SQL &= StringTable.msg(4488) & Importe & StringTable.msg(4068)
        SQL &= StringTable.msg(4515)
        SQL &= StringTable.msg(4552) & AppHelpers.Terminal & StringTable.msg(4068)
        SQL &= StringTable.msg(4571)

        _database.Insert_BD_Local(StringTable.msg(4598), SQL, "")


    End Sub

    Private Sub UpdateNumeroLabel(sender As Object, e As EventArgs) Handles lblNumero.TextChanged
        ' Label31 follows every change of lblNumero, including the empty text set by ResetForm.
        Label31.Text = StringTable.msg(29214) & lblNumero.Text
    End Sub


    ''' <summary>
    ''' Returns the form to a new-entry state, with no current expense and refunds allowed.
    ''' </summary>
    Private Sub ResetForm()

        _currentExpenseId = 0
        _canRefund = True
        lblNumero.Text = ""
        lblFecha.Text = ""
        lblNomProveedor.Text = ""
        lblImporteGasto.Text = ""
        frDatos.Visible = True

    End Sub

    Private Sub EnableReturnButton(sender As Object, e As EventArgs) Handles cmdModificar.Click
        _editMode = True
        SetMiniImagenBoton(cmdDevolverGasto, My.Resources.grabar)

    End Sub


    Private Sub LoadProveedores()
        Dim SQLP As String = StringTable.msg(29285)
        If _database.idCliente > 0 Then
            ' As with the other queries, the store condition applies only when a client is set.
            SQLP &= StringTable.msg(3445) & "" & _database.idCliente
            If _database.tienda > TODAS_TIENDAS Then
                SQLP &= StringTable.msg(3482) & CStr(_database.tienda)
            End If
        End If

        Dim DatosP As DataTable = _database.ConsultaBD_DataTable(SQLP)

        cbProveedoresMod.DataSource = DatosP
        cbProveedoresMod.DisplayMember = StringTable.msg(3790)
        cbProveedoresMod.ValueMember = StringTable.msg(3803)
    End Sub

    Private Sub ShowProveedorFields(sender As Object, e As EventArgs) Handles picCambiaProveedor.Click
        lblProveedor.Visible = True
        cbProveedoresMod.Visible = True
        cbProveedoresMod.Focus()
    End Sub

    Private Sub ShowConceptoFields(sender As Object, e As EventArgs) Handles picCambiaConcepto.Click
        lblconcepto.Visible = True
        txtConceptoMod.Visible = True
        txtConceptoMod.Focus()
    End Sub

    Private Sub ShowImporteFields(sender As Object, e As EventArgs) Handles picCambiaImporte.Click
        lblPendientePago.Visible = True
        txtImporteMod.Visible = True
        txtImporteMod.Focus()
    End Sub

    ' Porcentaje de impuesto como fracción (21 da 0,21); la fecha es la de la compra del gasto.
    Private Function PorcentajeCuota(porcentaje As Object, fecha As Date) As Double
        If IsDBNull(porcentaje) OrElse IsNothing(porcentaje) Then Return 0
        Return CDbl(porcentaje) / 100
    End Function

    ' El proveedor tiene que tener nombre y, al pagar, la fecha de pago no puede ser anterior al gasto.
    Private Sub ValidateStateChange()
        If Trim(lblProveedor.Text) = "" Then
            MsgBox("El gasto no tiene proveedor.", vbOKOnly, TITULO_ATENCION)
        End If
        If lblNomFPago.Tag > FORMAPAGO_POR_DEFECTO AndAlso dtpFechaPago.Value.Date < dtpFechaGasto.Value.Date Then
            MsgBox("La fecha de pago es anterior a la fecha del gasto.", vbOKOnly, TITULO_ATENCION)
        End If
    End Sub

    ' Pone la imagen en pequeño a la izquierda del texto del botón.
    Private Sub SetMiniImagenBoton(boton As Button, imagen As Image)
        boton.Image = New Bitmap(imagen, 16, 16)
        boton.ImageAlign = ContentAlignment.MiddleLeft
    End Sub

    Private Sub FocusFechaGasto(sender As Object, e As EventArgs) Handles picCambiarFecha.Click
        dtpFechaGasto.Focus()
    End Sub

    Private Sub FocusFechaPago(sender As Object, e As EventArgs) Handles PictureBox2.Click
        dtpFechaPago.Focus()
    End Sub

    ' Elige el archivo que se adjunta a la devolución (crearGastoDevolucion lo copia a Archivos).
    Private Sub BrowseForFile(sender As Object, e As EventArgs) Handles btnModImg.Click, cmdArchivo.Click
        Dim opendialog As New OpenFileDialog()
        opendialog.Title = "Archivo adjunto"
        opendialog.RestoreDirectory = True
        If opendialog.ShowDialog() = DialogResult.OK Then
            _attachmentPath = opendialog.FileName
            _attachmentName = System.IO.Path.GetFileName(_attachmentPath)
            lblNomAdjunto.Text = _attachmentName
            lblNomAdjunto.Visible = True
        End If
    End Sub

    Private Sub ClearHighlightOnLeave(sender As Object, e As EventArgs) Handles txtImporteMod.LostFocus, txtConceptoMod.LostFocus, cbProveedoresMod.LostFocus
        sender.BackColor = Color.White
    End Sub

    Private Sub OpenVideo(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        If _applyPaymentFilter Then
            System.Diagnostics.Process.Start("https://www.youtube.com/watch?v=f_W9G4zKCgo")
        Else
            System.Diagnostics.Process.Start("https://www.youtube.com/watch?v=IF0SWsxgoCI")
        End If
    End Sub

    ' Mientras el panel de cambio de estado está abierto no se cambian los criterios de la lista.
    Private Sub UpdateChangeStateVisibility(sender As Object, e As EventArgs) Handles frCambioEstado.VisibleChanged
        cmdHistorial.Visible = Not frCambioEstado.Visible
        PictureBox2.Visible = _editMode
    End Sub

    ' La celda "Eliminar" del histórico borra ese pago del gasto, tras confirmarlo.
    Private Sub DeletePaymentOnConfirm(sender As Object, e As DataGridViewCellEventArgs) Handles gridHistPagos.CellClick
        If e.RowIndex > -1 AndAlso e.ColumnIndex = gridHistPagos.Columns("Eliminar").Index Then
            Dim idPago As Long = gridHistPagos.Rows(e.RowIndex).Cells("numPago").Value
            If MsgBox("¿ Está usted seguro de que desea eliminar el pago " & idPago & "?", vbYesNoCancel, "Borrar Pago") = MsgBoxResult.Yes Then
                _database.Delete_BD_Local("dBGastos", "idPadre = " & _currentExpenseId & " AND numPago = " & idPago)
                LoadPaymentHistory()
            End If
        End If
    End Sub

    ' La línea de impuesto pulsada da el importe a pagar.
    Private Sub CopyImpuestoRowToFields(sender As Object, e As DataGridViewCellEventArgs) Handles gridImpuesto.CellClick
        If e.RowIndex > -1 Then
            lblPendientePago.Text = gridImpuesto.Rows(e.RowIndex).Cells("BaseIvaIncluido").Value
            txtPago.Text = lblPendientePago.Text
            txtImporteMod.Text = lblPendientePago.Text
        End If
    End Sub

End Class
