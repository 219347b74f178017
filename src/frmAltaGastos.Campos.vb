Imports Comprobaciones.Comprobaciones
Imports FormasPago.FormasPago
Imports System.Math
Imports System.IO
Imports Proveedores.Proveedores
Imports Avisos.Avisos
Imports PermisosEmpleado
Imports Utilidades.Log.Log

Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form


    '-------------------------------------------------------
    'PRIVADO
    'Comprobamos si existen los datos minimos obligatorios
    'para guardar el gasto
    '-------------------------------------------------------
    Private Function IsFormValid() As Boolean
        ' The checks run in this order, and only the first failing one shows its message and moves
        ' focus or highlights its field. The result stays False unless every check passes.
        Dim retorno As Boolean = False
        If optFactura.Checked = True Or optTicket.Checked = True Then
            ' A _supplierId of -1 or less is treated as no supplier selected.
            If _supplierId > -1 Then
                If cbConceptos.Text.Length > 0 Then
                    ' Once the amounts are in the tax grid (adding a line clears these boxes), the grid
                    ' stands for them.
                    If txtImporte.Text.Length > 0 Or gridImpuesto.RowCount > 0 Then
                        If txtTipoImpuesto.Text.Length > 0 Or gridImpuesto.RowCount > 0 Then
                            If txtTipoRecargoEquiv.Text.Length > 0 Or gridImpuesto.RowCount > 0 Then
                                If optPagado.Checked = True Or optPendiente.Checked = True Then
                                    ' Paid needs a chosen payment method, and pending needs
                                    ' nothing more. Paid with no payment method reaches the Else
                                    ' branch and highlights the payment panel.
                                    If optPagado.Checked = True And _paymentMethodId > 0 Then
                                        retorno = True
                                    ElseIf optPendiente.Checked = True Then
                                        retorno = True
                                    Else
                                        MsgBox("Debe indicar la forma de pago del documento, para poder hacer el seguimiento del mismo", MsgBoxStyle.Exclamation, "Aviso")
                                        frFPago.BackColor = Color.Yellow
                                    End If
                                Else
                                    MsgBox("Debe indicar si el gasto está o no pagado", MsgBoxStyle.Exclamation, "Aviso")
                                End If
                            Else
                                MsgBox("Debe indicar el porcentaje de recargo de equivalencia", MsgBoxStyle.Exclamation, "Aviso")
                                txtTipoRecargoEquiv.Focus()
                            End If
                        Else
                            MsgBox("Debe indicar el tipo de impuesto aplicado", MsgBoxStyle.Exclamation, "Aviso")
                            txtTipoImpuesto.Focus()
                        End If
                    Else
                        MsgBox("No se ha indicado el importe", MsgBoxStyle.Exclamation, "Aviso")
                        txtImporte.Focus()
                    End If
                Else
                    MsgBox("No ha seleccionado un concepto de gasto", MsgBoxStyle.Exclamation, "Aviso")
                    cbConceptos.Focus()
                End If
            Else
                MsgBox("Debe seleccionar un proveedor", MsgBoxStyle.Exclamation, "Aviso")
                frProveedores.BackColor = Color.Yellow
            End If

        Else
            MsgBox("Debe completar los campos obligatorios, para poder guardar el gasto", MsgBoxStyle.Exclamation, "Aviso")
        End If
        Return retorno
    End Function

    '-----------------------------------------------------
    'FOCUS ENTER campo
    '-----------------------------------------------------
    Private Sub HighlightStatusPanel(sender As Object, e As EventArgs) Handles cbConceptos.GotFocus, txtImporte.GotFocus, DocumentNumberBox.GotFocus, txtTipoImpuesto.GotFocus, txtNeto.GotFocus
        ' Panel4 takes the supplier panel's color, so it turns yellow too after a failed supplier
        ' check.
        Panel4.BackColor = frProveedores.BackColor
        ' sender is late-bound here, so every listed control must expose BackColor.
        sender.BackColor = Color.Yellow
        ' Update repaints at once so the highlight shows before any further work.
        sender.Update()

    End Sub

    '-----------------------------------------------------
    'FOCUS LEAVE campo
    '-----------------------------------------------------
    Private Sub ResetControlColor(sender As Object, e As EventArgs) Handles cbConceptos.LostFocus, txtImporte.LostFocus, DocumentNumberBox.LostFocus, txtTipoImpuesto.LostFocus, txtNeto.LostFocus
        sender.BackColor = Color.White
    End Sub


    Private Sub BrowseAttachment(sender As Object, e As EventArgs) Handles cmdArchivo.Click

        'Variable de tipo OpenFileDialog
        Dim dlgAbrir As New OpenFileDialog

        'Configuramos el control de diálogo. Título, ruta inicial, filtro de extensiones y tipo de visualización.
        dlgAbrir.Title = "SELECCIONAR ARCHIVO"
        dlgAbrir.InitialDirectory = "C:"
        dlgAbrir.FilterIndex = 2
        ' RestoreDirectory resets the process current directory after the dialog closes.
        dlgAbrir.RestoreDirectory = True

        'Mostramos.
        Dim DialogResult As DialogResult = dlgAbrir.ShowDialog()
        'Tratamos la selección.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Try
                Dim ruta As String = dlgAbrir.FileName
                If ruta.Length > 0 Then
                    ' The full path is kept for the attachment, while only the file name is shown
                    ' and stored in _attachmentFileName.
                    _attachmentPath = ruta
                    _attachmentFileName = Path.GetFileName(ruta)
                    lblNomAdjunto.Text = _attachmentFileName
                    lblNomAdjunto.Visible = True
                End If
            Catch ex As Exception
                MessageBox.Show("Error al leer archivo ->" + ex.Message)
            End Try
        End If
    End Sub

    Private Sub FilterNumericKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress, txtTipoImpuesto.KeyPress, txtNeto.KeyPress, txtTipoRecargoEquiv.KeyPress
        Dim com As New Comprobaciones.Comprobaciones
        ' The typed character is replaced by whatever textoNumericoNegativo returns for this box.
        e.KeyChar = com.textoNumericoNegativo(e.KeyChar, sender, EmbeddedResources.AppHelpers.TaxRate)
    End Sub


    '-----------------------------------------------------
    'PRIVADO
    'Buscamos el tipo de recargo de equivalencia asociado
    'al tipo de impuesto devuelto por el gestor de facturas
    '-----------------------------------------------------
    Private Sub ApplyTaxVisibility()

        '--------------- RECARGO DE EQUIVALENCIA --------------------------------
        'Buscamos el recargo de equivalencia asociado a dicho tipo de impuesto
        Dim sqlP As String
        sqlP = "SELECT * FROM impuestos WHERE tipoImpuesto >0 AND impuesto='general'"

        ' The client filter is added only when idCliente > 0, and the shop filter only when both
        ' idCliente and tienda are > 0.
        If _database.idCliente > 0 Then
            sqlP = sqlP & " AND idcliente = " & _database.idCliente
            If _database.tienda > 0 Then
                sqlP = sqlP & " AND tienda = " & _database.tienda
            End If
        End If


        'Abrimos una conexión con la base de datos
        Dim dataReaderP As DataTableReader
        dataReaderP = _database.ConsultaBD_DataTableReader(sqlP)

        If dataReaderP.Read() = True Then
            ' Only the first matching row is read. A null tipoImpuesto becomes 0. This shared
            ' TaxRate is the value FilterNumericKeyPress passes to textoNumericoNegativo.
            EmbeddedResources.AppHelpers.TaxRate = IIf(IsDBNull(dataReaderP.Item("tipoImpuesto")), 0, dataReaderP.Item("tipoImpuesto"))
            If IsDBNull(dataReaderP.Item("idGasto")) = False Then
                ' _hideSurcharge is set only when a row exists and idGasto is not null. Otherwise
                ' it keeps its previous value.
                _hideSurcharge = dataReaderP.Item("idGasto")
            End If
        End If

        'Cerramos conexion BD
        dataReaderP.Close()

        '----------------------------------------------------------------------
        'Ruta de la BBDD asignada al usuario
        If _database.conexion.ConnectionString.Contains("data source=") = True Then
            If _database.conexion.ConnectionString.Contains(";password=") = True Then
                Dim fin = _database.conexion.ConnectionString.Split(";"c)
                ' This takes the second ';'-separated segment. For example, "provider=x;data
                ' source=C:\db.mdb;password=y" gives "C:\db.mdb". Both Contains checks are
                ' case-sensitive.
                _dataSource = fin(1)
                _dataSource = _dataSource.Replace("data source=", "")
            End If
        End If

        ' Only the text "si" in any letter case hides the surcharge labels and field and shows the
        ' tipoImpuesto grid column. Any other value leaves the current visibility unchanged.
        If LCase(_hideSurcharge) = "si" Then
            Label33.Visible = False
            Label34.Visible = False
            Label35.Visible = False
            lblRecargoEquivalencia.Visible = False
            txtTipoRecargoEquiv.Visible = False
            gridImpuesto.Columns("tipoImpuesto").Visible = True

        End If

    End Sub


    '-----------------------------------------------------
    'PRIVADO
    'Ocultamos el label de informacion
    '-----------------------------------------------------
    Private Sub HideSavedInfo(sender As Object, e As EventArgs) Handles tmrInfoGuardado.Tick
        ' The first tick after a save hides the notice and stops the timer.
        lblInfoGuardado.Visible = False
        tmrInfoGuardado.Enabled = False
    End Sub

    Private Sub OnHistoryPanelPaint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub MakeLabelTransparent(sender As Object, e As PaintEventArgs) Handles Label8.Paint, Label4.Paint, Label3.Paint, Label2.Paint, Label1.Paint, Label9.Paint, Label7.Paint, Label11.Paint, Label10.Paint, Label13.Paint, Label12.Paint, Label23.Paint, Label22.Paint, Label21.Paint, Label20.Paint, Label19.Paint, Label18.Paint, Label17.Paint, lblNomAdjunto.Paint, lblValorImpuesto.Paint, Label25.Paint, Label26.Paint, lblFechaPago.Paint, lblRecargoEquivalencia.Paint
        ' This runs on every paint, so the label stays transparent even if its BackColor is
        ' changed elsewhere.
        sender.BackColor = Color.Transparent
    End Sub

    Private Sub OpenHelpDocument(sender As Object, e As EventArgs) Handles cmdAyuda.Click

        ' The help file name is the title with "Factura de " removed, in lower case. For example,
        ' "Factura de Gastos" gives ayuda\gastos.pdf. Replace here matches case exactly.
        If IO.File.Exists(Application.StartupPath + "\ayuda\" + LCase(Replace(lblTitulo.Text, "Factura de ", "")) + ".pdf") Then
            ' The PDF opens in whatever program the system associates with .pdf.
            Process.Start(Application.StartupPath + "\ayuda\" + LCase(Replace(lblTitulo.Text, "Factura de ", "")) + ".pdf")
        Else
            MsgBox("No se ha encontrado el fichero de ayuda: " + LCase(Replace(lblTitulo.Text, "Factura de ", "")) + ".pdf {" + Application.StartupPath + "\ayuda\}", vbMsgBoxSetForeground, "Aviso")
        End If

    End Sub


    Private Sub OnPlaceholderClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub ShowHistory(sender As Object, e As EventArgs) Handles Button1.Click
        ' This only shows the history panels and never hides them.
        frHistorico.Visible = True
        Panel5.Visible = True
    End Sub

    ' Cierra el panel del histórico que abre Button1
    Private Sub HideHistory(sender As Object, e As EventArgs) Handles Button2.Click
        frHistorico.Visible = False
    End Sub

    ' La celda Archivo del histórico abre el adjunto del gasto, en la carpeta donde lo copia el guardado
    Private Sub OpenHistoryAttachment(sender As Object, e As DataGridViewCellEventArgs) Handles gridGastos.CellClick
        If e.RowIndex > -1 AndAlso e.ColumnIndex = gridGastos.Columns("Archivo").Index Then
            Dim nombre As String = CStr(gridGastos.Rows(e.RowIndex).Cells("nomArchivo_aux").Value & "")
            If nombre.Length > 0 AndAlso IO.File.Exists(Application.StartupPath + EmbeddedResources.StringTable.GetString(9210) + nombre) Then
                Process.Start(Application.StartupPath + EmbeddedResources.StringTable.GetString(9210) + nombre)
            End If
        End If
    End Sub

    ' Solo un gasto pagado lleva forma de pago (IsFormValid la exige): el panel de formas de pago va con Pagado
    Private Sub OnPaidChanged(sender As Object, e As EventArgs) Handles optPagado.CheckedChanged
        frFPago.Visible = optPagado.Checked
    End Sub


End Class
