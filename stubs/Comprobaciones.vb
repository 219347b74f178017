' Stand-in for the outside library Comprobaciones: key filters for amount text boxes. A
' rejected key comes back as Chr(0), which the callers put in e.KeyChar.
Imports System.Windows.Forms

Namespace Comprobaciones

    Public Class Comprobaciones

        ' Digits, control keys (backspace) and one decimal separator (',' or '.') when
        ' decimales > 0.
        Public Function textoNumerico(tecla As Char, sender As Object, decimales As Integer) As Char
            If Char.IsDigit(tecla) OrElse Char.IsControl(tecla) Then Return tecla
            Dim texto As String = CType(sender, Control).Text
            If (tecla = ","c OrElse tecla = "."c) AndAlso decimales > 0 AndAlso texto.IndexOfAny({","c, "."c}) < 0 Then Return tecla
            Return Chr(0)
        End Function

        ' As textoNumerico, and also a '-' typed at the start of a box that has none.
        Public Function textoNumericoNegativo(tecla As Char, sender As Object, decimales As Integer) As Char
            Dim caja As TextBoxBase = CType(sender, TextBoxBase)
            If tecla = "-"c AndAlso caja.SelectionStart = 0 AndAlso Not caja.Text.Contains("-") Then Return tecla
            Return textoNumerico(tecla, sender, decimales)
        End Function

    End Class

End Namespace
