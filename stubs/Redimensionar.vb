' Stand-in for the outside library Redimensionar: fits a form to the screen and gives the
' suite's colours.
Imports System.Data.Common
Imports System.Drawing
Imports System.Windows.Forms

Namespace Redimensionar

    Public Class Redimensionar

        ' Scales the form and its controls from their design size to the screen size.
        Public Sub CambiarTamaño(formulario As Form, ancho As Integer, alto As Integer, anchoPantalla As Integer, altoPantalla As Integer)
            formulario.Scale(New SizeF(CSng(anchoPantalla / ancho), CSng(altoPantalla / alto)))
        End Sub

    End Class

    Public Class Colorear

        Public Sub New(conexion As DbConnection, disco As String, proc As String)
        End Sub

        ' The forms keep the colours they were designed with.
        Public Sub ColorearFormulario(formulario As Form)
        End Sub

        Public ReadOnly Property ObtenerColor_Barras As Color = Color.FromArgb(0, 102, 153)

        Public ReadOnly Property ObtenerColor_Foco As Color = Color.FromArgb(204, 229, 255)

    End Class

End Namespace
