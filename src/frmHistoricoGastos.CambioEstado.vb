' Adds the expense history form's handlers for paying or modifying the selected expense, deleting
' it, viewing its attached file and listing its past payments. Each handler reads the selected row
' through the shared _currentRow index into gridGastos, so that index must point at a valid row
' first. Database access goes through _database, keyed by _currentExpenseId. PagarModificarGasto
' reads _editMode, which OnModoModificarChanged sets before calling it. It then fills
' frCambioEstado from the grid row and calls LoadHistorialPagos to show the payment history beside
' it.
Imports ConexionBD.ConexionBD
Imports System.Math
Imports Avisos.Avisos
Imports Utilidades.Utilidades
Imports Comprobaciones.Comprobaciones
Imports PanelTactil

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a text-only panel button with a bold Tahoma caption sized by tamLetra, and stores
    ''' Codigo in Valor. When colorboton is omitted it is Nothing, which for the Color structure is
    ''' Color.Empty.
    ''' </summary>
    Public Function CrearObjetoPanel(Nombre As String, Codigo As Int64, tamLetra As Integer, Optional colorboton As Color = Nothing) As ObjetoPanel
        Dim NewObj As New ObjetoPanel

        NewObj.MostrarImagen = False
        NewObj.VisibleLabel = True
        NewObj.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        NewObj.ColorLetraLabel = Color.Black
        NewObj.ModoTamañoImagenPictureBox = PictureBoxSizeMode.Zoom
        NewObj.FuenteTextoBoton = New Font("Tahoma", tamLetra, FontStyle.Bold)
        NewObj.ColorMarcoBoton = Color.Silver
        NewObj.VisibleLabel = True
        NewObj.TextoBoton = Nombre
        NewObj.ColorBoton = colorboton
        NewObj.Anchor = -1
        NewObj.Padding = New Padding(0, 0, 0, 0)
        NewObj.Valor = Codigo
        Return NewObj
    End Function

    ''' <summary>
    ''' Runs when txtPago gets focus, including the Focus call at the end of PagarModificarGasto.
    ''' Selecting all lets the first keystroke replace the preset "0". Both members are called
    ''' late-bound on sender.
    ''' </summary>
    Private Sub MarkSenderYellow(sender As Object, e As EventArgs) Handles txtPago.GotFocus
        sender.backcolor = Color.Yellow
        sender.selectall()
    End Sub
    ''' <summary>
    ''' Whatever textoNumerico returns replaces the typed character, using _decimalDigits as the
    ''' limit passed to it.
    ''' </summary>
    Private Sub FilterNumericKeyPress2(sender As Object, e As KeyPressEventArgs) Handles txtPago.KeyPress
        Dim Utilidad As New Comprobaciones.Comprobaciones
        e.KeyChar = Utilidad.textoNumerico(e.KeyChar, sender, _decimalDigits)
    End Sub
    Private Sub NoOpHandler(sender As Object, e As EventArgs) Handles txtPago.TextChanged
    End Sub

    ''' <summary>
    ''' Loads every charge row for the current expense, newest first. It then places the history
    ''' panel directly to the right of frPago, which is moved to the form's left edge.
    ''' </summary>
    Private Sub LoadHistorialPagos()
        Dim Consulta As String = ""
        Consulta = "SELECT * FROM grgastoscargos where idgasto='" & CStr(_currentExpenseId) & "' order by fecha desc"

        Dim Tb As DataTable = _database.ConsultaBD_DataTable(Consulta)

        frPago.Left = 0
        frHistoricoPagos.Left = frPago.Width
        frHistoricoPagos.Visible = True
        gridHistPagos.DataSource = Tb
    End Sub

    ''' <summary>
    ''' Reads only the first matching row. With no row, or null columns, the caller gets "" and
    ''' 1971-01-01 through Ffacturacion. The left join keeps expenses with no supplier, so their
    ''' name comes back null and becomes "".
    ''' </summary>
    Private Function GetSupplierAndStartDate(idGasto As Long, ByRef Ffacturacion As Date) As String
        Ffacturacion = New Date(1971, 1, 1)
        Dim Proveedor As String = ""

        Dim Consulta As String = "select p.nombre as Proveedor,gr.Finicio as Fecha from grgastos gr left join proveedoresgastos p on gr.idproveedor=p.idproveedor where gr.idgasto='" & CStr(idGasto) & "'"
        Dim simpleDatasReader As DataTableReader = _database.ConsultaBD_DataTableReader(Consulta)
        If simpleDatasReader.Read Then
            Proveedor = IIf(IsDBNull(simpleDatasReader("Proveedor")), "", simpleDatasReader("Proveedor"))
            Ffacturacion = IIf(IsDBNull(simpleDatasReader(("Fecha"))), New Date(1971, 1, 1), simpleDatasReader(("Fecha")))
        End If
        ' The reader is closed whether or not a row was found.
        simpleDatasReader.Close()
        Return Proveedor
    End Function

    ''' <summary>
    ''' Copies the selected expense into the delete-confirmation panel before showing it. A null
    ''' supplier name is shown as empty text.
    ''' </summary>
    Private Sub LoadGastoSeleccionado(sender As Object, e As EventArgs) Handles cmdEliminarGasto.Click
        txtNumero.Text = gridGastos.Rows(_currentRow).Cells(numGasto.Name).Value
        txtConcepto.Text = gridGastos.Rows(_currentRow).Cells(Concepto.Name).Value
        txtImporte.Text = gridGastos.Rows(_currentRow).Cells(importe.Name).Value
        txtProveedor.Text = IIf(IsDBNull(gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value), "", gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value)

        frEliminarGasto.Visible = True
    End Sub

    ''' <summary>
    ''' Looks for the attached file in the folder of _databasePath first, then in the program folder. It
    ''' warns if the file is in neither, or if no file name is stored.
    ''' </summary>
    Private Sub OpenDocumentoAdjunto(sender As Object, e As EventArgs) Handles cmdVerFactura.Click, btnVerFotoGasto.Click
        ' Convert.ToString turns a null or DBNull cell into "", so a missing file name falls into
        ' the warning branch below.
        Dim nombreArchivo As String = Convert.ToString(gridGastos.Rows(_currentRow).Cells(cnNomArchivo).Value)
        If nombreArchivo.Length > 0 Then
            ' Stays True until the file is found and opened next to the database, which skips the
            ' startup-folder lookup.
            Dim AbrirAplicacionDefecto As Boolean = True

            If _databasePath.Length > 0 Then
                Dim RutaCarpeta As String

                RutaCarpeta = IO.Path.GetDirectoryName(_databasePath)
                If System.IO.File.Exists(RutaCarpeta & "\" & nombreArchivo) Then
                    AbrirAplicacionDefecto = False
                    ' Process.Start with a file path opens it in the application associated with
                    ' its type.
                    System.Diagnostics.Process.Start(RutaCarpeta & "\" & nombreArchivo)
                End If
            End If

            'Si en la ruta establecida en la BD no se encuentra la imagen miramos en la carpeta donde se encuentra el programa
            If AbrirAplicacionDefecto Then
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\" & nombreArchivo) Then
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\" & nombreArchivo)
                Else
                    ' The warning names only the program folder, even when the database folder was
                    ' also searched.
                    MsgBox("No se encuentra la imagen adjunta: " & nombreArchivo & " en la carpeta " & System.Windows.Forms.Application.StartupPath & ".", vbExclamation, "Ver imagen")
                End If
            End If
        Else
            MsgBox("No se ha adjuntado ninguna imagen al gasto: " & gridGastos.Rows(_currentRow).Cells(numGasto.Name).Value & ".", vbExclamation, "Ver imagen")
        End If
    End Sub

    Sub PagarModificarGasto()
        ' Does nothing when no row is selected or the grid is empty.
        If _currentRow > -1 And gridGastos.Rows.Count > 0 Then
            picCambiaConcepto.Visible = _editMode
            picCambiaImporte.Visible = _editMode
            picCambiaProveedor.Visible = _editMode
            picCambiarFecha.Visible = _editMode
            If _editMode Then
                Label17.Text = "DATOS DE MODIFICACIÓN DEL GASTO"
                Label20.Text = "ESTADO DEL GASTO"
                Label16.Visible = True
                Label19.Visible = True
                txtPago.Visible = True
                Label19.Visible = True
                dtpFecha.Visible = True
                frFPago.Visible = True
                frInfoModificacion.Visible = True
            Else
                Label17.Text = "DATOS DEL PAGO DEL GASTO"
                Label20.Text = "MODIFICACIÓN DEL GASTO"
                Label16.Visible = False
                Label19.Visible = False
                txtPago.Visible = False
                Label19.Visible = False
                dtpFecha.Visible = False
                frFPago.Visible = False
                frInfoModificacion.Visible = False
            End If

            ' Fills gridPagos with the payments of _currentExpenseId.
            LoadPayments(_database, _currentExpenseId, gridPagos)

            frCambioEstado.Location = cmdHistorial.Location
            ' Centres the panel horizontally, keeping the vertical position of cmdHistorial. For
            ' example, a form 1000 wide and a panel 600 wide give Left = 200.
            frCambioEstado.Left = (Me.Width - frCambioEstado.Width) / 2

            Dim Proveedor As String = ""
            Dim idproveedor As Integer = 0
            If IsNothing(gridGastos.Rows(_currentRow).Cells(cnidproveedor).Value) Then
                idproveedor = gridGastos.Rows(_currentRow).Cells(cnidproveedor).Value
            End If
            If idproveedor = 0 Then Proveedor = ""
            Dim idprov1 As Long = 0
            If IsDBNull(gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value) = False Then
                Proveedor = gridGastos.Rows(_currentRow).Cells(NomProveedor.Name).Value
                idprov1 = gridGastos.Rows(_currentRow).Cells(idproveedorgasto).Value
            End If

            lblProveedor.Text = Proveedor
            lblProveedor.Visible = True
            ' Selects the combo item whose value is the supplier id, or 0 when the row has no
            ' supplier name.
            cbProveedoresMod.SelectedValue = idprov1
            cbProveedoresMod.Visible = True

            lblconcepto.Text = gridGastos.Rows(_currentRow).Cells(Concepto.Name).Value
            lblconcepto.Visible = True
            txtConceptoMod.Text = lblconcepto.Text
            txtConceptoMod.Visible = True

            lblImporte.Text = gridGastos.Rows(_currentRow).Cells(importe.Name).Value
            lblImporte.Visible = True

            dtpFechaGasto.Value = gridGastos.Rows(_currentRow).Cells(ffechaGasto).Value

            Dim fechaPago As Date = dtpFechaGasto.Value
            ' When the row has no payment date, the expense date is shown instead.
            If IsDBNull(gridGastos.Rows(_currentRow).Cells(cnfechaPago).Value) = False Then fechaPago = gridGastos.Rows(_currentRow).Cells(cnfechaPago).Value
            dtpFechaPago.Value = fechaPago

            Dim PendientePago As Double = 0
            ' Rounds the balance with banker's rounding, so 0.125 at 2 digits becomes 0.12 rather
            ' than 0.13.
            PendientePago = Round(GetBalance(_database, gridGastos.Rows(_currentRow).Cells(ccidgasto).Value, ccbase.Value), _decimalDigits, MidpointRounding.ToEven)
            If PendientePago = 0 Then PendientePago = gridGastos.Rows(_currentRow).Cells(importe.Name).Value 'si el gasto no tiene pagos el pago pendiente sera el importe total
            ' In edit mode the amount field shows the full expense amount and the detail grid is
            ' reloaded. Otherwise it shows the pending amount, formatted without digit grouping or
            ' parentheses for negatives, so 1234.5 at 2 digits becomes "1234.50".
            If _editMode Then
                lblPendientePago.Text = gridGastos.Rows(_currentRow).Cells(importe.Name).Value
                Me.CargarGridDetalles()
            Else
                lblPendientePago.Text = FormatNumber(PendientePago, _decimalDigits, TriState.UseDefault, TriState.False, TriState.False)
            End If
            lblPendientePago.Visible = True
            txtImporteMod.Text = lblPendientePago.Text
            txtImporteMod.Visible = True

            ' Resets the new-payment inputs: amount 0, today's date, and an empty payment-method
            ' label whose Tag is 0.
            txtPago.Text = "0"

            dtpFecha.Value = Date.Now
            lblNomFPago.Text = ""
            lblNomFPago.Tag = 0
            frCambioEstado.Visible = True
            LoadHistorialPagos()
            txtPago.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both pay buttons switch to edit mode before the panel is built, because PagarModificarGasto
    ''' reads _editMode to choose which controls to show.
    ''' </summary>
    Private Sub OnModoModificarChanged(sender As Object, e As EventArgs) Handles cmdPagarGasto.Click, cmdPagoGasto.Click
        _editMode = True
        PagarModificarGasto()
    End Sub


End Class
