' Sets up a form for entering a fixed expense: on load it reads a default tax rate from GastoFijo,
' builds supplier buttons on a touch panel, resets the entry fields and stacks the panels. Queries
' are narrowed by conn.idCliente, and by conn.tienda only when a client id is set. Clicking a
' supplier button stores its value and name for the expense being entered.
Imports System.IO
Imports EmbeddedResources
Partial Public Class frmAltaGastoFijo
    Inherits System.Windows.Forms.Form

    Dim nombrePrograma As String

    Dim conn As ConexionBD.ConexionBD
    Dim idProveedor As Long
    Private Sub frmAltaGastoFijo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CogerDefectoIVA()
        ConfigurarInicio()
        LoadExpenses()
        ' Panel3 sits 45 pixels below Panel1 and Panel2 4 pixels below Panel3; with Panel1 at 100
        ' and Panel3 at 200, the tops are 145 and 349.
        Panel3.Top = Panel1.Height + 45
        Panel2.Top = Panel1.Height + 49 + Panel3.Height
    End Sub
    Sub CogerDefectoIVA()
        Dim CSQL As String = "Select Top 1 IVA from GastoFijo "
        ' The store filter is added only inside the client branch, so a store id without a client
        ' id does not filter the query.
        If conn.idCliente > 0 Then
            CSQL = CSQL & " WHERE idcliente=" & conn.idCliente
            If conn.tienda > 0 Then CSQL = CSQL & " AND Tienda=" & conn.tienda
        End If

        Dim drDatos As DataTableReader = conn.ConsultaBD_DataTableReader(CSQL)
        ' A null IVA falls back to 22. If no row comes back, TaxRate keeps its previous
        ' value.
        If drDatos.Read Then TaxRate = IIf(IsDBNull(drDatos("IVA")), 22, drDatos("IVA"))
        txtTipoImpuesto.Text = TaxRate
        drDatos.Close()
    End Sub

    Sub ConfigurarInicio()
        ' The delete frame takes the grid's position and size, so it covers the grid exactly.
        frEliminarGasto.Location = gridGastos.Location
        frEliminarGasto.Size = gridGastos.Size
        CargarProveedoresPanelTactil()
        LoadFrequencies()
        InicializaComponentes()
        ' The video button shares the help button's position.
        cmdYoutube.Location = cmdAyuda.Location
        ' Both help buttons are shown for every program name except "SISCONT.exe", which hides
        ' them.
        If nombrePrograma <> "SISCONT.exe" Then
            cmdAyuda.Visible = True
            cmdYoutube.Visible = True
        End If
        If nombrePrograma = "SISCONT.exe" Then
            cmdAyuda.Visible = False
            cmdYoutube.Visible = False

        End If
    End Sub
    Private Sub InicializaComponentes()
        lblInfoGuardado.Visible = True
        ' Centres the label in Panel2; a panel 100 high with a label 20 high gives a top of 40.
        lblInfoGuardado.Top = Panel2.Height / 2 - lblInfoGuardado.Height / 2
        lblInfoGuardado.Left = Panel2.Width / 2 - lblInfoGuardado.Width / 2
        txtConcepto.Text = ""
        lblNomProveedor.Text = ""
        ' Setting SelectedIndex to 0 throws unless the frequency list already holds an item, so it
        ' must run after the list is loaded.
        cbFrecuencia.SelectedIndex = 0
        idProveedor = 0
        dtpFecha.Value = Date.Now
        dtpFinal.Value = Date.Now.AddYears(1)
        txtImporte.Text = ""
        cmdGuardar.Visible = True
        cmdNuevoGasto.Visible = True
        Panel5.Enabled = True

    End Sub
    Private Sub CargarProveedoresPanelTactil(Optional ByVal strBucasNombre As String = "")
        Dim listaObjeto As List(Of Object) = New List(Of Object)()
        Dim CSQL As String = "Select * from ProveedorGasto where activoProveedorGasto=1"
        If conn.idCliente > 0 Then
            CSQL = CSQL & " AND idcliente=" & conn.idCliente
            If conn.tienda > 0 Then CSQL = CSQL & " AND Tienda=" & conn.tienda
        End If
        ' Single quotes in the search text are doubled so the text stays inside the SQL LIKE
        ' literal.
        If strBucasNombre.Length > 0 Then CSQL = CSQL & " AND (ProveedorGasto like '%" & Replace(strBucasNombre, "'", "''") & "%'" & ")"
        CSQL = CSQL & " ORDER BY ProveedorGasto"
        Dim drDatos As DataTableReader = conn.ConsultaBD_DataTableReader(CSQL)
        Dim cont As Integer = 0
        While drDatos.Read()
            ' Colours cycle through the palette entries, so with four the sixth supplier (cont 5)
            ' uses entry 1.
            objpanel_Proveedor = CreatePanelObject(drDatos("ProveedorGasto"), drDatos("idProveedorGasto"), 10, PanelPalette(cont Mod PanelPalette.Length))
            AddHandler objpanel_Proveedor.ClickBoton, AddressOf objpanel_Proveedor_ClickBoton

            listaObjeto.Add(objpanel_Proveedor)
            cont = cont + 1
        End While
        panelProveedor.MostrarLista(listaObjeto)

    End Sub
    Private Sub objpanel_Proveedor_ClickBoton(sender As Object, e As Object)
        Dim objpanel As PanelTactil.ObjetoPanel = e
        ' A button whose value is ObjectSlot.Value leaves the current supplier unchanged.
        If objpanel.Valor Is ObjectSlot.Value Then Exit Sub
        _supplierId = objpanel.Valor
        lblNomProveedor.Text = objpanel.TextoBoton
        ' The supplier frame takes the panel's colour once a supplier is chosen; activation resets
        ' it to yellow.
        frProveedores.BackColor = panelProveedor.BackColor
        txtConcepto.Focus()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    Private Sub cmdAyuda_Click(sender As Object, e As EventArgs) Handles cmdAyuda.Click
        ' The manual's name is the title in lower case with spaces removed, so "Alta Gasto Fijo"
        ' looks for altagastofijo.pdf under the Formularios folder.
        If File.Exists(Application.StartupPath & "\Formularios\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Formularios\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf")
        Else
            ' The five pieces are joined with no separators into one warning message.
            Dim mensaje(4) As String
            mensaje(0) = "No se encuentra el manual para este formulario."
            mensaje(1) = LCase(Replace(lblTitulo.Text, " ", ""))
            mensaje(2) = ".pdf en la ruta "
            mensaje(3) = Application.StartupPath
            mensaje(4) = "Formularios"
            MsgBox(String.Concat(mensaje), MsgBoxStyle.OkOnly, "AVISO")
        End If
    End Sub

    Private Sub frmAltaGastoFijo_Activated(sender As Object, e As EventArgs)
        Panel5.Enabled = True
        cmdNuevoGasto.Visible = True
        cmdGuardar.Visible = True
        frProveedores.BackColor = Color.Yellow

    End Sub
End Class
