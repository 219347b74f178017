' Stand-in for the outside library Microsoft.Reporting.WinForms (the ReportViewer, not served
' for Mono): it lays no report out, it shows the rows of its data source in a grid.
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource

        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

    End Class

    Public Class LocalReport

        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)

    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private rejilla As New DataGridView()

        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub New()
            rejilla.Dock = DockStyle.Fill
            rejilla.ReadOnly = True
            rejilla.AllowUserToAddRows = False
            Controls.Add(rejilla)
        End Sub

        ' Shows the rows of the first data source (a DataTable or a list).
        Public Sub RefreshReport()
            If LocalReport.DataSources.Count > 0 Then
                rejilla.DataSource = LocalReport.DataSources(0).Value
            Else
                rejilla.DataSource = Nothing
            End If
        End Sub

    End Class

End Namespace
