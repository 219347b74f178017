Imports Gastos
Namespace Global.EmbeddedResources
Friend Module AppHelpers
	'terminal del puesto (ut.terminal, lo fija frmPrincipal); se guarda en la columna Terminal
    Friend Terminal As String = "C:\MELLERIX\Favoritos.cfg"
    Friend TaxRate As Integer = 10 'tipo de impuesto del último gasto leído; los filtros de teclas de los importes lo pasan como decimales
    'objeto de permisos del empleado logeado
    Friend CurrentPermissions As PermisosEmpleado.PermisosEmpleado
    Friend PanelPalette() As Color = {Color.PowderBlue, Color.LightBlue, Color.SkyBlue, Color.LightSlateGray}

#Region "Funciones genéricas"
    Friend Function GetClientAmount(conexion As ConexionBD.ConexionBD, id As Long) As Long
        ' The default result is kept unless a row is found whose field passes the null check
        ' below, so an empty result set also returns this value.
        Dim resultado As Long = EmbeddedDataReader.ReadInt32(34968)

        Dim consulta As String = StringTable.GetString(38654) & id
        ' The client filter is appended only when the connection's client id exceeds a stored
        ' threshold, and the store filter is nested inside it, so a store is never filtered
        ' without its client.
        If conexion.idCliente > EmbeddedDataReader.ReadInt32(34972) Then
            consulta += StringTable.GetString(22496) & conexion.idCliente
            If conexion.tienda > EmbeddedDataReader.ReadInt32(34976) Then
                consulta += StringTable.GetString(3482) & conexion.tienda
            End If
        End If

        Dim lector As DataTableReader
        ' Only the first row of the query is read; any further rows are ignored.
        lector = conexion.ConsultaBD_DataTableReader(consulta)
        If lector.Read() Then
            ' The field's null state is turned into 1 for null or 0 otherwise and compared with a
            ' stored value; only on a match is the field read, plus a stored offset.
            If If(IsDBNull(lector(StringTable.GetString(38812))), 1, 0) = EmbeddedDataReader.ReadInt32(34980) Then
                resultado = CLng(lector(StringTable.GetString(38812)) + EmbeddedDataReader.ReadInt32(34984))
            End If
        End If

        Return resultado
    End Function
    'función que crea un objeto panel detallado para que lo implemente el panel táctil
    Friend Function CreatePanelObject(texto As String, id As Long, tamañoFuente As Integer, colorFondo As Color) As PanelTactil.ObjetoPanel
        Dim objPanel As New PanelTactil.ObjetoPanel()
        ' Each display flag comes from stored integers, where any nonzero value means True.
        objPanel.MostrarImagen = EmbeddedDataReader.ReadInt32(34988) <> 0
        objPanel.VisibleLabel = EmbeddedDataReader.ReadInt32(34992) <> 0
        objPanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objPanel.ColorLetraLabel = Color.Black
        objPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objPanel.FuenteTextoBoton = New Font(StringTable.GetString(287), tamañoFuente, FontStyle.Bold)
        objPanel.ColorMarcoBoton = Color.Silver
        ' This assignment comes after the one above, so its stored flag is the one that decides
        ' label visibility.
        objPanel.VisibleLabel = EmbeddedDataReader.ReadInt32(35008) <> 0
        objPanel.TextoBoton = texto
        objPanel.ColorBoton = colorFondo
        ' The stored integer is cast directly to AnchorStyles flags, so its bits select the
        ' anchored edges.
        objPanel.Anchor = CType(EmbeddedDataReader.ReadInt32(35012), AnchorStyles)
        objPanel.Padding = New System.Windows.Forms.Padding(0)
        ' The id travels in Valor so the touch panel can hand back the record behind the pressed
        ' button.
        objPanel.Valor = id

        Return objPanel
    End Function
    Friend Function UpsertLocalRecord(conexion As ConexionBD.ConexionBD) As Long
        Dim valor As Long = EmbeddedDataReader.ReadInt32(35032)
        Dim consulta As String = StringTable.GetString(38825)
        Dim lector As DataTableReader
        lector = conexion.ConsultaBD_DataTableReader(consulta)
        If lector.Read() Then
            'si el campo vuelve nulo, es que no está informado
            valor = CLng(IIf(IsDBNull(lector(StringTable.GetString(38946))), EmbeddedDataReader.ReadInt32(35036), lector(StringTable.GetString(38946))))
            ' The counter is written back incremented, while the value returned is the one read
            ' before the increment.
            conexion.Update_BD_Local(StringTable.GetString(37030), StringTable.GetString(38957) & CStr(valor + EmbeddedDataReader.ReadInt32(35040)) & StringTable.GetString(4068), StringTable.GetString(38970))
        Else
            ' With no row present, a row is inserted and the initial default from above is
            ' returned.
            conexion.Insert_BD_Local(StringTable.GetString(37030), StringTable.GetString(39005), "")
        End If

        Return valor
    End Function
#End Region

#Region "Clases genéricas"
    'clase para guardar objetos key value pairs para combos
    Friend Class PanelItemData
        Private _descripcion As String
        Private _id As Long
        Public Sub New(ByVal descripcion As String, ByVal id As Long)
            _descripcion = descripcion
            _id = id
        End Sub
        'devolver descripcion
        Public ReadOnly Property Text() As String
            Get
                Return _descripcion
            End Get
        End Property
        'devolver id
        Public ReadOnly Property Id() As Long
            Get
                Return _id
            End Get
        End Property
    End Class
#End Region

End Module
End Namespace
