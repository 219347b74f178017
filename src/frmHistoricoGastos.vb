' Declares the fields of a partial Windows Forms form class: WithEvents control references for
' panels, labels, text boxes, buttons, a grid, its columns, a date picker and a touch panel, plus
' private state fields. The DesignerGenerated attribute tells Visual Studio to treat the class as
' designer-managed. The class holds declarations only and no methods, so nothing here runs or sets
' an order of calls. Every field starts as Nothing or zero until assigned.
Imports ConexionBD
Imports Redimensionar
Imports Proveedores
Imports FormasPago
Imports PanelTactil
Imports Microsoft.Reporting.WinForms
Imports PermisosEmpleado


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmHistoricoGastos
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Private _utilities As Utilidades.Utilidades1

    Private _colorScheme As Redimensionar.Colorear

    ''' <summary>
    ''' Shared, so one reference is held for the form type as a whole and is visible to every
    ''' instance, unlike the per-instance fields around it.
    ''' </summary>
    Private Shared _instance As frmHistoricoGastos

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these fields. Assigning a new control
    ''' to a field moves those handlers to it. Friend exposes the fields to the whole assembly.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frEliminarGasto As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents txtProveedor As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents txtImporte As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtConcepto As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmdHistorial As Button
    Friend WithEvents gridGastos As DataGridView
    Friend WithEvents txtTotalNeto As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtTotalImpuesto As TextBox
    Friend WithEvents lbl2 As Label
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtTotalPendiente As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents frCambioEstado As Panel
    Friend WithEvents frFPago As Panel
    ''' <summary>
    ''' Typed from the imported PanelTactil library rather than from System.Windows.Forms, unlike
    ''' most controls here.
    ''' </summary>
    Friend WithEvents PanelFPago As PanelTactil.PanelTactil
    Friend WithEvents Label15 As Label
    Friend WithEvents lblNomFPago As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents cmdCancelarPago As Button
    Friend WithEvents cmdGuardarPago As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblPendientePago As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents txtPago As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblconcepto As Label
    Friend WithEvents lblProveedor As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents lblImporte As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label24 As Label
    Friend WithEvents frHistoricoPagos As Panel
    Friend WithEvents frPago As Panel
    Friend WithEvents Label26 As Label
    ''' <summary>
    ''' These are grid column objects rather than controls. They are declared as fields so they can
    ''' be referenced by name.
    ''' </summary>
    Friend WithEvents GastoLaboral As DataGridViewTextBoxColumn
    Friend WithEvents NomTipoGasto As DataGridViewTextBoxColumn
    Friend WithEvents ObsGasto As DataGridViewTextBoxColumn

#Region "Mis funciones"

    ''' <summary>
    ''' An Integer that starts at zero, so zero can't be told apart from a row index that was never
    ''' set.
    ''' </summary>
    Private _currentRow As Integer
    Private _database As ConexionBD.ConexionBD
    Private _searchCriteria As CriteriosBusqueda

    ''' <summary>
    ''' Declared WithEvents outside the designer section, so Handles clauses can subscribe to this
    ''' ObjetoPanel's events.
    ''' </summary>
    Friend WithEvents objpanel_FPago As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, until assigned.
    ''' </summary>
    Private _extraText35 As String
    Private _extraText34 As String
    Private _extraText33 As String

#End Region

End Class
