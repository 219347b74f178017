' Holds the state of a Windows Forms form that is marked as designer-generated: the controls it
' hosts and a few private working fields. The controls include four data grids with their typed
' columns, several panels used as frames, buttons, four check boxes, three date pickers and many
' text boxes and labels. Every control is a Friend WithEvents field, so handlers bound to it with
' Handles clauses follow whatever object is assigned to that field. Beside them sit fields for a
' database connection, search criteria, a selected row index, three strings and one Shared
' instance reference common to the whole class.
Imports ConexionBD
Imports Comprobaciones.Comprobar
Imports Utilidades.Utilidades1
Imports PanelTactil
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDevolucionGastos
    Inherits System.Windows.Forms.Form

    'Colores Grid y Combo -----------
    Dim _utilities As Utilidades.Utilidades1
    ''' <summary>
    ''' Private, per-instance helper whose type comes from the Redimensionar namespace; it starts as
    ''' Nothing until code assigns it.
    ''' </summary>
    Private _colorizer As Redimensionar.Colorear
    ''' <summary>
    ''' Shared, so there is one slot for every frmDevolucionGastos object rather than one per form.
    ''' It starts as Nothing, and whichever form was last stored stays reachable until the field is
    ''' cleared or overwritten.
    ''' </summary>
    Private Shared _activeInstance As frmDevolucionGastos
    ''' <summary>
    ''' Container for non-visual components; disposing the container disposes each component added
    ''' to it, so anything registered here is released along with the form.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties Handles clauses to this field: assigning a new control detaches the handlers
    ''' from the old one and attaches them to the new, and while the field is Nothing no handler
    ''' runs for it.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents LabelTwentyEight As System.Windows.Forms.Label
    Friend WithEvents ButtonOne As System.Windows.Forms.Button
    ''' <summary>
    ''' Image column, so its cells show a picture instead of text; a click on it reaches the grid as
    ''' an ordinary cell event carrying this column's index.
    ''' </summary>
    Friend WithEvents DeleteColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents MovementNumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceTotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebtColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentMethodColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObservationColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnThree As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentNumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InstallmentNumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Its column fields above are separate objects and appear only once they are added to this
    ''' grid's Columns collection.
    ''' </summary>
    Friend WithEvents PaymentsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents LabelThirtyOne As System.Windows.Forms.Label
    Friend WithEvents ActionsFrame As System.Windows.Forms.GroupBox
    Friend WithEvents cmdModificar As System.Windows.Forms.Button
    Friend WithEvents cmdVerFactura As System.Windows.Forms.Button
    Friend WithEvents ReturnExpenseButton As System.Windows.Forms.Button
    Friend WithEvents cmdEliminarGasto As System.Windows.Forms.Button
    Friend WithEvents cmdVerMovimientos As System.Windows.Forms.Button
    Friend WithEvents LabelTwentyNine As System.Windows.Forms.Label
    Friend WithEvents ReturnButton As System.Windows.Forms.Button
    Friend WithEvents PanelSeven As System.Windows.Forms.Panel
    Friend WithEvents ButtonFour As Button
    Friend WithEvents ButtonTwo As Button
    Friend WithEvents LabelTwentySeven As Label
    Friend WithEvents InvoiceDeletionFrame As Panel
    Friend WithEvents PaymentDeletionFrame As Panel
    Friend WithEvents TitleLabel As Label
    ''' <summary>
    ''' Four independent check boxes: unlike radio buttons, nothing here makes them exclude each
    ''' other, so any combination from none to all four can be checked.
    ''' </summary>
    Friend WithEvents ForecastCheckBox As CheckBox
    Friend WithEvents OrderCheckBox As CheckBox
    Friend WithEvents PendingCheckBox As CheckBox
    Friend WithEvents PaidCheckBox As CheckBox
    Friend WithEvents lblHasta As Label
    Friend WithEvents LabelThirtyFour As Label
    Friend WithEvents LabelFifteen As Label
    Friend WithEvents PaymentMethodNameLabel As Label
    Friend WithEvents PrintExpensesButton As Button
    Friend WithEvents ExpenseDeletionFrame As Panel
    Friend WithEvents PanelFive As Panel
    Friend WithEvents AmountTextBox As TextBox
    Friend WithEvents LabelEight As Label
    Friend WithEvents ConceptTextBox As TextBox
    Friend WithEvents LabelSeven As Label
    Friend WithEvents SupplierTextBox As TextBox
    Friend WithEvents LabelSix As Label
    Friend WithEvents NumberTextBox As TextBox
    Friend WithEvents LabelFive As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents LabelFour As Label
    Friend WithEvents LabelThree As Label
    Friend WithEvents PanelOne As Panel
    Friend WithEvents ConvertButton As Button
    Friend WithEvents LabelOne As Label
    Friend WithEvents LabelTwo As Label
    Friend WithEvents LabelNine As Label
    Friend WithEvents SupplierNameLabel As Label
    Friend WithEvents ExpenseAmountLabel As Label
    Friend WithEvents DateLabel As Label
    Friend WithEvents NumberLabel As Label
    Friend WithEvents StatusChangeFrame As Panel
    Friend WithEvents LabelThirtyThree As Label
    Friend WithEvents LabelTwenty As Label
    Friend WithEvents PaymentHistoryFrame As Panel
    Friend WithEvents LabelTwentySix As Label
    Friend WithEvents PaymentHistoryGrid As DataGridView
    ''' <summary>
    ''' A second image column, held by the payment history grid; it is a separate object from
    ''' DeleteColumn, so each grid has its own.
    ''' </summary>
    Friend WithEvents DeleteImageColumn As DataGridViewImageColumn
    Friend WithEvents PaymentDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaymentFormColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaymentAmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaymentCountColumn As DataGridViewTextBoxColumn
    Friend WithEvents EmployeeCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents EmployeeColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaymentFrame As Panel
    Friend WithEvents PanelFour As Panel
    Friend WithEvents ModificationInfoFrame As Panel
    Friend WithEvents LabelThirtySix As Label
    Friend WithEvents LabelThirtyFive As Label
    Friend WithEvents PictureBoxOne As PictureBox
    Friend WithEvents ChangeAmountPicture As PictureBox
    Friend WithEvents PendingPaymentLabel As Label
    Friend WithEvents LabelSeventeen As Label
    ''' <summary>
    ''' The field has the same name as its type, so inside this class a bare DateTimePicker means
    ''' this control. That is why the type is written fully qualified here and on the two other date
    ''' pickers.
    ''' </summary>
    Friend WithEvents DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelEighteen As Label
    Friend WithEvents PaymentTextBox As TextBox
    Friend WithEvents LabelNineteen As Label
    Friend WithEvents ModifiedAmountTextBox As TextBox
    Friend WithEvents PanelSix As Panel
    Friend WithEvents ViewExpensePhotoButton As Button
    Friend WithEvents PictureBoxTwo As PictureBox
    Friend WithEvents PaymentDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelThirtySeven As Label
    Friend WithEvents ChangeDatePicture As PictureBox
    Friend WithEvents ExpenseDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelThirtyEight As Label
    Friend WithEvents ChangeSupplierPicture As PictureBox
    Friend WithEvents ChangeConceptPicture As PictureBox
    Friend WithEvents LabelTwentyTwo As Label
    Friend WithEvents ConceptLabel As Label
    Friend WithEvents SupplierLabel As Label
    Friend WithEvents LabelTwentyOne As Label
    Friend WithEvents LabelTwentyThree As Label
    Friend WithEvents ModifiedSupplierComboBox As ComboBox
    Friend WithEvents ModifiedConceptTextBox As TextBox
    Friend WithEvents ModifyImageButton As Button
    Friend WithEvents AmountLabel As Label
    Friend WithEvents LabelSixteen As Label
    Friend WithEvents CancelPaymentButton As Button
    Friend WithEvents SavePaymentButton As Button
    Friend WithEvents PaymentMethodFrame As Panel
    ''' <summary>
    ''' Written with its namespace prefix because the type and the imported PanelTactil namespace
    ''' share a name.
    ''' </summary>
    Friend WithEvents PaymentMethodPanel As PanelTactil.PanelTactil
    Friend WithEvents LabelEleven As Label
    Friend WithEvents SubtitleLabel As Label
    Friend WithEvents FromLabel As Label
    Friend WithEvents PanelEleven As Panel
    Friend WithEvents LabelThirteen As Label
    Friend WithEvents PanelTen As Panel
    Friend WithEvents LabelTwentyFive As Label
    Friend WithEvents PanelNine As Panel
    Friend WithEvents LabelTwentyFour As Label
    Friend WithEvents TotalPendingTextBox As TextBox
    Friend WithEvents LabelFourteen As Label
    Friend WithEvents TotalNetTextBox As TextBox
    Friend WithEvents LabelTwelve As Label
    Friend WithEvents TotalTaxTextBox As TextBox
    Friend WithEvents TotalTextBox As TextBox
    Friend WithEvents LabelTen As Label
    Friend WithEvents PanelTwo As Panel
    ''' <summary>
    ''' Shadows hides the inherited Form.HelpButton Boolean property. Through a reference typed as
    ''' this form, HelpButton is this button, while through a plain Form reference it is still the
    ''' caption-bar help setting.
    ''' </summary>
    Friend Shadows WithEvents HelpButton As Button
    Friend WithEvents ExitButton As Button
    Friend WithEvents YoutubeButton As Button
    Friend WithEvents PanelEight As Panel
    Friend WithEvents LabelThirtyTwo As Label
    Friend WithEvents PanelThree As Panel
    Friend WithEvents LabelThirty As Label
    Friend WithEvents MovementsFrame As Panel
    Friend WithEvents DataFrame As Panel
    Friend WithEvents HistoryButton As Button
    ''' <summary>
    ''' Main grid of the form; its columns are the block of fields declared just below TaxGrid.
    ''' </summary>
    Friend WithEvents ExpensesGrid As DataGridView
    ''' <summary>
    ''' Second grid of the form, whose columns start with the detail and tax fields that follow.
    ''' </summary>
    Friend WithEvents TaxGrid As DataGridView
    Friend WithEvents ExpenseDetailNumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents DocumentNumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents ConceptDetailColumn As DataGridViewTextBoxColumn
    Friend WithEvents DetailDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents TaxBaseColumn As DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents TaxInstallmentColumn As DataGridViewTextBoxColumn
    Friend WithEvents EquivalenceTaxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EquivalenceTaxTypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotalTaxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DetailIndexColumn As DataGridViewTextBoxColumn
    Friend WithEvents ExpenseNumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents NumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As DataGridViewTextBoxColumn
    Friend WithEvents SupplierNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents SupplierCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents ConceptColumn As DataGridViewTextBoxColumn
    Friend WithEvents StatusColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaymentMethodNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents EstimatedPaymentDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents NetColumn As DataGridViewTextBoxColumn
    Friend WithEvents SurchargeEquivColumn As DataGridViewTextBoxColumn
    Friend WithEvents TaxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AmountColumn As DataGridViewTextBoxColumn
    Friend WithEvents PaidColumn As DataGridViewTextBoxColumn
    Friend WithEvents FileNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents ExpenseTypeNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents WorkExpenseColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check-box column, so its cells show a tick box for a true/false value instead of text.
    ''' </summary>
    Friend WithEvents ForecastColumn As DataGridViewCheckBoxColumn
    Friend WithEvents FileButton As Button
    Friend WithEvents AttachmentNameLabel As Label

    ''' <summary>
    ''' Declared with Dim, so it is Private. As an Integer it starts at 0, which is also the index
    ''' of a first grid row, so on its own it cannot tell "nothing chosen" apart from the top row.
    ''' </summary>
    Dim _selectedRowIndex As Integer
    ''' <summary>
    ''' Private connection object, Nothing until code assigns one; any use before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim _database As ConexionBD.ConexionBD
    ''' <summary>
    ''' Private holder for search criteria of type CriteriosBusqueda, also Nothing until assigned.
    ''' </summary>
    Dim _searchCriteria As CriteriosBusqueda
    ''' <summary>
    ''' WithEvents like the controls, so handlers bound to it with Handles follow whatever object is
    ''' stored here, even though it is declared among the non-control fields.
    ''' </summary>
    Friend WithEvents PaymentMethodPanelData As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' Private string that starts as Nothing, not as an empty string, until code sets it; the same
    ''' holds for the two strings after it.
    ''' </summary>
    Dim _extraText35 As String
    Dim _extraText34 As String
    Dim _extraText33 As String
End Class
