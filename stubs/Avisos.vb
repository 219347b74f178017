' Stand-in for the outside library Avisos: the suite's small warning dialogs.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Avisos

    ' Shown when the employee's permissions do not allow the option chosen.
    Public Class frmPermisoDenegado
        Inherits Form

        Public Sub New(x As Boolean)
            Dialogo.Montar(Me, "Permiso denegado", "No tiene permiso para acceder a esta opción.")
        End Sub

    End Class

    ' Shown when the edition's limit for the given item has been reached.
    Public Class frmAvisoLimite
        Inherits Form

        Public Sub New(limite As String)
            Dialogo.Montar(Me, "Límite alcanzado", "Se ha alcanzado el límite de su edición (" & limite & "). No se puede añadir más.")
        End Sub

    End Class

    Friend Module Dialogo

        ' A fixed dialog with one message and an Aceptar button.
        Friend Sub Montar(f As Form, titulo As String, mensaje As String)
            f.Text = titulo
            f.FormBorderStyle = FormBorderStyle.FixedDialog
            f.StartPosition = FormStartPosition.CenterParent
            f.MaximizeBox = False
            f.MinimizeBox = False
            f.ClientSize = New Size(380, 130)

            Dim texto As New Label()
            texto.Text = mensaje
            texto.SetBounds(15, 15, 350, 60)

            Dim aceptar As New Button()
            aceptar.Text = "Aceptar"
            aceptar.DialogResult = DialogResult.OK
            aceptar.SetBounds(280, 90, 85, 28)

            f.Controls.Add(texto)
            f.Controls.Add(aceptar)
            f.AcceptButton = aceptar
        End Sub

    End Module

End Namespace
