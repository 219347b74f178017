' Records and edits modifications to an existing expense in the history form.
' Insertar_en_SolicitudMOD obtains a local record id, then writes two rows through
' _database.Insert_BD_Local, both keyed by that id. LimpiarModificarGasto resets the shared id,
' the partial-payment flag and the shown labels, and cmdModificar_Click sets _editMode before
' handing off to PagarModificarGasto. cargarcbProveedoresMod fills the supplier combo, and the
' three picCambia handlers toggle each read-only label against its editor.
Imports EmbeddedResources

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    Private Sub Insertar_en_SolicitudMOD(numGasto_pasado As Long, concepto_pasado As String, importe_pasado As Double)

        Dim senSql As String = ""

        ' The id is taken once and reused in both statements, so the two rows share it.
        _currentExpenseId = AppHelpers.UpsertLocalRecord(_database)

        senSql = senSql & StringTable.GetString(4370) & CStr(_currentExpenseId) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4012)
        senSql = senSql & StringTable.GetString(4047) & CStr(numGasto_pasado) & StringTable.GetString(4068)
        ' Single quotes are doubled so the text stays inside its SQL literal; for example, O'Brien
        ' becomes O''Brien.
        senSql = senSql & StringTable.GetString(4071) & Replace(concepto_pasado, "'", "''") & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4090) & CStr(importe_pasado) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(29158)
        senSql = senSql & StringTable.GetString(29181)
        ' The line row uses the same _dateFormat.
        senSql = senSql & StringTable.GetString(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4440)
        senSql = senSql & StringTable.GetString(4182)
        senSql = senSql & StringTable.GetString(4201)
        senSql = senSql & StringTable.GetString(4238)
        senSql = senSql & StringTable.GetString(4257) & AppHelpers.CurrentPermissions.codigo & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(9781)

        ' The first row must be inserted before the second statement is built, because
        ' GetClientAmount below is queried afterwards for the same id.
        _database.Insert_BD_Local(StringTable.GetString(4389), senSql, "")

        senSql = StringTable.GetString(4402) & CStr(_currentExpenseId) & StringTable.GetString(4068)
        ' This second row repeats the date and amount of the first and adds the client amount and
        ' the terminal.
        senSql = senSql & StringTable.GetString(4421) & CStr(AppHelpers.GetClientAmount(_database, _currentExpenseId)) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4440)
        senSql = senSql & StringTable.GetString(4467)
        senSql = senSql & StringTable.GetString(4488) & CStr(importe_pasado) & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4515)
        senSql = senSql & StringTable.GetString(4552) & AppHelpers.Terminal & StringTable.GetString(4068)
        senSql = senSql & StringTable.GetString(4571)

        _database.Insert_BD_Local(StringTable.GetString(4598), senSql, "")

    End Sub

    Private Sub lblNumero_TextChanged(sender As Object, e As EventArgs) Handles lblNumero.TextChanged
        ' Keeps Label31 in step with lblNumero by prefixing a fixed text to each new value.
        Label31.Text = StringTable.GetString(29214) & lblNumero.Text
    End Sub

    Private Sub LimpiarModificarGasto()

        ' The id, the partial-payment flag and the panel visibility come from embedded values
        ' rather than from literals.
        _currentExpenseId = EmbeddedDataReader.ReadInt32(26892)
        _allowPartialPayment = EmbeddedDataReader.ReadInt32(26896) <> 0

        lblNumero.Text = ""
        lblFecha.Text = ""
        lblNomProveedor.Text = ""
        lblImporteGasto.Text = ""

        frDatos.Visible = EmbeddedDataReader.ReadInt32(26900) <> 0

    End Sub

    ''' <summary>
    ''' Botón para Modificar el gasto
    ''' </summary>
    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click

        ' The mode is set before the call so PagarModificarGasto already sees it when it runs.
        _editMode = EmbeddedDataReader.ReadInt32(26904) <> 0

        PagarModificarGasto()

    End Sub

    Private Sub cargarcbProveedoresMod()

        Dim Sql As String = StringTable.GetString(29285)

        ' The client filter is appended only when idCliente exceeds the embedded threshold, and
        ' the store filter is nested inside it, so a store filter never appears without a client
        ' filter.
        If _database.idCliente > EmbeddedDataReader.ReadInt32(26908) Then

            Sql = Sql & StringTable.GetString(3445) & CStr(_database.idCliente)

            If _database.tienda > EmbeddedDataReader.ReadInt32(26912) Then

                Sql = Sql & StringTable.GetString(3482) & CStr(_database.tienda)

            End If
        End If

        Dim dtProveedores_locales As DataTable = _database.ConsultaBD_DataTable(Sql)

        ' DataSource is assigned first, and the display and value columns are then named from the
        ' same table.
        cbProveedoresMod.DataSource = dtProveedores_locales
        cbProveedoresMod.DisplayMember = StringTable.GetString(3790)
        cbProveedoresMod.ValueMember = StringTable.GetString(3803)

    End Sub

    ''' <summary>
    ''' Modificar el proveedor
    ''' </summary>
    Private Sub picCambiaProveedor_Click(sender As Object, e As EventArgs) Handles picCambiaProveedor.Click

        ' Visibility is set before Focus, because Focus has no effect on a hidden control.
        lblProveedor.Visible = EmbeddedDataReader.ReadInt32(26916) <> 0
        cbProveedoresMod.Visible = EmbeddedDataReader.ReadInt32(26920) <> 0

        cbProveedoresMod.Focus()

    End Sub

    ''' <summary>
    ''' Modificar el CONCEPTO
    ''' </summary>
    Private Sub picCambiaConcepto_Click(sender As Object, e As EventArgs) Handles picCambiaConcepto.Click

        ' The same label-to-editor swap as for the supplier, applied to the concept.
        lblconcepto.Visible = EmbeddedDataReader.ReadInt32(26924) <> 0
        txtConceptoMod.Visible = EmbeddedDataReader.ReadInt32(26928) <> 0

        txtConceptoMod.Focus()

    End Sub

    ''' <summary>
    ''' Modificar el Importe
    ''' </summary>
    Private Sub picCambiaImporte_Click(sender As Object, e As EventArgs) Handles picCambiaImporte.Click

        ' The same swap is applied to the pending amount and its editor.
        lblPendientePago.Visible = EmbeddedDataReader.ReadInt32(26932) <> 0
        txtImporteMod.Visible = EmbeddedDataReader.ReadInt32(26936) <> 0

        txtImporteMod.Focus()

    End Sub
End Class
