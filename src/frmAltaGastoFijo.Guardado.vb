' Saves a recurring fixed expense. After a limit check and form validation, SaveFixedExpense
' builds one comma-separated key=value line of shared fields, then writes five expense rows at
' spaced dates, each with a matching cash movement, plus one system log entry. ValidateForm gates
' the save and marks missing data. SelectProvider sets _supplierId, which both the validation and
' the saved line read. After a save the inputs reset, the list reloads and a timer later hides the
' saved notice.
Imports EmbeddedResources

Partial Public Class frmAltaGastoFijo
    Inherits System.Windows.Forms.Form

    Private Sub SaveFixedExpense(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        ' The limit check uses the chosen date; when it fails nothing is written and only the
        ' limit notice opens.
        If _utilities.ComprobarLimiteItems(LimiteACE, dtpFecha.Value) = True Then
            If ValidateForm() = True Then
                Dim linea As String = ""


                ' The selected frequency value acts as a day multiplier: it scales both the start
                ' date and each occurrence date below.
                Dim _frecuencia As Integer = Me.cbFrecuencia.SelectedValue
                linea += "idProveedor=" & _supplierId & ","
                linea += "concepto=" & txtConcepto.Text & ","
                linea += "importe=" & txtImporte.Text & ","
                linea += "valorImpuesto=" & lblValorImpuesto.Text & ","
                linea += "tipoImpuesto=" & txtTipoImpuesto.Text & ","
                linea += "enviadoGestoria=0,"
                linea += "nombreFichero=,"
                linea += "pagado=0,"
                linea += "anulado=0,"
                linea += "ambito=" & AppHelpers.CurrentPermissions.codigo & ","
                ' fechaInicio lies frequency times 30 days after the chosen date, so frequency 2
                ' gives a date 60 days later.
                linea += "fechaInicio=" & dtpFecha.Value.AddDays(_frecuencia * 30).ToString(_dateFormat) & ","
                linea += "periodico=1,"
                ' linea now ends with a comma and holds only fields shared by every occurrence;
                ' each pass copies it, so dates and ids from earlier passes never pile up.
                linea = linea & "frecuencia=" & cbFrecuencia.SelectedValue & ","

                ' multi takes 0, 3, 6, 9 and 12, so five occurrences are written; with frequency 2
                ' they fall 0, 6, 12, 18 and 24 days after the chosen date.
                For multi As Integer = 0 To 12 Step 3
                    Dim lineaGasto As String = linea
                    Dim _fecha As Date
                    _fecha = dtpFecha.Value.AddDays(_frecuencia * multi)
                    lineaGasto += "fecha=" & _fecha.ToString(_dateFormat) & ","
                    ' A new id is fetched before the insert, and the same value links the expense
                    ' row to its movement through idGasto.
                    Dim idApunte As Long = AppHelpers.UpsertLocalRecord(_connection)
                    lineaGasto += "idApunte=" & idApunte & ","
                    _connection.Insert_BD_Local(TablaGastos, lineaGasto, "")
                    Dim lineaCaja As String = ""
                    lineaCaja = "idGasto=" & idApunte & ","
                    ' The movement amount comes from GetClientAmount for the new id, while total
                    ' takes the raw amount text as typed.
                    lineaCaja += "cantidad=" & AppHelpers.GetClientAmount(_connection, idApunte) & ","
                    lineaCaja += "fecha=" & _fecha.ToString(_dateFormat) & ","
                    lineaCaja += "tipo=1,"
                    lineaCaja += "estado=0,"
                    lineaCaja += "total=" & txtImporte.Text & ","
                    lineaCaja += "pendiente=0,"
                    lineaCaja += "usuario=" & AppHelpers.CurrentPermissions.codigo & ","
                    lineaCaja += "borrado=0,"
                    _connection.Insert_BD_Local("TblMovimientos", lineaCaja, "")
                Next

                ' One log row is written for the whole save, not one per occurrence, recording the
                ' current date, time, concept and amount.
                Dim _hora As String = "fecha=" & DateTime.Now.ToString(_dateFormat) & ","
                _hora += "hora=" & DateTime.Now.ToShortTimeString & ","
                Dim _info As String() = {_hora, "texto= Insertar Gasto Fijo : Concepto: ", txtConcepto.Text, " // Importe: ", txtImporte.Text, ","}
                Dim lineaLog As String
                lineaLog = String.Concat(_info)
                lineaLog += "ambito=" & AppHelpers.CurrentPermissions.codigo & ","

                _connection.Insert_BD_Local(TablaLogSistema, lineaLog, "")

                ' Clearing and reloading come after all inserts so the list shows the new rows;
                ' hiding the save button and starting the timer shows the saved notice until the
                ' first tick.
                ResetInputs()
                LoadExpenses()
                lblInfoGuardado.Visible = True
                cmdGuardar.Visible = False
                tmrInfoGuardado.Enabled = True

            End If
        Else
            Dim frm As New Avisos.frmAvisoLimite(LimiteACE)
            Dim res As DialogResult = frm.ShowDialog()
        End If
    End Sub


    Private Function ValidateForm() As Boolean
        Dim _valor As Boolean = False
        ' _supplierId holds the supplier chosen on the panel or in SelectProvider and must be above
        ' -1. The checks run in order, and the first failure shows its message and returns False.
        If _supplierId > -1 Then
            If txtConcepto.Text.Length > 3 Then
                If Me.txtImporte.Text.Length > 0 Then
                    If cbFrecuencia.Text.Length > 0 Then

                        _valor = True
                    Else
                        MsgBox("Es necesario indicar la frecuencia del pago", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Faltan datos")
                        Me.cbFrecuencia.Focus()
                    End If
                Else
                    MsgBox("Es necesario indicar el importe", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Faltan datos")
                    Me.txtImporte.Focus()

                End If
            Else
                MsgBox("Es necesario indicar al menos 3 letras en el concepto", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Faltan datos")
                Me.txtConcepto.Focus()
            End If
        Else
            MsgBox("El gasto debe tener un proveedor asignado", MsgBoxStyle.Exclamation, "Faltan datos")
            Me.frProveedores.BackColor = Color.Yellow
        End If

        Return _valor
    End Function


    Private Sub HandleFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared _instance on close leaves it holding no reference to this form.
        _instance = Nothing
    End Sub

    Private Sub HighlightConceptBox(sender As Object, e As EventArgs) Handles txtConcepto.GotFocus
        txtConcepto.BackColor = Color.Yellow
        txtConcepto.SelectAll()
    End Sub

    Private Sub ResetConceptBoxColor(sender As Object, e As EventArgs) Handles txtConcepto.LostFocus
        txtConcepto.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Replaces each typed character with what textoNumerico returns for it, given the sender box
    ''' and AppHelpers.TaxRate.
    ''' </summary>
    Private Sub FilterNumericInput(sender As Object, e As KeyPressEventArgs)

        Dim cNumeros As New Comprobaciones.Comprobaciones
        e.KeyChar = cNumeros.textoNumerico(e.KeyChar, sender, AppHelpers.TaxRate)
    End Sub

    Private Sub SelectProvider(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        Dim frm As New Proveedores.frmBuscar(_connection, _utilities)
        Dim res As DialogResult = frm.ShowDialog()
        If res = DialogResult.OK Then
            ' Only an OK result changes the supplier; the panel colour is then restored, undoing
            ' the yellow set by ValidateForm.
            _supplierId = frm.provSeleccionado
            lblNomProveedor.Text = frm.nomProvSeleccionado
            Me.frProveedores.BackColor = panelProveedor.BackColor
        End If
    End Sub

    Private Sub OpenProviders(sender As Object, e As EventArgs) Handles cmdNuevoProveedor.Click


        Dim frm As Proveedores.frmPrincipal = Proveedores.frmPrincipal.Instance(_connection, _utilities, AppHelpers.CurrentPermissions, True)
        Dim resultado As DialogResult = frm.ShowDialog()
        ' The supplier panel is reloaded only when the supplier window closes with Yes.
        If resultado = Windows.Forms.DialogResult.Yes Then CargarProveedoresPanelTactil("")

    End Sub

    Private Sub ResetInputs() Handles cmdNuevoGasto.Click
        ' Net is cleared first: that writes 0.00 into gross, which InicializaComponentes empties.
        txtNeto.Text = ""
        InicializaComponentes()
    End Sub

    Private Sub HideSavedInfo(sender As Object, e As EventArgs) Handles tmrInfoGuardado.Tick
        lblInfoGuardado.Visible = False

        ' Disabling the timer makes the notice one-shot: it disappears on the first tick after a
        ' save.
        tmrInfoGuardado.Enabled = False
    End Sub


End Class
