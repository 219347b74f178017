' Stand-in for the outside library PanelTactil: a touch panel that lays out big buttons
' (ObjetoPanel) in a grid and reports which one was pressed.
Imports System.Drawing
Imports System.Windows.Forms

Namespace PanelTactil

    Public Class PanelTactil
        Inherits UserControl

        Public Property ColorActivado As Boolean
        Public Property ColorVisible As Boolean
        Public Property FlechaDerVisible As Boolean
        Public Property FlechaIzqVisible As Boolean
        Public Property MovimientoActivado As Boolean
        Public Property MovimientoVisible As Boolean
        Public Property ColorPanel_1 As Color
        Public Property ColorPanel_2 As Color
        Public Property ColorPanel_3 As Color
        Public Property NumColumnasPanelInterno As Integer = 3
        Public Property NumFilasPanelInterno As Integer = 4

        Public Sub New()
            AutoScroll = True
        End Sub

        ' Replaces the buttons shown with the given ObjetoPanel controls.
        Public Sub MostrarLista(lista As List(Of Object))
            Controls.Clear()
            For Each objeto As Object In lista
                Controls.Add(CType(objeto, Control))
            Next
            Colocar()
        End Sub

        ' Also after a resize or a Scale, which would otherwise stretch the cells.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Colocar()
        End Sub

        ' One cell of NumColumnas x NumFilas per button, row after row; more rows scroll
        ' vertically, leaving room for the scroll bar.
        Private Sub Colocar()
            Dim columnas As Integer = Math.Max(1, NumColumnasPanelInterno)
            Dim filas As Integer = Math.Max(1, NumFilasPanelInterno)
            Dim anchoUtil As Integer = Width
            If Controls.Count > columnas * filas Then anchoUtil -= SystemInformation.VerticalScrollBarWidth
            Dim ancho As Integer = anchoUtil \ columnas
            Dim alto As Integer = Height \ filas
            For i As Integer = 0 To Controls.Count - 1
                Controls(i).SetBounds((i Mod columnas) * ancho + AutoScrollPosition.X, (i \ columnas) * alto + AutoScrollPosition.Y, ancho, alto)
            Next
        End Sub

    End Class

    ' One button of the panel. Valor carries the id of what the button stands for, as text:
    ' callers store a Long in it and test it with Valor = "" (src/frmAltaGastos.Listas.vb), which
    ' only works on a String.
    Public Class ObjetoPanel
        Inherits UserControl

        Private WithEvents boton As New Button()

        Public Event ClickBoton(sender As Object, e As ObjetoPanel)

        Public Property MostrarImagen As Boolean
        Public Property VisibleLabel As Boolean
        Public Property ModoTamañoImagenPictureBox As PictureBoxSizeMode
        Public Property Valor As String

        Public Sub New()
            boton.Dock = DockStyle.Fill
            boton.FlatStyle = FlatStyle.Flat
            Controls.Add(boton)
        End Sub

        Public Property TextoBoton As String
            Get
                Return boton.Text
            End Get
            Set(value As String)
                boton.Text = value
            End Set
        End Property

        Public Property FuenteTextoBoton As Font
            Get
                Return boton.Font
            End Get
            Set(value As Font)
                boton.Font = value
            End Set
        End Property

        Public Property ColorBoton As Color
            Get
                Return boton.BackColor
            End Get
            Set(value As Color)
                boton.BackColor = value
            End Set
        End Property

        Public Property ColorMarcoBoton As Color
            Get
                Return boton.FlatAppearance.BorderColor
            End Get
            Set(value As Color)
                boton.FlatAppearance.BorderColor = value
            End Set
        End Property

        Public Property ColorLetraLabel As Color
            Get
                Return boton.ForeColor
            End Get
            Set(value As Color)
                boton.ForeColor = value
            End Set
        End Property

        Public Property AlineacionTextoLabel As ContentAlignment
            Get
                Return boton.TextAlign
            End Get
            Set(value As ContentAlignment)
                boton.TextAlign = value
            End Set
        End Property

        Private Sub boton_Click(sender As Object, e As EventArgs) Handles boton.Click
            RaiseEvent ClickBoton(Me, Me)
        End Sub

    End Class

End Namespace
