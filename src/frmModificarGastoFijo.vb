''' <summary>
''' Dialog of the forecast screen (frmPrevision.Button2): changes the amount and tax rate of one
''' recurring expense. txtNeto follows the amount and the rate; frmPrevision reads txtImporte,
''' txtNeto and txtTipoImpuesto after OK.
''' </summary>
Public Class frmModificarGastoFijo

    ''' <summary>
    ''' importe is the gross amount (tax included) and tipoImpuesto the rate in percent. The rate
    ''' is set first, so writing the amount already works out the net.
    ''' </summary>
    Public Sub New(ByVal importe As Double, ByVal tipoImpuesto As Double)
        InitializeComponent()

        txtTipoImpuesto.Text = tipoImpuesto
        txtImporte.Text = FormatNumber(importe, 2, TriState.True, TriState.False, TriState.True)
    End Sub

    ''' <summary>
    ''' Same rule as frmAltaGastoFijo: the tax is taken out of the gross, so gross 121 at rate 21
    ''' gives tax 21.00 and net 100.00. With either box empty, net and tax show 0.00.
    ''' </summary>
    Private Sub RecalcularNeto(sender As Object, e As EventArgs) Handles txtImporte.TextChanged, txtTipoImpuesto.TextChanged
        Dim netoSinImpuestos As Double = 0
        Dim tipoImpuesto As Double = 0
        Dim finalGasto As Double = 0
        Dim valorImpuesto As Double = 0
        If txtImporte.Text.Length > 0 And txtTipoImpuesto.Text.Length > 0 Then
            finalGasto = CDbl(txtImporte.Text)
            tipoImpuesto = CDbl(txtTipoImpuesto.Text)
            valorImpuesto = Math.Round(finalGasto / (1 + tipoImpuesto / 100) * (tipoImpuesto / 100), 2, MidpointRounding.ToEven)
            netoSinImpuestos = finalGasto - valorImpuesto
        End If
        txtNeto.Text = FormatNumber(netoSinImpuestos, 2, TriState.True, TriState.False, TriState.True)
        lblValorImpuesto.Text = FormatNumber(valorImpuesto, 2, TriState.True, TriState.False, TriState.True)
    End Sub

    Private Sub OnNumericKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress, txtTipoImpuesto.KeyPress
        Dim comprobar As New Comprobaciones.Comprobaciones
        ' The returned character replaces the typed one.
        e.KeyChar = comprobar.textoNumerico(e.KeyChar, sender, 2)
    End Sub
End Class
