' Stand-in for the outside library Proveedores: the suite's supplier search and supplier
' upkeep dialogs, over the tables ProveedorGasto (fixed-expense form) and Proveedores
' (variable-expense form).
Imports System.Drawing
Imports System.Windows.Forms

Namespace Proveedores

    ' Lists the active suppliers, filtered by name as the user types. Aceptar keeps the one
    ' selected and closes with OK.
    Public Class frmBuscar
        Inherits Form

        Public provSeleccionado As Long
        Public nomProvSeleccionado As String = ""

        Private bd As ConexionBD.ConexionBD
        Private WithEvents txtFiltro As New TextBox()
        Private lista As New ListBox()
        Private WithEvents cmdAceptar As New Button()
        Private cmdCancelar As New Button()

        Public Sub New(conexion As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1)
            bd = conexion
            Text = "Buscar proveedor"
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(400, 400)

            txtFiltro.SetBounds(10, 10, 380, 24)
            lista.SetBounds(10, 40, 380, 310)
            cmdAceptar.Text = "Aceptar"
            cmdAceptar.SetBounds(210, 360, 85, 30)
            cmdCancelar.Text = "Cancelar"
            cmdCancelar.DialogResult = DialogResult.Cancel
            cmdCancelar.SetBounds(305, 360, 85, 30)
            Controls.AddRange({txtFiltro, lista, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar

            lista.DisplayMember = "ProveedorGasto"
            lista.ValueMember = "idProveedorGasto"
            Cargar()
        End Sub

        Private Sub Cargar()
            Dim sql As String = "SELECT idProveedorGasto, ProveedorGasto FROM ProveedorGasto WHERE activoProveedorGasto=1"
            If txtFiltro.Text.Length > 0 Then sql &= " AND ProveedorGasto LIKE '%" & txtFiltro.Text.Replace("'", "''") & "%'"
            lista.DataSource = bd.ConsultaBD_DataTable(sql & " ORDER BY ProveedorGasto")
        End Sub

        Private Sub txtFiltro_TextChanged(sender As Object, e As EventArgs) Handles txtFiltro.TextChanged
            Cargar()
        End Sub

        Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
            If lista.SelectedIndex < 0 Then Exit Sub
            provSeleccionado = CLng(lista.SelectedValue)
            nomProvSeleccionado = lista.GetItemText(lista.SelectedItem)
            DialogResult = DialogResult.OK
        End Sub

    End Class

    ' Adds a supplier: Guardar writes the name typed (active) to both supplier lists and closes
    ' with the result its caller waits for: Yes when opened with the employee's permissions (the
    ' fixed-expense form), OK when opened with a colour palette (the variable-expense form).
    ' Salir closes with Cancel.
    Public Class frmPrincipal
        Inherits Form

        Private bd As ConexionBD.ConexionBD
        Private resultadoGuardado As DialogResult
        Private txtNombre As New TextBox()
        Private WithEvents cmdGuardar As New Button()
        Private cmdSalir As New Button()

        ' Neither the permissions, the colours nor the Boolean are used.
        Public Shared ReadOnly Property Instance(conexion As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1, permisos As PermisosEmpleado.PermisosEmpleado, b As Boolean) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, DialogResult.Yes)
            End Get
        End Property

        Public Shared ReadOnly Property Instance(conexion As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1, colores As Color(), b As Boolean) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, DialogResult.OK)
            End Get
        End Property

        Private Sub New(conexion As ConexionBD.ConexionBD, resultado As DialogResult)
            bd = conexion
            resultadoGuardado = resultado
            Text = "Proveedores"
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(400, 110)

            Dim etiqueta As New Label()
            etiqueta.Text = "Nombre del nuevo proveedor:"
            etiqueta.SetBounds(10, 10, 380, 20)
            txtNombre.SetBounds(10, 32, 380, 24)
            cmdGuardar.Text = "Guardar"
            cmdGuardar.SetBounds(210, 70, 85, 30)
            cmdSalir.Text = "Salir"
            cmdSalir.DialogResult = DialogResult.Cancel
            cmdSalir.SetBounds(305, 70, 85, 30)
            Controls.AddRange({etiqueta, txtNombre, cmdGuardar, cmdSalir})
            AcceptButton = cmdGuardar
            CancelButton = cmdSalir
        End Sub

        Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
            If txtNombre.Text.Trim() = "" Then Exit Sub
            Dim nombre As String = "'" & txtNombre.Text.Trim().Replace("'", "''") & "'"
            bd.Insert_BD_Local("ProveedorGasto", "ProveedorGasto=" & nombre & ",activoProveedorGasto=1,", "")
            bd.Insert_BD_Local("Proveedores", "Nombre=" & nombre & ",", "")
            DialogResult = resultadoGuardado
        End Sub

    End Class

End Namespace
