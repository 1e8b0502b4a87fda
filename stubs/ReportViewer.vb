' Stand-in for Microsoft's Report Viewer control: shows each data source's table in a grid, nothing else.
Namespace Global.Microsoft.Reporting.WinForms
    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub RefreshReport()
            For Each Source In LocalReport.DataSources
                Controls.Add(New DataGridView With {.Name = Source.Name, .DataSource = Source.Value, .Dock = DockStyle.Top})
            Next
        End Sub
    End Class

    Public Class LocalReport
        ''' <summary>
        ''' This stub only stores the path and never reads it, whereas the real LocalReport loads
        ''' its layout from it.
        ''' </summary>
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    End Class

    Public Class ReportDataSource
        Public Sub New(Name As String, Value As Object)
            Me.Name = Name
            Me.Value = Value
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class
End Namespace
