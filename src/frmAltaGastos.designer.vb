Partial Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTituloHistorico As Label

    Friend WithEvents gridGastos As DataGridView
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmdBuscarProveedor As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel6 As Panel
    Friend WithEvents optPagado As RadioButton
    Friend WithEvents optPendiente As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Archivo As DataGridViewImageColumn
    Friend WithEvents numGasto As DataGridViewTextBoxColumn
    Friend WithEvents numero As DataGridViewTextBoxColumn
    Friend WithEvents fecha As DataGridViewTextBoxColumn
    Friend WithEvents nomProveedor As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents nomFPago As DataGridViewTextBoxColumn
    Friend WithEvents Neto As DataGridViewTextBoxColumn
    Friend WithEvents Impuesto As DataGridViewTextBoxColumn
    Friend WithEvents importe As DataGridViewTextBoxColumn
    Friend WithEvents Tipo As DataGridViewTextBoxColumn
    Friend WithEvents nomArchivo_aux As DataGridViewTextBoxColumn
    Friend WithEvents cmdNuevoGasto As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblNomAdjunto As Label
    Friend WithEvents lblValorImpuesto As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtNeto As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents cmdYoutube As Button
    Friend WithEvents dtpFechaPago As DateTimePicker
    Friend WithEvents lblFechaPago As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtBuscaNombre As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents FirstPanel As Panel
    Friend WithEvents SecondPanel As Panel
End Class
