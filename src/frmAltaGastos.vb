' Builds a Windows Forms window. Its constructor takes a database connection object and a
' utilities object and lays out the designer controls. It then scales them to the primary screen's
' working area and colors them through a Colorear object built from that connection and from the
' utilities' disco_num and proc values. A palette of panel colors is loaded last and kept in
' _panelColors. The shared Instance property keeps one form in a static field and returns it on
' every later request, activating it instead of building a new one.
Imports Utilidades
Imports PanelTactil
Imports ConexionBD
Imports Redimensionar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    Private _dateFormat As String
    Private _utilities As Utilidades1 ' Objeto para foco de los datos a teclado
    Private _language As String
    Private _colorizer As Colorear

    ''' <summary>
    ''' Assigned only when Instance finds it Nothing, so after the first call every caller of
    ''' Instance gets this same form object.
    ''' </summary>
    Private Shared _defaultInstance As frmAltaGastos
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so handlers in the class can attach to their events with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents frFPago As System.Windows.Forms.Panel
    Friend WithEvents PanelFPago As PanelTactil.PanelTactil
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbConceptos As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DocumentNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents frProveedores As System.Windows.Forms.Panel
    Friend WithEvents cmdNuevoProveedor As System.Windows.Forms.Button
    Friend WithEvents panelProveedor As PanelTactil.PanelTactil
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNomProveedor As System.Windows.Forms.Label
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents optTicket As System.Windows.Forms.RadioButton
    Friend WithEvents optFactura As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdArchivo As System.Windows.Forms.Button
    Friend WithEvents lblInfoGuardado As System.Windows.Forms.Label
    Friend WithEvents tmrInfoGuardado As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTipoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdHistorial As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents frHistorico As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents frTres As System.Windows.Forms.Panel
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents frImpuestos As System.Windows.Forms.Panel
    Friend WithEvents gridImpuesto As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardarDetalle As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents frTipoGasto As System.Windows.Forms.Panel
    Friend WithEvents cmdGastoLaboral As System.Windows.Forms.Button
    Friend WithEvents cmdGastoFiscal As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTipoRecargoEquiv As System.Windows.Forms.TextBox
    Friend WithEvents lblRecargoEquivalencia As System.Windows.Forms.Label
    Friend WithEvents NumDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concepto_det As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_det As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents baseImp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoImp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cuotaImp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoRecargoEquiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecargoEquiv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalImpuesto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents borrar As System.Windows.Forms.DataGridViewImageColumn

    Private _recalculating As Boolean
    Private _database As ConexionBD.ConexionBD

    ''' <summary>
    ''' Panel item objects are declared WithEvents like the controls above, so their events can also
    ''' be handled with Handles clauses.
    ''' </summary>
    Friend WithEvents objpanel_Proveedor As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_FPago As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' Filled once in the constructor from EmbeddedResources.AppHelpers.PanelPalette; nothing in
    ''' this class reassigns it afterwards.
    ''' </summary>
    Private _panelColors() As Color
    Private _supplierId As Long
    Private _paymentMethodId As Long
    Private _attachmentFileName As String
    Private _attachmentPath As String
    Private _dataSource As String
    Private _isInvoice As Boolean
    Private _hideSurcharge As String

    ''' <summary>
    ''' The order matters here: _database and _utilities must be assigned before the Colorear object
    ''' is built. Its constructor call reads _database.conexion and _utilities.disco_num and proc,
    ''' so a Nothing argument throws NullReferenceException at that point. Both arguments must
    ''' therefore be non-null.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1)
        _database = _bd
        _utilities = _ut
        InitializeComponent()

        ' Resizing runs after InitializeComponent so the controls it adjusts already belong to the
        ' form. It receives the form's designed Width and Height plus the primary screen's working
        ' area, which excludes the taskbar. For example, a form designed at 1024x768 on a
        ' 1920x1040 working area passes exactly those four numbers.
        Dim objetoRedimensionar As New Redimensionar.Redimensionar()
        objetoRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        ' Coloring comes after resizing and likewise needs the built controls; the whole form is
        ' handed over in a single call rather than control by control.
        _colorizer = New Colorear(_database.conexion, _utilities.disco_num, _utilities.proc)
        _colorizer.ColorearFormulario(Me)
        'Lista de Colores para los paneles
        _panelColors = EmbeddedResources.AppHelpers.PanelPalette
    End Sub

    ''' <summary>
    ''' The arguments are used only when no form exists yet. Later calls ignore them and return the
    ''' stored form, so passing a different connection or utilities object afterwards has no effect
    ''' on the window shown.
    ''' </summary>
    Public Shared ReadOnly Property Instance(
        ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmAltaGastos
        Get
            If _defaultInstance Is Nothing Then
                _defaultInstance = New frmAltaGastos(_bd, _ut)
            Else
                ' Activate brings the existing window to the front and gives it focus, so a
                ' repeated request never opens a second copy of the form.
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

End Class
