' Sets up the expense history form so that only one copy is open at a time. Fields start from
' string-table and embedded values, and the constructors then override some of them. The
' four-argument constructor stores the connection and utilities, builds the designer controls,
' scales them to the primary screen and colours them. It then picks the date format and version
' name by testing the connection string. In payment mode it also moves the payment button into the
' action frame's place.
Imports System.Data.SqlClient
Imports System.Text
Imports Microsoft.Reporting.WinForms
Imports Redimensionar

Imports PermisosEMpleado
Imports Utilidades
Imports PanelTactil
Imports System.Drawing.Printing
Imports EmbeddedResources

Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These initialisers run before the constructor body, so the constructors can replace these
    ''' defaults.
    ''' </summary>
    Dim _dateFormat As String = StringTable.GetString(5900)
    Dim _searchDateFormat As String = StringTable.GetString(30298)
    Dim _applyPaymentFilter As Boolean = (EmbeddedDataReader.ReadInt32(27232) <> 0)
    Dim _forecastMode As Boolean = (EmbeddedDataReader.ReadInt32(27236) <> 0)

    Dim _versionName As String = StringTable.GetString(5921)

    ''' <summary>
    ''' Returns the single shared form. The arguments only matter the first time; once an instance
    ''' exists, it is brought to the front unchanged.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD,
                                             ByVal _ut As Utilidades.Utilidades1,
                                             Optional ByVal Pagar As Boolean = False,
                                             Optional ByVal _Prevision As Boolean = False) As frmHistoricoGastos
        Get
            If _instance Is Nothing Then
                _instance = New frmHistoricoGastos(_bd, _ut, Pagar, _Prevision)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property

    Dim _editMode As Boolean = (EmbeddedDataReader.ReadInt32(27240) <> 0)

    Dim _decimalDigits As Integer = EmbeddedDataReader.ReadInt32(27244)

    Dim _buttonColors() As System.Drawing.Color = {System.Drawing.Color.Honeydew, System.Drawing.Color.LightGreen, System.Drawing.Color.MediumSpringGreen, System.Drawing.Color.DarkSeaGreen}

    Dim _currentExpenseId As Long = EmbeddedDataReader.ReadInt32(27268)
    Dim _allowPartialPayment As Boolean = (EmbeddedDataReader.ReadInt32(27272) <> 0)

    Dim _attachmentFileName As String = ""
    Dim _attachmentSourcePath As String = ""
    Dim _databasePath As String = ""



    ''' <summary>
    ''' `_database` must be set before `Colorear` is built, because the scheme reads
    ''' `_database.conexion`.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionBD.ConexionBD,
                   ByVal _ut As Utilidades.Utilidades1,
                   Optional ByVal _Pagar As Boolean = False,
                   Optional ByVal _Prevision As Boolean = False)

        Me._database = _bd
        Me._utilities = _ut

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' This runs after `InitializeComponent`, so resizing and colouring act on controls that
        ' already exist.
        Dim redimension As New Redimensionar.Redimensionar
        redimension.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)


        _colorScheme = New Colorear(_database.conexion, _utilities.disco_num, _utilities.proc)

        _colorScheme.ColorearFormulario(Me)

        ' Compares a lowercased connection string with two table strings. Because `Or` does not
        ' short-circuit, both `Contains` calls always run.
        If LCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(34)) Or
           LCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(43)) Then
            _dateFormat = StringTable.GetString(98)
            ' Only this constructor copies the date format into _searchDateFormat.
            _searchDateFormat = _dateFormat
        End If
        ' Compares an uppercased copy of the connection string. With `ElseIf`, the first match
        ' sets `_versionName`; if neither matches, the field default stays.
        If UCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(115)) Then
            _versionName = StringTable.GetString(156)
        ElseIf UCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(185)) Then
            _versionName = StringTable.GetString(232)
        End If

        ' Replaces the embedded defaults with the caller's flags. The payment layout below depends
        ' on the new `_applyPaymentFilter`.
        _applyPaymentFilter = _Pagar
        _forecastMode = _Prevision

        If _applyPaymentFilter Then

            Me.frAcciones.Visible = (EmbeddedDataReader.ReadInt32(27276) <> 0)
            ' `frAcciones.Top + cmdPagarGasto.Top` turns the child's frame-relative offset into
            ' form coordinates. For example, a frame at 100 with the button at 20 places
            ' `cmdPagoGasto` at 120.
            Me.cmdPagoGasto.Left = Me.frAcciones.Left
            Me.cmdPagoGasto.Top = Me.frAcciones.Top + Me.cmdPagarGasto.Top
            Me.cmdPagoGasto.Visible = (EmbeddedDataReader.ReadInt32(27280) <> 0)
            Me.lblTitulo.Text = StringTable.GetString(33800)
            Me.Label24.Visible = EmbeddedDataReader.ReadInt32(27284) <> 0

            Me.Panel9.Visible = EmbeddedDataReader.ReadInt32(27288) <> 0
            Me.chkPagados.Visible = EmbeddedDataReader.ReadInt32(27292) <> 0

        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection and colours the form with empty identifiers. It never sets the
    ''' payment or forecast flags, so they keep their embedded defaults. It checks only the first
    ''' version marker.
    ''' </summary>
    Public Sub New()

        Me._database = ConexionBD.ConexionBD.AbrirConexion()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        Dim redimension As New Redimensionar.Redimensionar
        redimension.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)


        _colorScheme = New Colorear(_database.conexion, "", "")

        _colorScheme.ColorearFormulario(Me)

        If LCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(34)) Or
           LCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(43)) Then
            _dateFormat = StringTable.GetString(98)
        End If
        If UCase(_database.conexion.ConnectionString).Contains(StringTable.GetString(115)) Then
            _versionName = StringTable.GetString(156)
        End If

    End Sub

End Class
