''' <summary>
''' Reads the report definition as XML, runs each DataSet's CommandText over ODBC using
''' ConnectionString, and registers each filled table under that DataSet's Name before rendering.
''' Both properties must be set before the form loads.
''' </summary>
Public Class ReportViewerForm
    Public Property ConnectionString As String
    Public Property ReportFileName As String

    Private Sub ReportViewerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Report = XElement.Load(ReportFileName)
        ' Element names are qualified with the root's namespace, because unqualified names would
        ' not match elements in a default namespace.
        Dim Ns = Report.Name.Namespace

        ReportViewer1.LocalReport.ReportPath = ReportFileName
        For Each DataSet In Report.Descendants(Ns + "DataSet")
            Dim Table = New DataTable
            ' A DataSet without a Query or CommandText element makes Element return Nothing, so
            ' reading Value throws. Fill opens and closes the connection itself.
            Call New Odbc.OdbcDataAdapter(DataSet.Element(Ns + "Query").Element(Ns + "CommandText").Value, ConnectionString).Fill(Table)
            ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(DataSet.@Name, Table))
        Next
        ReportViewer1.RefreshReport()
    End Sub
End Class
