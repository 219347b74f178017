' Sets up a form whose grid lists expenses with delete, date, supplier, concept, frequency, amount
' and expiry columns, and keeps one shared instance of that form. The constructor stores the
' database connection and the utilities object, then ApplyLayoutAndColors rescales the form to the
' primary screen and colours it. It also picks the theme folder and theme colour from the text of
' the connection string.
Imports System.Data.OleDb
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAltaGastoFijo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as "Temas\Azul\" and is shortened to "Temas\" when the connection string mentions a
    ''' provider.
    ''' </summary>
    Dim _dateFormat As String = "Temas\Azul\"
    Dim _themeColor As String = "Azul"
    Private _utilities As Utilidades.Utilidades1
    ''' <summary>
    ''' Set on the first Instance call and returned by every later call.
    ''' </summary>
    Private Shared _instance As frmAltaGastoFijo
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTipoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmdYoutube As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBuscaNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frecuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaCaducidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim _recalculating As Boolean = EmbeddedResources.EmbeddedDataReader.ReadInt32(3788) <> 0
    Private _connection As ConexionBD.ConexionBD
    Dim _supplierId As Long = EmbeddedResources.EmbeddedDataReader.ReadInt32(3792)
    Dim _expenseToDeleteId As Long = EmbeddedResources.EmbeddedDataReader.ReadInt32(3796)
    Friend WithEvents objpanel_Proveedor As PanelTactil.ObjetoPanel
    ' Edition-limit item checked before saving, and the tables the save writes to.
    Private Const LimiteACE As String = "GASTOS"
    Private Const TablaGastos As String = "gastosPeriodicos"
    Private Const TablaLogSistema As String = "LogSistema"

    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1)

        _connection = _bd
        ' conn receives the same connection object as _connection.
        conn = _bd
        _utilities = _ut

        ' Must run after the assignments above, because ApplyLayoutAndColors reads
        ' _connection.conexion and _utilities.
        ApplyLayoutAndColors()
    End Sub

    Public Shared ReadOnly Property Instance(
        ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmAltaGastoFijo
        Get
            ' Only the first call's arguments are used. Later calls bring the existing form to the
            ' front and ignore the connection and utilities passed in.
            If _instance Is Nothing Then
                _instance = New frmAltaGastoFijo(_bd, _ut)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    Private Sub ApplyLayoutAndColors()
        ModificarFormulario()

        Dim objetoRedimensionar As New Redimensionar.Redimensionar()
        ' Scales from the form's current size to the primary screen's working area, which excludes
        ' taskbars and docked toolbars.
        objetoRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)


        Dim Colorear As New Redimensionar.Colorear(_connection.conexion, _utilities.disco_num, _utilities.proc)
        Colorear.ColorearFormulario(Me)

        ' Lower-casing makes the match case-insensitive, so "Provider=" and "provider=" both
        ' switch the folder.
        If LCase(_connection.conexion.ConnectionString).Contains("provider") Or LCase(_connection.conexion.ConnectionString).Contains("microsoft") Then
            _dateFormat = "Temas\"
        End If

        ' SQLEXPRESS is tested first, so a string containing both words gets "Plata". With neither
        ' word present, "Azul" stays.
        If UCase(_connection.conexion.ConnectionString).Contains("SQLEXPRESS") Then
            _themeColor = "Plata"
        ElseIf UCase(_connection.conexion.ConnectionString).Contains("CUBE") Then
            _themeColor = "Granate"
        End If

    End Sub

End Class
