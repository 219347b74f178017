' Builds and configures a form whose settings come from embedded string and integer tables and
' from the text of the database connection string. Both constructors size the form to the primary
' screen's working area, color it, then pick a date format and version name by searching the
' connection string. The parameterized constructor also applies the payment and forecast flags
' and, in payment mode, moves and relabels controls. Instance keeps one shared form, creating it
' on first use and activating it afterwards.
Imports EmbeddedResources

Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    Dim _dateFormat$ = StringTable.GetString(5900)
    Dim _searchDateFormat$ = StringTable.GetString(30298)
    ''' <summary>
    ''' Field initializers run before either constructor body, so the parameterized constructor
    ''' overwrites this flag and the next one with its arguments.
    ''' </summary>
    Dim _applyPaymentFilter As Boolean = EmbeddedDataReader.ReadInt32(18856) <> 0
    Dim _forecastMode As Boolean = EmbeddedDataReader.ReadInt32(18860) <> 0
    Dim _versionName$ = StringTable.GetString(5921)
    Dim _editMode As Boolean = EmbeddedDataReader.ReadInt32(18864) <> 0
    Dim _decimalDigits As Integer = EmbeddedDataReader.ReadInt32(18868)
    Dim _buttonColors() As Color = {Color.Honeydew, Color.LightGreen, Color.MediumSpringGreen, Color.DarkSeaGreen}
    ''' <summary>
    ''' The 32-bit table value is widened into a Long.
    ''' </summary>
    Dim _currentExpenseId As Long = EmbeddedDataReader.ReadInt32(18892)
    Dim _canRefund As Boolean = EmbeddedDataReader.ReadInt32(18896) <> 0
    Dim _searchText$ = ""
    Dim _reasonText$ = ""
    Dim _attachmentName$ = ""
    Dim _attachmentPath$ = ""
    Dim _dataSource$ = ""

    Friend WithEvents frAcciones As GroupBox
    Friend WithEvents cmdDevolverGasto As Button
    Friend WithEvents cmdDevolucion As Button
    Friend WithEvents lblTitulo As Label

    ''' <summary>
    ''' Arguments take effect only when the form is first created; later calls activate the existing
    ''' form and ignore them, so asking for Pagar True after a False instance still returns the
    ''' False form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1, Optional Pagar As Boolean = False,
               Optional _Prevision As Boolean = False) As frmDevolucionGastos
        Get
            If _activeInstance Is Nothing Then
                _activeInstance = New frmDevolucionGastos(_bd, _ut, Pagar, _Prevision)
            Else
                _activeInstance.Activate()
            End If
            Return _activeInstance
        End Get
    End Property

    Public Sub New(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1,
                   Optional _Pagar As Boolean = False,
                   Optional _Prevision As Boolean = False)

        ' Stored before InitializeComponent because the colorizer and the connection-string checks
        ' below read both objects.
        _database = _bd
        _utilities = _ut
        InitializeComponent()

        Dim Ajuste As New Redimensionar.Redimensionar
        ' Runs after InitializeComponent so it scales the designer's width and height.
        Ajuste.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        _colorizer = New Redimensionar.Colorear(_database.conexion, _utilities.disco_num, _utilities.proc)
        _colorizer.ColorearFormulario(Me)

        ' Or evaluates both Contains calls. Either match switches the date format, and the
        ' search date format takes the same value.
        If LCase(_database.conexion.ConnectionString) _
            .Contains(StringTable.GetString(34)) Or LCase(_database.conexion.ConnectionString) _
            .Contains(StringTable.GetString(43)) Then
            _dateFormat = StringTable.GetString(98)
            _searchDateFormat = _dateFormat
        End If

        ' The second text is checked only when the first is absent, so the first match sets the
        ' version name.
        If UCase(_database.conexion.ConnectionString) _
            .Contains(StringTable.GetString(115)) Then
            _versionName = StringTable.GetString(156)
        ElseIf UCase(_database.conexion.ConnectionString) _
                .Contains(StringTable.GetString(185)) Then
            _versionName = StringTable.GetString(232)
        End If

        _applyPaymentFilter = _Pagar
        _forecastMode = _Prevision

        ' In payment mode cmdDevolucion takes the place of frAcciones, and both visibilities come
        ' from the embedded table.
        If _applyPaymentFilter Then
            Me.frAcciones.Visible = EmbeddedDataReader.ReadInt32(18900) <> 0
            Me.cmdDevolucion.Left = Me.frAcciones.Left
            ' cmdDevolverGasto's Top is relative to the group box, so adding it gives a form
            ' position; for example, a group at 100 and a button at 20 put cmdDevolucion at 120.
            Me.cmdDevolucion.Top = Me.frAcciones.Top + Me.cmdDevolverGasto.Top
            Me.cmdDevolucion.Visible = EmbeddedDataReader.ReadInt32(18904) <> 0
            Me.lblTitulo.Text = StringTable.GetString(22102)
        End If

    End Sub

    Public Sub New()
        ' Opens its own connection instead of receiving one, and _utilities stays unset.
        _database = ConexionBD.ConexionBD.AbrirConexion()
        InitializeComponent()

        Dim Ajuste As New Redimensionar.Redimensionar
        Ajuste.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        ' Empty strings take the place of the two _utilities values that the other constructor
        ' passes.
        _colorizer = New Redimensionar.Colorear(_database.conexion, "", "")
        _colorizer.ColorearFormulario(Me)

        ' Unlike the other constructor, this one leaves the search date format, the second version check
        ' and the mode flags at their defaults.
        If LCase(_database.conexion.ConnectionString) _
            .Contains(StringTable.GetString(34)) Or LCase(_database.conexion.ConnectionString) _
        .Contains(StringTable.GetString(43)) Then
            _dateFormat = StringTable.GetString(98)
        End If

        If UCase(_database.conexion.ConnectionString) _
            .Contains(StringTable.GetString(115)) Then
            _versionName = StringTable.GetString(156)
        End If

    End Sub

End Class
