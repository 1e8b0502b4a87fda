''' <summary>
''' Exposes a COM-visible class that stores a connection string and report file name, then copies
''' both into a new ReportViewerForm and shows it when showreport runs; set both properties first.
''' </summary>
<ComClass(ReportViewer.ClassId, ReportViewer.InterfaceId, ReportViewer.EventsId)> Public Class ReportViewer
    ''' <summary>
    ''' COM clients find this class and its interfaces by these fixed GUIDs.
    ''' </summary>
    Public Const ClassId As String = "2b5281b9-ecf8-47c1-934d-a4d355a153f2"
    Public Const InterfaceId As String = "de474686-b54f-49c8-a1ff-201f4bb33633"
    Public Const EventsId As String = "76afb7cf-4d43-4a50-80f9-726569737f7b"

    Private m_ConnectionString As String
    Private m_ReportFileName As String

    Public Property ConnectionString As String
        Get
            Return m_ConnectionString
        End Get
        Set(value As String)
            m_ConnectionString = value
        End Set
    End Property

    Public Property ReportFileName As String
        Get
            Return m_ReportFileName
        End Get
        Set(value As String)
            m_ReportFileName = value
        End Set
    End Property

    Sub showreport()
        ' Each call creates a new form, so repeated calls open separate windows.
        Dim Form = New ReportViewerForm

        Form.ConnectionString = ConnectionString
        Form.ReportFileName = ReportFileName

        ' Show returns at once without waiting for the window to close.
        Form.Show()
    End Sub
End Class
