' Backs the payment side of an expense-refund form. It fills a touch panel with up to twenty
' payment methods, and clicking one stores its id and name on lblNomFPago. It also works out tax
' amounts, highlights and filters input boxes, and lists the payment history of the expense in
' _currentExpenseId. For the grid row at _selectedRowIndex, it shows the row's details in the
' delete frame or opens the row's image file.
Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtImporte As TextBox
    Friend WithEvents txtConcepto As TextBox
    Friend WithEvents txtProveedor As TextBox
    Friend WithEvents txtNumero As TextBox

    'Esta función recibe la base imponible y el porcentaje de impuesto 
    'y devuelve la cuota de impuesto. Permite que el impuesto este Incluido en la base.
    Public Function ObtenerValorImpuesto(impuestoIncluido As Boolean, base As Double, tipoImpuesto As Double) As Double
        ' With base 121 and rate 21, the included case gives 121 - 121/1.21 = 21, and the excluded
        ' case gives 121 * 0.21 = 25.41.
        Dim total_iva As Double = 0

        If impuestoIncluido = True Then
            total_iva = base - (base / (1 + (tipoImpuesto / 100)))
        Else
            total_iva = base * (tipoImpuesto / 100)
        End If

        ' Midpoints round away from zero, so 0.125 becomes 0.13, not the banker's 0.12.
        total_iva = Math.Round(total_iva, 2, MidpointRounding.AwayFromZero)

        Return total_iva
    End Function


    Private Sub LoadPaymentPanels()
        Dim listaobjetos As New List(Of Object)
        Dim ordenFPagos As String
        ' TOP 20 caps the number of buttons, and the grouping leaves one row per name and id pair.
        ordenFPagos = "SELECT  TOP 20 nombre,idFPago,count(*) as ventas FROM formasPago"
        ' The client filter applies only when idCliente is positive, and the shop filter is nested
        ' inside it, so a shop alone never filters.
        If _database.idCliente > 0 Then
            ordenFPagos = ordenFPagos & " WHERE idCliente = " & _database.idCliente
            If _database.tienda > TODAS_TIENDAS Then
                ordenFPagos = ordenFPagos & " and (idTienda = " & _database.tienda & ")"
            End If
        End If
        ordenFPagos = ordenFPagos & " group by nombre,idFPago"


        Dim reader As DataTableReader
        reader = _database.ConsultaBD_DataTableReader(ordenFPagos)
        Dim i As Integer = 0
        While reader.Read()
            ' i Mod 4 cycles the buttons through the first four entries of _buttonColors, so the
            ' fifth button reuses the first colour.
            objpanel_FPago = CrearObjetoPanel(reader.Item("nombre"), reader.Item("idFPago"), 14, _buttonColors(i Mod 4))
            AddHandler objpanel_FPago.ClickBoton, AddressOf OnPaymentButtonClick
            listaobjetos.Add(objpanel_FPago)
            i += 1
        End While
        ' The panel gets the whole list at once, after every row has been read.
        PanelFPago.MostrarLista(listaobjetos)

        reader.Close()

    End Sub
    Private Sub OnPaymentButtonClick(ByVal sender As Object, ByVal e As Object)
        Dim objeto As PanelTactil.ObjetoPanel = e
        ' A button without a value leaves the current selection unchanged.
        If objeto.Valor Is Nothing Then
            Exit Sub
        End If
        ' Tag holds the selected method id as a Long and Text holds its display name.
        lblNomFPago.Tag = CLng(objeto.Valor)
        lblNomFPago.Text = objeto.TextoBoton


    End Sub
    Public Function CrearObjetoPanel(nombre As String, codigo As Long, tamLetra As Integer, colorBoton As Color) As PanelTactil.ObjetoPanel
        Dim objPanel = New PanelTactil.ObjetoPanel()
        objPanel.MostrarImagen = False
        objPanel.VisibleLabel = False
        objPanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objPanel.ColorLetraLabel = Color.Black
        objPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.CenterImage
        objPanel.FuenteTextoBoton = New Font("Arial", tamLetra, FontStyle.Bold)
        objPanel.ColorMarcoBoton = Color.Silver
        ' This overrides the False set above, so the label ends up visible.
        objPanel.VisibleLabel = True
        objPanel.TextoBoton = nombre
        objPanel.ColorBoton = colorBoton
        objPanel.Anchor = AnchorStyles.Top
        objPanel.Padding = New Padding(0, 0, 0, 0)
        objPanel.Valor = codigo
        Return objPanel
    End Function
    Private Sub HighlightControlYellow(sender As Object, e As EventArgs) Handles txtPago.GotFocus, txtImporteMod.GotFocus, txtConceptoMod.GotFocus, cbProveedoresMod.GotFocus

        ' Late binding lets one handler serve both text boxes and the combo box, because each of
        ' them has BackColor and SelectAll.
        sender.BackColor = Color.Yellow
        sender.SelectAll()

    End Sub

    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPago.KeyPress, txtImporteMod.KeyPress
        Dim blanco As New Comprobaciones.Comprobaciones()
        ' The typed character is replaced by whatever textoNumerico returns for this box and the
        ' _decimalDigits setting.
        e.KeyChar = blanco.textoNumerico(e.KeyChar, sender, _decimalDigits)

    End Sub


    Private Sub OnEmptyEvent(sender As Object, e As EventArgs) Handles txtPago.TextChanged

    End Sub

    Private Sub LoadPaymentHistory()
        Dim ordenHist As String = ""
        ' Selects the rows whose idPadre is the current expense, oldest first.
        ordenHist = "Select * from dBGastos where idPadre ='" & _currentExpenseId & "' order by fecha"
        Dim tablaFactura As DataTable
        tablaFactura = _database.ConsultaBD_DataTable(ordenHist)


        ' The history frame is placed directly to the right of the payment frame.
        frPago.Left = 0
        frHistoricoPagos.Left = frPago.Width + 0
        frHistoricoPagos.Visible = True
        gridHistPagos.DataSource = tablaFactura

    End Sub


    Private Function GetCashMovementName(idFPago As Long, ByRef fecha As Date) As String
        ' The year 1 date acts as the "no date" result when there is no matching row or the date
        ' is null.
        fecha = New Date(1, 1, 1)
        Dim nombreMvto = ""
        Dim comprobarDatos = "select nombre,fecha from movCaja where idFPago=" & idFPago & ""


        Dim lectorMvto = _database.ConsultaBD_DataTableReader(comprobarDatos)
        ' Only the first matching movement is read, and the name stays empty if there is none.
        If lectorMvto.Read() Then
            nombreMvto = IIf(IsDBNull(lectorMvto.Item("nombre")), "", lectorMvto.Item("nombre"))
            fecha = IIf(IsDBNull(lectorMvto.Item("fecha")), New Date(1, 1, 1), lectorMvto.Item("fecha"))

        End If
        lectorMvto.Close()

        Return nombreMvto
    End Function

    Private Sub ShowSelectedExpense(sender As Object, e As EventArgs) Handles cmdEliminarGasto.Click
        ' The selected grid row fills the confirmation fields, and only the supplier cell is
        ' guarded against DBNull.
        txtNumero.Text = gridGastos.Rows(_selectedRowIndex).Cells("numFactura").Value
        txtConcepto.Text = gridGastos.Rows(_selectedRowIndex).Cells("concepto").Value
        txtImporte.Text = gridGastos.Rows(_selectedRowIndex).Cells("total").Value
        txtProveedor.Text = IIf(IsDBNull(gridGastos.Rows(_selectedRowIndex).Cells("proveedor").Value), "", gridGastos.Rows(_selectedRowIndex).Cells("proveedor").Value)

        frEliminarGasto.Visible = True

    End Sub


    Private Sub OpenExpenseAttachment(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVerFactura.Click, btnVerFotoGasto.Click

        ' Convert.ToString turns a null or DBNull cell into an empty string, which leads to the
        ' "no image" message.
        Dim path As String = Convert.ToString(gridGastos.Rows(_selectedRowIndex).Cells("imagen").Value)
        If path.Length > 0 Then
            ' The stored path is relative to the application folder, and Process.Start opens the
            ' file with its associated program.
            If System.IO.File.Exists(Application.StartupPath & "\" & path) Then
                Process.Start(Application.StartupPath & "\" & path)
            Else
                MsgBox("La imágen ""<" & path & ">"" no existe en el directorio " & Application.StartupPath & ".", MsgBoxStyle.Exclamation, "Gastos")
            End If
        Else
            MsgBox("No hay imagen con ese securityKey " & gridGastos.Rows(_selectedRowIndex).Cells("numFactura").Value & ".", MsgBoxStyle.Exclamation, "Gastos")
        End If

    End Sub
End Class
