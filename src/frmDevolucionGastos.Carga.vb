' Prepares the expense form when it loads and clears the shared instance reference when it closes.
' The load handler sets colours from _colorizer and starts a fresh CriteriosBusqueda. It then
' reads per-client settings, fills the payment panels and supplier list, and places the overlay
' panels. Next it hides help buttons for two version names and runs the first expense report with
' those criteria. Only after that does it stack Panel3 and Panel2 below Panel1.
Imports Utilidades.Cadenas
Imports Utilidades.Logs
Imports Utilidades.Varios
Imports ConexionBD

Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    Friend WithEvents frEliminarGasto As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents nomArchivo As DataGridViewTextBoxColumn
    Friend WithEvents NomTipoGasto As DataGridViewTextBoxColumn
    Friend WithEvents GastoLaboral As DataGridViewTextBoxColumn
    Friend WithEvents prevision As DataGridViewCheckBoxColumn
    Friend WithEvents cmdArchivo As System.Windows.Forms.Button
    Friend WithEvents lblNomAdjunto As System.Windows.Forms.Label
    Friend WithEvents objpanel_FPago As PanelTactil.ObjetoPanel

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on each FormClosing, so the shared reference is cleared whenever the form
        ' begins to close.
        _activeInstance = Nothing
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = _colorizer.ObtenerColor_Barras
        gridGastos.DefaultCellStyle.SelectionBackColor = _colorizer.ObtenerColor_Foco
        frDatos.BackColor = _colorizer.ObtenerColor_Foco
        ' The same criteria object is passed to LoadGastosReport further down, so each load starts
        ' from fresh criteria.
        _searchCriteria = New CriteriosBusqueda
        LoadClientAndConnectionInfo()
        LoadPaymentPanels()
        LoadProveedores()

        ' frCambioEstado and frEliminarGasto get Panel3's size and the same offset (38, 43), so
        ' they cover the same area on top of each other.
        frCambioEstado.Size = Panel3.Size
        frCambioEstado.Top = 43
        frCambioEstado.Left = 38

        frEliminarGasto.Size = Panel3.Size
        frEliminarGasto.Top = 43
        frEliminarGasto.Left = 38
        frEliminarGasto.BackColor = Panel3.BackColor
        ' VB converts the 0 to False, hiding the panel.
        frEliminarGasto.Visible = 0

        frMovimientos.Left = 402
        frMovimientos.Top = frDatos.Top
        frMovimientos.Visible = 0

        Panel9.BackColor = Color.White
        Panel10.BackColor = Color.Khaki
        Panel11.BackColor = Color.Coral
        Panel8.BackColor = Color.Aquamarine

        frInfoModificacion.Visible = 0
        frInfoModificacion.BackColor = frPago.BackColor
        frInfoModificacion.Top = txtPago.Top
        frInfoModificacion.Left = 30
        frInfoModificacion.Width = Panel4.Width - 60
        ' For example, if Panel4.Height is 400 and txtPago.Top is 100, the height becomes 400 -
        ' 100 - 40 = 260.
        frInfoModificacion.Height = Panel4.Height - frInfoModificacion.Top - 40
        cmdYoutube.Location = cmdAyuda.Location
        ' The names are compared exactly, accent included, and any other version name leaves both
        ' buttons visible.
        If _versionName = "Autónomo Titular" Then
            cmdAyuda.Visible = 0
            cmdYoutube.Visible = 0
        End If
        If _versionName = "Autonomo Administrativo" Then
            cmdAyuda.Visible = 0
            cmdYoutube.Visible = 0
        End If

        LoadGastosReport(_searchCriteria)

        ' For example, with Panel1 100 high and Panel3 200 high, Panel3.Top is 145 and Panel2.Top
        ' is 345.
        Panel3.Top = Panel1.Height + 45
        Panel2.Top = Panel1.Height + 45 + Panel3.Height
    End Sub


    Private Sub LoadClientAndConnectionInfo()
        Dim consulta As String

        consulta = "SELECT * FROM EQUIVALENCIAS_VISTAS"
        ' With idCliente 0 or less, no filter is added and all rows are returned. The store filter
        ' is added only when tienda is above TODAS_TIENDAS.
        If Me._database.idCliente > 0 Then
            consulta = consulta & " WHERE IdCliente=" & Me._database.idCliente
            If Me._database.tienda > TODAS_TIENDAS Then
                consulta = consulta & " AND Tienda=" & Me._database.tienda
            End If
        End If


        Dim dtRead As DataTableReader
        dtRead = Me._database.ConsultaBD_DataTableReader(consulta)
        ' Only the first row is read. If no row comes back, the four fields keep their earlier
        ' values, and null columns become 0 or "".
        If dtRead.Read Then
            _decimalDigits = IIf(IsDBNull(dtRead.Item("BD_BancoIncorrecto")), 0, dtRead.Item("BD_BancoIncorrecto"))
            _extraText35 = IIf(IsDBNull(dtRead.Item("N_Incorrecto")), "", dtRead.Item("N_Incorrecto"))
            _extraText34 = IIf(IsDBNull(dtRead.Item("N_Unificado")), "", dtRead.Item("N_Unificado"))
            _extraText33 = IIf(IsDBNull(dtRead.Item("Id_Unificado")), "", dtRead.Item("Id_Unificado"))
        End If
        dtRead.Close()
        ' Runs only when the connection string contains both markers. It keeps the text before the
        ' first space and removes "interno". For example, "BdFacturacion_interno Data Source=x"
        ' gives "BdFacturacion_". Otherwise _dataSource keeps its earlier value.
        If Me._database.conexion.ConnectionString.Contains("BdFacturacion") Then
            If Me._database.conexion.ConnectionString.Contains("interno") Then
                Dim Conex As String = Me._database.conexion.ConnectionString
                Dim Vec() As String = Conex.Split(New Char() {" "c})
                Me._dataSource = Vec(0)
                _dataSource = _dataSource.Replace("interno", "")
            End If
        End If

    End Sub

End Class
