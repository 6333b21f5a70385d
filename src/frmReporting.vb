' Shows a report from a remote report server in a ReportViewer. The constructor stores the
' connection settings and wraps the folder path in slashes. The Load handler applies those
' settings and fetches the report. The window position is restored on load and saved on close
' under the same key.
Imports Microsoft.Reporting.WinForms
Imports System.Net
Public Class frmReporting
    Private _ServerURL As String
    Private _UserName As String
    Private _Password As String
    Private _ReportPath As String
    Private _ReportName As String
    Private _Timeout As Integer
    Public Sub New(ByVal ServerURL As String, ByVal UserName As String, ByVal Password As String, ByVal ReportPath As String, ByVal Timeout As Integer, ByVal ReportName As String)
        InitializeComponent()
        _ServerURL = ServerURL
        _UserName = UserName
        _Password = Password
        _ReportPath = ReportPath
        _Timeout = Timeout
        ' Wrapping the folder in slashes lets it join directly with the report name, e.g. "Sales"
        ' becomes "/Sales/" and then "/Sales/Monthly".
        If _ReportPath.StartsWith("/") = False Then _ReportPath = "/" & _ReportPath
        If _ReportPath.EndsWith("/") = False Then _ReportPath = _ReportPath & "/"
        _ReportName = ReportName
    End Sub

    Private Sub frmReporting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveWindowPos("WRDB", Me)
    End Sub

    Private Sub frmReporting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetWindowPos("WRDB", Me)
            With ReportViewer1
                ' Timeout arrives in seconds but the viewer expects milliseconds, so 30 becomes
                ' 30000.
                .ServerReport.Timeout = _Timeout * 1000
                .ProcessingMode = ProcessingMode.Remote
                .ServerReport.ReportServerUrl = New Uri(_ServerURL)
                ' An empty user name leaves the viewer's default credentials unchanged.
                If _UserName <> "" Then
                    .ServerReport.ReportServerCredentials.NetworkCredentials = New NetworkCredential(_UserName, _Password)
                End If
                .ServerReport.ReportPath = _ReportPath & _ReportName
                .RefreshReport()
            End With

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub
End Class
