Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    ' cambia el valor del campo de texto al cambiar el tipo de Recargo de Equivalencia
    Private Sub RecalculateWithSurcharge(sender As System.Object, e As System.EventArgs) Handles txtTipoRecargoEquiv.TextChanged
        '_recalculating evita que entre en un bucle entre estos TextBox: al cambiar los TipoImpuesto actualiza los Importe y viceversa
        If _recalculating = False Then
            _recalculating = True
            'inicializo Base e Importe. Los Impuestos estan puestos a 0 y se asignaran según los casos
            Dim Base As Double = 0 ' base seria el precio neto antes de añadirle los impuestos y RE
            ' Without a tax rate the tax is 0, so the net and the gross are the same amount. The net
            ' always wins over the gross when both have text; text that is not a number counts as
            ' empty.
            Dim Importe As Double = 0 'importe seria el precio con impuestos
            Dim PorcImpuestoValor As Double = 0 ' Porcentaje de Impuesto
            Dim ImporteImpuesto As Double = 0 ' cantidad en € que supone el impuesto de la base o del importe con impuesto
            Dim PorcRecargo As Double = 0 ' Porcentaje de Recargo de Equivalencia
            Dim ImporteRecargo As Double = 0 ' cantidad en € que supone el Recargo de Equivalencia
            Dim ImporteTotal As Double = 0 ' importe con impuesto y Recargo de Equivalencia
            'cuando se modifica la Base, Impuesto, Importe
            If IsNumeric(txtNeto.Text) Then
                'si la base ha cambiado se recalcula el IMPORTE
                'asigno los valores de texto a cada valor numerico que debe llevar
                Base = txtNeto.Text
                If IsNumeric(txtTipoImpuesto.Text) Then
                    ' Text converts to Double using the current culture.
                    PorcImpuestoValor = txtTipoImpuesto.Text
                    'Importe del Impuesto
                    ImporteImpuesto = Math.Round(Base * (PorcImpuestoValor / 100), 2, MidpointRounding.AwayFromZero)
                End If
                ' For example, a net of 100 at 21% gives a tax of 21.00 and a gross of 121.
                Importe = Base + ImporteImpuesto
                ' marca el valor calculado en el TextBox
                txtImporte.Text = FormatNumber(Importe, 2, TriState.True, TriState.UseDefault, TriState.True)
            ElseIf IsNumeric(txtImporte.Text) Then
                'si el Importe ha cambiado se recalcula la BASE
                'asigno los valores de texto a cada valor numerico que debe llevar
                Importe = txtImporte.Text
                If IsNumeric(txtTipoImpuesto.Text) Then
                    PorcImpuestoValor = txtTipoImpuesto.Text
                    ' This takes the tax back out of a gross that already includes it. For
                    ' example, 121 at 21% gives 121 / 1.21 * 0.21 = 21.00, so the net is 100.
                    ImporteImpuesto = Math.Round((Importe / (1 + (PorcImpuestoValor / 100))) * (PorcImpuestoValor / 100), 2, MidpointRounding.AwayFromZero)
                End If
                'Base
                Base = Importe - ImporteImpuesto
                ' marca el valor calculado en el TextBox
                txtNeto.Text = FormatNumber(Base, 2, TriState.True, TriState.UseDefault, TriState.True)
            End If

            ' recalculo el valor del Recargo Equivalencia: solo queda por llenar el valor del RE
            If IsNumeric(txtTipoRecargoEquiv.Text) Then
                PorcRecargo = txtTipoRecargoEquiv.Text
                'Recargo
                ImporteRecargo = Math.Round(Base * (PorcRecargo / 100), 2, MidpointRounding.AwayFromZero)
                'Importe total
                ImporteTotal = Importe + ImporteRecargo
                ' This overwrites the gross with the total including the surcharge. For example, a
                ' net of 100 at 21% and 5.2% gives 121 + 5.20 = 126.20.
                txtImporte.Text = FormatNumber(ImporteTotal, 2, TriState.True, TriState.UseDefault, TriState.True)
            End If

            ' When a rate is empty, its label shows 0.00.
            lblValorImpuesto.Text = FormatNumber(ImporteImpuesto, 2, TriState.True, TriState.UseDefault, TriState.True)
            lblRecargoEquivalencia.Text = FormatNumber(ImporteRecargo, 2, TriState.True, TriState.UseDefault, TriState.True)
            _recalculating = False
        End If
    End Sub
End Class
