' Stand-in for the outside library PermisosEmpleado: the logged-in employee and the list of
' form buttons that employee may not use.
Namespace PermisosEmpleado

    Public Class PermisosEmpleado

        Public codigo As String
        ' Empty: no restriction unless one is added.
        Public ListaRestricciones As New List(Of Permisos)

        Public Sub New(codigo As String, clave As String)
            Me.codigo = codigo
        End Sub

    End Class

    ' One restriction: equal to another when all three values are equal.
    Public Class Permisos

        Private ReadOnly tipo As String
        Private ReadOnly formulario As String
        Private ReadOnly boton As String

        Public Sub New(x As String, formulario As String, boton As String)
            tipo = x
            Me.formulario = formulario
            Me.boton = boton
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim otro As Permisos = TryCast(obj, Permisos)
            Return otro IsNot Nothing AndAlso otro.tipo = tipo AndAlso otro.formulario = formulario AndAlso otro.boton = boton
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (tipo & "|" & formulario & "|" & boton).GetHashCode()
        End Function

    End Class

End Namespace
