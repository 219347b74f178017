''' <summary>
''' Muestra un listado (tabla) en el visor de informes.
''' </summary>
Public Class frmGrafico_Nube

    Public tabla As List(Of DatosListados)

    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
    End Sub

    Private Sub frmGrafico_Nube_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", tabla))
        ReportViewer1.RefreshReport()
    End Sub

End Class
