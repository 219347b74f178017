' Handles startup, reset and closing of the expense-entry form. Load colours the save notice and
' applies tax visibility and layout, then resets through the new-expense handler. Layout loads
' suppliers and payment methods, stacks the panels vertically and places the step panels on one
' spot so visibility decides which step shows. Closing sets the shared _defaultInstance field to
' Nothing.
Imports Utilidades
Imports ConexionBaseDeDatos


Partial Public Class frmAltaGastos
    Inherits System.Windows.Forms.Form

    Private Sub OnCancelClick(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Overloads Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _defaultInstance = Nothing
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        lblInfoGuardado.BackColor = _colorizer.ObtenerColor_Foco
        Call ApplyTaxVisibility()
        Call ApplyPanelLayout()
        ' ClearForm runs twice on load: once from ApplyPanelLayout and again here.
        Call OnNewExpenseClick(cmdNuevoGasto, Nothing)
        Panel5.Visible = True
    End Sub

    Private Sub ApplyPanelLayout()

        Call ClearForm()
        Call LoadProveedores("")
        Call LoadFormasPago()
        cmdYoutube.Location = cmdAyuda.Location
        If _language = "Español" Then
            cmdAyuda.Visible = True
            cmdYoutube.Visible = True
        End If
        If _language = "English" Then
            cmdAyuda.Visible = True
            cmdYoutube.Visible = True
        End If
        ' Stacks with 8-pixel gaps; for Panel1.Height 100 and Panel3.Height 50, Panel3.Top is 108
        ' and Panel2.Top is 166.
        Panel3.Top = Panel1.Height + 8
        Panel2.Top = Panel1.Height + 16 + Panel3.Height
        cmdSiguiente.Visible = True
        frTipoGasto.Visible = True
        FirstPanel.Visible = True
        ' The step panels share FirstPanel's position, so only their visibility tells them apart.
        frTipoGasto.Location = FirstPanel.Location
        SecondPanel.Location = FirstPanel.Location
        frTres.Location = FirstPanel.Location
        FirstPanel.BackColor = _colorizer.ObtenerColor_Barras
        SecondPanel.BackColor = _colorizer.ObtenerColor_Barras
        frTres.BackColor = _colorizer.ObtenerColor_Barras
        ' Save takes the Next button's place, so the two are never meant to show together.
        cmdGuardar.Location = cmdSiguiente.Location
    End Sub

    Private Sub ClearForm()
        lblInfoGuardado.Visible = False
        Call LoadConceptos()

        lblNomProveedor.Text = ""
        _supplierId = -1
        _paymentMethodId = -1

        lblNomFPago.Text = ""
        ' Needs LoadConceptos to have added at least one item, or setting index 0 throws
        ' ArgumentOutOfRangeException.
        cbConceptos.SelectedIndex = 0
        dtpFecha.Value = Date.Now
        txtImporte.Text = ""
        txtNeto.Text = ""

        lblValorImpuesto.Text = "0"
        txtTipoImpuesto.Text = "0"

        txtTipoRecargoEquiv.Text = "0"
        lblRecargoEquivalencia.Text = "0"

        DocumentNumberBox.Text = ""
        _attachmentFileName = ""

        _attachmentPath = ""
        lblNomAdjunto.Visible = False
        lblNomAdjunto.Text = ""

        cmdHistorial.Visible = False
        cmdGuardar.Visible = False
        cmdNuevoGasto.Visible = False
        Panel5.Enabled = True
        Call OcultarPaneles()
        FirstPanel.Visible = False

    End Sub

    ' Empieza un gasto nuevo: vacía el formulario y las líneas de impuesto y vuelve al primer
    ' paso (tipo de gasto). No lee e, que llega como Nothing desde Load y desde el guardado.
    Private Sub OnNewExpenseClick(sender As Object, e As EventArgs) Handles cmdNuevoGasto.Click
        Call ClearForm()
        gridImpuesto.Rows.Clear()
        txtObs.Text = ""
        frTipoGasto.Visible = True
        ' Overrides the Visible = True set in ApplyPanelLayout, so the first step opens with Next
        ' and Back hidden.
        cmdSiguiente.Visible = False
        cmdAnterior.Visible = False
    End Sub

End Class
