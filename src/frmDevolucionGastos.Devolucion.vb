Imports ConexionBD.ConexionBD
Imports System.IO
Imports System.Windows.Forms
Imports EmbeddedResources

Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a refund for the expense in _currentExpenseId. It reads that expense row, copies any
    ''' attachment chosen in the panel, and then writes negated amounts to local tables. When
    ''' gridImpuesto has rows, it writes gastosimp, gastos and caja rows; otherwise it writes only
    ''' gastos and caja. If the expense row is not found, nothing is written, but the reader is
    ''' still closed.
    ''' </summary>
    Public Sub crearGastoDevolucion()
        Dim consulta As String = "SELECT * FROM gastos WHERE id=" & _currentExpenseId
        Dim doc_dr As DataTableReader
        doc_dr = _database.ConsultaBD_DataTableReader(consulta)

        If doc_dr.Read Then
            ' The payment is kept as text and converted with CDbl where Precio is written, so it
            ' must parse under the current culture.
            Dim dblPrecioG As String = txtPago.Text

            ' Se copia solo un archivo elegido en el panel: la factura del gasto ya está en Archivos
            If _attachmentPath.Length > 0 Then
                ' The existing file is deleted first because File.Copy without overwrite throws
                ' when the target already exists.
                If File.Exists(Application.StartupPath & "\Archivos\" & _attachmentName) Then
                    File.Delete(Application.StartupPath & "\Archivos\" & _attachmentName)
                End If
                File.Copy(_attachmentPath, Application.StartupPath & "\Archivos\" & _attachmentName)
                ' A second copy goes to an Archivos folder next to the _dataSource path, but only
                ' when that directory exists.
                If _dataSource.Length > 0 Then
                    Dim directorio As String = Path.GetDirectoryName(_dataSource)
                    If Directory.Exists(directorio) Then
                        If File.Exists(directorio & "\Archivos\" & _attachmentName) Then
                            File.Delete(directorio & "\Archivos\" & _attachmentName)
                        End If
                        File.Copy(_attachmentPath, directorio & "\Archivos\" & _attachmentName, False)
                    End If
                End If
            End If
            ' Any row in the tax grid selects this branch, but both rates are read from
            ' CurrentRow, so a current row must be set.
            If gridImpuesto.Rows.Count > 0 Then
                ' This single code becomes the id of the gastosimp and gastos rows and the
                ' id_Gasto of the caja row, which links all three.
                Dim codigo As Long = AppHelpers.UpsertLocalRecord(_database)
                Dim baseImp, impGrid1, impGrid2, prc_Imp1, prc_Imp2, imp1, imp2, imp1S As Double
                baseImp = txtPago.Text
                impGrid1 = CDbl(gridImpuesto.CurrentRow.Cells("TipoImpuesto").Value)
                impGrid2 = CDbl(gridImpuesto.CurrentRow.Cells("Campo_Imp2").Value)

                prc_Imp1 = impGrid1 / 100
                prc_Imp2 = impGrid2 / 100
                ' The payment is treated as including both taxes. For example, a payment of 121
                ' with rates 21 and 0 gives imp1 = 121 / 1.21 = 100, imp2 = 21 and imp1S = 0.
                imp1 = baseImp / (1 + prc_Imp1 + prc_Imp2)
                imp2 = imp1 * prc_Imp1
                imp1S = imp1 * prc_Imp2
                ' Only the two tax amounts are rounded; the base imp1 is written unrounded.
                imp2 = Math.Round(imp2, _decimalDigits, MidpointRounding.AwayFromZero)
                imp1S = Math.Round(imp1S, _decimalDigits, MidpointRounding.AwayFromZero)

                Dim campos As String = ""
                ' Insert_BD_Local receives alternating field names and values separated by commas,
                ' so every pair, including the last, ends with a comma.
                campos = "id," & codigo & ","
                campos &= "id_Concepto," & IIf(IsDBNull(doc_dr("id_Concepto")) = True, "", doc_dr("id_Concepto")) & ","
                campos &= "Concepto," & IIf(IsDBNull(doc_dr("Concepto")) = True, "", doc_dr("Concepto")) & ","
                campos &= "Impuestos," & 1 & ","
                ' The amounts are negated so that the refund offsets the original expense.
                campos &= "Base_Imponible," & -imp1 & ","
                campos &= "Impuesto1," & -imp2 & ","
                campos &= "Prc_Impuesto1," & impGrid1 & ","
                campos &= "Fecha_ped," & dtpFecha.Value.ToString(_dateFormat) & ","
                campos &= "codEmpleado," & AppHelpers.CurrentPermissions.codigo & ","
                campos &= "Impuesto2," & -imp1S & ","
                campos &= "Prc_Impuesto2," & impGrid2 & ","
                _database.Insert_BD_Local("gastosimp", campos, "")

                campos = "id," & codigo & ","
                campos &= "id_Concepto," & IIf(IsDBNull(doc_dr("id_Concepto")) = True, "", doc_dr("id_Concepto")) & ","
                campos &= "id_Empresa," & IIf(IsDBNull(doc_dr("id_Empresa")) = True, 0, doc_dr("id_Empresa")) & ","
                campos &= "Concepto," & IIf(IsDBNull(doc_dr("Concepto")) = True, "", doc_dr("Concepto")) & ","
                ' Precio is the negated tax-inclusive payment, Tarifa1 holds the first tax and
                ' Precio_Coste the second.
                campos &= "Precio," & -baseImp & ","
                campos &= "Tarifa1," & -imp2 & ","
                campos &= "PrcTarifa1," & 0 & ","
                campos &= "Fecha," & dtpFecha.Value.ToString(_dateFormat) & ","
                campos &= "id_FPago," & lblNomFPago.Tag & ","
                ' This branch writes _attachmentName, while the other branch keeps the original
                ' expense's Nombre_foto.
                campos &= "Nombre_foto," & _attachmentName & ","
                campos &= "Pagado,1,"
                campos &= "Img_foto," & True & ","
                campos &= "Campo_Empleado," & AppHelpers.CurrentPermissions.codigo & ","
                campos &= "Campo_Devolucion,1,"
                campos &= "Precio_Coste," & -imp1S & ","
                campos &= "Campo_Proveedor," & IIf(IsDBNull(doc_dr("Campo_Proveedor")) = True, 0, doc_dr("Campo_Proveedor")) & ","
                campos &= "Fecha_Vto," & dtpFechaPago.Value.ToString(_dateFormat) & ","
                _database.Insert_BD_Local("gastos", campos, "")

                campos = "id_Gasto," & codigo & ","
                ' Saldo comes from GetClientAmount for the new code, after the gastos row has been
                ' inserted.
                campos &= "Saldo," & AppHelpers.GetClientAmount(_database, codigo) & ","
                campos &= "Fecha," & dtpFecha.Value.ToString(_dateFormat) & ","
                campos &= "id_FPago," & lblNomFPago.Tag & ","
                campos &= "Precio," & -CDbl(dblPrecioG) & ","
                campos &= "Campo_Empleado," & AppHelpers.CurrentPermissions.codigo & ","
                campos &= "Terminal," & AppHelpers.Terminal & ","
                campos &= "Tipo,1,"
                _database.Insert_BD_Local("caja", campos, "")
            Else
                ' A DBNull Base_Imp counts as 0. That value is written unchanged as PrcTarifa1,
                ' and it is also passed with the payment to ObtenerValorImpuesto, whose result is
                ' written negated as Tarifa1.
                Dim baseImp As Double = IIf(IsDBNull(doc_dr("Base_Imp")) = True, 0, doc_dr("Base_Imp"))
                Dim imp1 As Double = ObtenerValorImpuesto(True, dblPrecioG, baseImp)
                Dim campos As String = ""
                ' In this branch the code is obtained after the tax is computed. It is still
                ' shared by the gastos row and the caja row.
                Dim codigo As Long = AppHelpers.UpsertLocalRecord(_database)
                campos = "id," & codigo & ","
                campos &= "id_Concepto," & IIf(IsDBNull(doc_dr("id_Concepto")) = True, "", doc_dr("id_Concepto")) & ","
                campos &= "id_Empresa," & IIf(IsDBNull(doc_dr("id_Empresa")) = True, 0, doc_dr("id_Empresa")) & ","
                campos &= "Concepto," & IIf(IsDBNull(doc_dr("Concepto")) = True, "", doc_dr("Concepto")) & ","
                ' Unlike the tax branch, there is no split here: Precio is simply the negated
                ' payment.
                campos &= "Precio," & -CDbl(dblPrecioG) & ","
                campos &= "Tarifa1," & -imp1 & ","
                campos &= "PrcTarifa1," & baseImp & ","
                campos &= "Fecha," & dtpFecha.Value.ToString(_dateFormat) & ","
                campos &= "id_FPago," & lblNomFPago.Tag & ","
                campos &= "Nombre_foto," & IIf(IsDBNull(doc_dr("Nombre_foto")) = True, "", doc_dr("Nombre_foto")) & ","
                campos &= "Pagado,1,"
                campos &= "Img_foto," & True & ","
                campos &= "Campo_Empleado," & AppHelpers.CurrentPermissions.codigo & ","
                campos &= "Campo_Devolucion,1,"
                campos &= "Fecha_Vto," & dtpFechaPago.Value.ToString(_dateFormat) & ","
                _database.Insert_BD_Local("gastos", campos, "")

                campos = "id_Gasto," & codigo & ","
                campos &= "Saldo," & AppHelpers.GetClientAmount(_database, codigo) & ","
                campos &= "Fecha," & dtpFecha.Value.ToString(_dateFormat) & ","
                campos &= "id_FPago," & lblNomFPago.Tag & ","
                campos &= "Precio," & -CDbl(dblPrecioG) & ","
                campos &= "Campo_Empleado," & AppHelpers.CurrentPermissions.codigo & ","
                campos &= "Terminal," & AppHelpers.Terminal & ","
                campos &= "Tipo,1,"
                _database.Insert_BD_Local("caja", campos, "")
            End If
        End If
        ' The reader is closed on both paths, whether or not a row was found.
        doc_dr.Close()
    End Sub

End Class
