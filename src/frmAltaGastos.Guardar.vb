Imports System.IO
Imports EmbeddedResources

Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    ' ----------------- VARIABLES GLOBALES - PRIVADAS ---------------------- -

    Private Sub SaveExpense(sender As System.Object, e As System.EventArgs) Handles cmdGuardar.Click
        Dim BaseImponible As Double
        Dim Total As Double
        Dim TotalIVA As Double
        Dim cadFila As String
        Dim cad As String
        Dim IdH_Facturas_Pendientes As Long
        Dim cadHistorico As String

        ' The first check's Boolean result becomes 1 or 0 and is compared with a stored integer.
        ' Only a match lets the save go on. Any other result skips straight to the limit dialog at
        ' the Else branch.
        If If(_utilities.ComprobarLimiteItems(StringTable.GetString(3999), dtpFecha.Value), 1, 0) = EmbeddedDataReader.ReadInt32(8984) Then
            ' Nothing is copied or written unless IsFormValid returns True. A failed check leaves
            ' the form as it was.
            If IsFormValid() Then

                ' For an invoice, the supplier id is replaced with a stored value, so any supplier
                ' picked on the panel is not saved.
                If _isInvoice Then
                    _supplierId = EmbeddedDataReader.ReadInt32(8988)
                End If

                ' ClearForm sets _attachmentFileName to "". The copy happens only when the name is
                ' longer than the stored threshold.
                If _attachmentFileName.Length > EmbeddedDataReader.ReadInt32(8992) Then
                    ' File.Copy without the overwrite flag throws IOException if the destination
                    ' exists, so any earlier copy is deleted first.
                    If System.IO.File.Exists(Application.StartupPath + StringTable.GetString(9210) + _attachmentFileName) Then
                        System.IO.File.Delete(Application.StartupPath + StringTable.GetString(9210) + _attachmentFileName)
                    End If
                    System.IO.File.Copy(_attachmentPath, Application.StartupPath + StringTable.GetString(9210) + _attachmentFileName)
                    ' A second copy goes to the folder that holds _dataSource. It is made only
                    ' when that path is long enough and its directory exists.
                    If _dataSource.Length > EmbeddedDataReader.ReadInt32(8996) Then
                        Dim file As String = Path.GetDirectoryName(_dataSource)

                        If Directory.Exists(file) Then
                            If System.IO.File.Exists(file + StringTable.GetString(9210) + _attachmentFileName) Then
                                System.IO.File.Delete(file + StringTable.GetString(9210) + _attachmentFileName)
                            End If
                            ' The overwrite argument comes from a stored integer, and CBool turns
                            ' any nonzero value into True.
                            System.IO.File.Copy(_attachmentPath, file + StringTable.GetString(9210) + _attachmentFileName, CBool(EmbeddedDataReader.ReadInt32(9000)))
                        End If
                    End If

                End If
                ' The three totals start from stored values, and each grid row adds to them. For
                ' example, rows with tax 21 and 10.5 add 31.5 to TotalIVA's starting value.
                BaseImponible = EmbeddedDataReader.ReadDouble(9004)
                TotalIVA = EmbeddedDataReader.ReadDouble(9012)
                Total = EmbeddedDataReader.ReadDouble(9020)

                cadFila = ""
                cad = ""

                ' This id must be taken before the loop because every detail row, the header and
                ' both movement records use it as their key.
                IdH_Facturas_Pendientes = AppHelpers.UpsertLocalRecord(_database)

                ' Each grid row becomes a separate insert. The header below is inserted after all
                ' the rows.
                For Each fila As DataGridViewRow In gridImpuesto.Rows
                    With fila
                        ' Cell values are Object, so these additions rely on late-bound numeric
                        ' conversion of whatever the cell holds.
                        TotalIVA = TotalIVA + .Cells(StringTable.GetString(8891)).Value
                        Total = Total + .Cells(StringTable.GetString(8790)).Value
                        BaseImponible = BaseImponible + .Cells(StringTable.GetString(9227)).Value
                        ' cadFila is reassigned here rather than appended to, so each insert
                        ' carries only its own row. Every field ends with the same separator
                        ' string.
                        cadFila = StringTable.GetString(9252) & IdH_Facturas_Pendientes & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9279) & .Cells(StringTable.GetString(8633)).Value & StringTable.GetString(4068)
                        ' The zero-based grid position is stored as the line's order.
                        cadFila = cadFila & StringTable.GetString(9320) & fila.Index & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9343) & .Cells(StringTable.GetString(9370)).Value & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9395) & .Cells(StringTable.GetString(8891)).Value & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9420) & .Cells(StringTable.GetString(8790)).Value & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9447) & .Cells(StringTable.GetString(8753)).Value & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9484) & dtpFecha.Value.ToString(_dateFormat) & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9505) & AppHelpers.CurrentPermissions.codigo & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9532) & .Cells(StringTable.GetString(9227)).Value & StringTable.GetString(4068)
                        cadFila = cadFila & StringTable.GetString(9567) & .Cells(StringTable.GetString(9612)).Value & StringTable.GetString(4068)
                    End With
                    _database.Insert_BD_Local(StringTable.GetString(9645), cadFila, "")
                Next

                ' The header is built after the loop because it uses the accumulated totals.
                cad = cad & StringTable.GetString(4370) & IdH_Facturas_Pendientes & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(9674) & DocumentNumberBox.Text & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4047) & _supplierId & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4071) & cbConceptos.Text & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4090) & TotalIVA & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4107) & Total & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4126) & EmbeddedDataReader.ReadInt32(9028) & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(9707) & _paymentMethodId & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(9728) & _attachmentFileName & StringTable.GetString(4068)
                ' The document type text depends only on optFactura.
                cad = cad & StringTable.GetString(9745) & IIf(optFactura.Checked, StringTable.GetString(7512), StringTable.GetString(7478)) & StringTable.GetString(4068)
                ' Concatenating a Boolean writes its text form, True or False.
                cad = cad & StringTable.GetString(9766) & optPagado.Checked & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4257) & AppHelpers.CurrentPermissions.codigo & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(9781)
                cad = cad & StringTable.GetString(9806) & txtObs.Text & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(9831) & BaseImponible & StringTable.GetString(4068)
                ' The due date goes into the header only for a pending expense.
                If optPendiente.Checked Then
                    cad = cad & StringTable.GetString(9858) & dtpFechaPago.Value.ToString(_dateFormat) & StringTable.GetString(4068)
                End If
                If _isInvoice Then
                    cad = cad & StringTable.GetString(9879)
                Else
                    cad = cad & StringTable.GetString(9910)
                End If
                _database.Insert_BD_Local(StringTable.GetString(4389), cad, "")

                ' The history entry uses the current clock date and time, not the expense date
                ' from dtpFecha.
                cadHistorico = StringTable.GetString(4357) & System.DateTime.Now.ToString(_dateFormat) & StringTable.GetString(4068)
                cadHistorico = cadHistorico & StringTable.GetString(4647) & System.DateTime.Now.ToShortTimeString & StringTable.GetString(4068)
                cadHistorico = cadHistorico & StringTable.GetString(9941) & cbConceptos.Text & StringTable.GetString(4719) & TotalIVA & StringTable.GetString(4068)
                cadHistorico = cadHistorico & StringTable.GetString(4257) & AppHelpers.CurrentPermissions.codigo & StringTable.GetString(4068)
                _database.Insert_BD_Local(StringTable.GetString(4746), cadHistorico, "")

                ' cad is reset here, not appended to, to start the first movement record.
                ' GetClientAmount is called with the new id after the inserts above.
                cad = StringTable.GetString(4402) & IdH_Facturas_Pendientes & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4421) & AppHelpers.GetClientAmount(_database, IdH_Facturas_Pendientes) & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4357) & dtpFecha.Value.ToString(_dateFormat) & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4440)
                cad = cad & StringTable.GetString(4467)
                cad = cad & StringTable.GetString(4488) & TotalIVA & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4515)
                cad = cad & StringTable.GetString(4552) & AppHelpers.Terminal & StringTable.GetString(4068)
                cad = cad & StringTable.GetString(4571)
                _database.Insert_BD_Local(StringTable.GetString(4598), cad, "")

                ' A second movement record is written only for a paid expense. It carries the
                ' payment date and payment method rather than the expense date.
                If optPagado.Checked Then
                    cad = StringTable.GetString(4402) & IdH_Facturas_Pendientes & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(4421) & AppHelpers.GetClientAmount(_database, IdH_Facturas_Pendientes) & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(4357) & dtpFechaPago.Value.ToString(_dateFormat) & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(9707) & _paymentMethodId & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(4090) & TotalIVA & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(4552) & AppHelpers.Terminal & StringTable.GetString(4068)
                    cad = cad & StringTable.GetString(4571)
                    _database.Insert_BD_Local(StringTable.GetString(4598), cad, "")
                End If

                ' ClearForm runs before the visibility settings below so its own resets do not
                ' override them.
                ClearForm()

                lblInfoGuardado.Visible = CBool(EmbeddedDataReader.ReadInt32(9060))
                cmdGuardar.Visible = CBool(EmbeddedDataReader.ReadInt32(9064))
                cmdSiguiente.Visible = CBool(EmbeddedDataReader.ReadInt32(9068))
                tmrInfoGuardado.Enabled = CBool(EmbeddedDataReader.ReadInt32(9072))
                frTipoGasto.Visible = CBool(EmbeddedDataReader.ReadInt32(9076))

                ' OnNewExpenseClick also empties the grid and the notes, which ClearForm leaves
                ' alone. Its visibility settings for frTipoGasto and cmdSiguiente are the ones
                ' that stay.
                OnNewExpenseClick(cmdNuevoGasto, Nothing)

            End If
        Else
            ' The warning dialog gets the same string key that the limit check used.
            Dim lim As New Avisos.frmAvisoLimite(StringTable.GetString(3999))
            lim.ShowDialog()
        End If

    End Sub

End Class
