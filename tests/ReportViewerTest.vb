''' <summary>
''' Builds a temporary SQLite database over ODBC, inserting pear before apple. It then shows the
''' report through a late-bound viewer and expects apple first, the reverse of insertion order.
''' </summary>
Public Class ReportViewerTest
    <Fact>
    Public Sub ShowreportShowsTheQueryRowsInOrder()
        Dim ConnectionString = "Driver=SQLite3;Database=" & IO.Path.GetTempFileName()
        Using Connection = New Odbc.OdbcConnection(ConnectionString)
            Connection.Open()
            Call New Odbc.OdbcCommand("CREATE TABLE Fruit(Name TEXT); INSERT INTO Fruit VALUES ('pear'), ('apple')", Connection).ExecuteNonQuery()
        End Using

        Dim Viewer = CreateObject("ReportViewer_vb.ReportViewer")
        Viewer.ConnectionString = ConnectionString
        Viewer.ReportFileName = "Report.rdlc"
        Viewer.showreport()

        ' Each grid is named after its data source's Name, so "Fruits" must match a DataSet name
        ' in Report.rdlc.
        Dim Grid As Object = Windows.Forms.Application.OpenForms(0).Controls(0).Controls("Fruits")
        Assert.Equal("apple", Grid.Rows(0).Cells(0).Value)
        Assert.Equal("pear", Grid.Rows(1).Cells(0).Value)
    End Sub
End Class
