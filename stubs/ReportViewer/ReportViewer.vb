' Stand-in for Microsoft's ReportViewer control for Windows Forms, which no registry here serves.
' It holds only what frmReporting calls: in remote mode it asks the report server for the report by
' URL access and shows what comes back as text.

Public Enum ProcessingMode
    Remote = 1
End Enum

Public Class ReportServerCredentials
    ''' <summary>Sent to the report server when set; else the default credentials are sent</summary>
    Public Property NetworkCredentials As ICredentials
End Class

Public Class ServerReport
    ''' <summary>Milliseconds to wait for the report server</summary>
    Public Property Timeout As Integer = 600000
    Public Property ReportServerUrl As Uri
    Public Property ReportPath As String
    Public ReadOnly Property ReportServerCredentials As New ReportServerCredentials
End Class

Public Class ReportViewer
    Inherits UserControl

    Private ReadOnly txtReport As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

    Public Property ProcessingMode As ProcessingMode
    Public ReadOnly Property ServerReport As New ServerReport

    Public Sub New()
        Controls.Add(txtReport)
    End Sub

    ''' <summary>
    ''' Asks the report server for the report and shows it; a failed request is thrown to the caller
    ''' </summary>
    Public Sub RefreshReport()
        Dim request = WebRequest.Create(ServerReport.ReportServerUrl.AbsoluteUri & "?" & ServerReport.ReportPath & "&rs:Command=Render")
        request.Timeout = ServerReport.Timeout
        request.Credentials = If(ServerReport.ReportServerCredentials.NetworkCredentials, CredentialCache.DefaultCredentials)
        Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            txtReport.Text = reader.ReadToEnd()
        End Using
    End Sub

End Class
