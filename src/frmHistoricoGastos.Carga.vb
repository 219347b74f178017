' Handles closing and loading of the expense history form. Loading applies the colour scheme,
' builds the search criteria, reads store data, lays out overlay panels, hides help buttons for
' one version, then fills the history with those criteria. LoadRecordData reads a single Heroe row
' and a path taken from the connection string.
Imports Comprobaciones

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    Private Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _instance = Nothing
    End Sub
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = _colorScheme.ObtenerColor_Barras
        gridGastos.DefaultCellStyle.SelectionBackColor = _colorScheme.ObtenerColor_Foco
        frDatos.BackColor = _colorScheme.ObtenerColor_Foco

        _searchCriteria = New CriteriosBusqueda
        ' Only when _applyPaymentFilter is set do the criteria keep paid expenses alone; otherwise
        ' they stay unfiltered.
        If _applyPaymentFilter Then
            _searchCriteria.estadoPago = DevStatGasto.PAGADO
        End If

        Call LoadRecordData()
        Call LoadPaymentPanel()
        Call RecogerConfiguracion()

        ' The overlay panels take Panel3's size at its origin so that, when shown, they cover it
        ' exactly.
        frCambioEstado.Size = Panel3.Size
        frCambioEstado.Top = 0
        frCambioEstado.Left = 0

        frEliminarGasto.Size = Panel3.Size
        frEliminarGasto.Top = 0
        frEliminarGasto.Left = 0
        frEliminarGasto.BackColor = Panel3.BackColor

        frEliminarGasto.Visible = False

        frMovimientos.Left = 0
        frMovimientos.Top = frDatos.Top
        frMovimientos.Visible = False

        Panel9.BackColor = Color.White
        Panel10.BackColor = Color.Khaki
        Panel11.BackColor = Color.Coral
        Panel8.BackColor = Color.Aquamarine


        frInfoModificacion.Visible = False
        frInfoModificacion.BackColor = frPago.BackColor
        frInfoModificacion.Top = txtPago.Top
        frInfoModificacion.Left = 0
        frInfoModificacion.Width = Panel4.Width
        frInfoModificacion.Height = Panel4.Height - frInfoModificacion.Top

        cmdYoutube.Location = cmdAyuda.Location

        ' Either version check hides both help buttons.
        If _versionName = DevInstruccionesAyuda.REC_V5 Then
            cmdAyuda.Visible = False
            cmdYoutube.Visible = False
        End If

        If _versionName = DevInstruccionesManual.REC_V5 Then
            cmdAyuda.Visible = False
            cmdYoutube.Visible = False
        End If

        LoadHistorial(_searchCriteria)

        ' Panel3 sits 5 pixels under Panel1 and Panel2 starts at Panel3's bottom: with heights 40
        ' and 60, Panel3.Top is 45 and Panel2.Top is 105.
        Panel3.Top = Panel1.Height + 5
        Panel2.Top = Panel1.Height + Panel3.Height + 5

    End Sub
    Private Sub LoadRecordData()
        Dim sql As String

        sql = "SELECT * FROM Heroe"

        ' Tienda is only added inside the Cliente filter; with idCliente 7 and tienda 0 the query
        ' ends "WHERE Cliente=7".
        If _database.idCliente > 0 Then
            sql &= " WHERE Cliente=" & _database.idCliente
            If _database.tienda > 0 Then
                sql &= " AND Tienda=" & _database.tienda
            End If
        End If

        Dim dr As DataTableReader = _database.ConsultaBD_DataTableReader(sql)
        ' Only the first row is used; null columns become 0 or empty text, and with no row the
        ' fields keep their prior values.
        If dr.Read Then
            _decimalDigits = IIf(IsDBNull(dr("ID_Tienda")), 0, dr("ID_Tienda"))
            _extraText35 = IIf(IsDBNull(dr("Nom_paquete")), "", dr("Nom_paquete"))
            _extraText34 = IIf(IsDBNull(dr("Ref_Instrucciones")), "", dr("Ref_Instrucciones"))
            _extraText33 = IIf(IsDBNull(dr("Nom_Ayuda")), "", dr("Nom_Ayuda"))
        End If
        dr.Close()

        If _database.conexion.ConnectionString.Contains("Datasource") Then
            If _database.conexion.ConnectionString.Contains("Data Source") Then
                Dim parts() As String
                ' parts(1) is the text between the first and second "=", with any "Data Source"
                ' removed.
                parts = _database.conexion.ConnectionString.Split(New Char() {"="})
                _databasePath = parts(1)
                _databasePath = _databasePath.Replace("Data Source", "")
            End If
        End If
    End Sub
End Class
