' Stand-in for the ReportViewer control (Microsoft.Reporting.WinForms), which no package registry
' serves. It renders no report definition: RefreshReport shows the report's name and, in a grid,
' the rows of the first data source, a DataTable, with their columns.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Title As New Label With {.Dock = DockStyle.Top, .Height = 24}
        Public ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(Title)
        End Sub

        Public Sub RefreshReport()
            Title.Text = LocalReport.ReportEmbeddedResource
            Grid.DataSource = Nothing
            If LocalReport.DataSources.Count > 0 Then Grid.DataSource = LocalReport.DataSources(0).Value
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New ObjectModel.Collection(Of ReportDataSource)
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

End Namespace
