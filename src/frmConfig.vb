''' <summary>
''' Edits report-server settings plus a table that maps report descriptions to report names on the
''' server. The constructor stores the caller's values and wraps the report path in slashes. The
''' Load handler then copies those values into the controls and the grid. Ticking Windows security
''' blanks and hides the user name and password, so an empty user name comes back next time as that
''' box ticked. OK writes the controls back into the properties and rebuilds, from the grid, the
''' dictionary object the caller passed in.
''' </summary>
Public Class frmConfig

    Public Property ServerURL As String
    Public Property UserName As String
    Public Property Password As String
    Public Property ReportPath As String
    Public Property Timeout As Integer
    Public Property dictReports As Dictionary(Of String, String)

    Public Sub New(_ServerURL As String, _UserName As String, _
                   _Password As String, _ReportPath As String, _Timeout As Integer, _
                   _dictReports As Dictionary(Of String, String))

        ' This call is required by the designer.
        InitializeComponent()

        Me.ServerURL = _ServerURL
        Me.UserName = _UserName
        Me.Password = _Password
        Me.ReportPath = _ReportPath
        ' For example, "reports" becomes "/reports/", and an empty path becomes "/".
        If Not ReportPath.StartsWith("/") Then
            ReportPath = "/" & ReportPath
        End If
        If Not ReportPath.EndsWith("/") Then
            ReportPath = ReportPath & "/"
        End If
        Me.Timeout = _Timeout
        Me.dictReports = _dictReports

    End Sub

    Private Sub chkWindowsSecurity_CheckedChanged(sender As Object, e As EventArgs) Handles chkWindowsSecurity.CheckedChanged

        ResetWindowsSecurity()

    End Sub
    Private Sub ResetWindowsSecurity()

        If chkWindowsSecurity.Checked Then
            txtUserName.Text = ""
            txtPassword.Text = ""
            lblUserName.Visible = False
            txtUserName.Visible = False
            lblPassword.Visible = False
            txtPassword.Visible = False
        Else
            lblUserName.Visible = True
            txtUserName.Visible = True
            lblPassword.Visible = True
            txtPassword.Visible = True
        End If

    End Sub

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The underscore names here are the properties' backing fields, so the path shown is the
        ' one already wrapped in slashes.
        txtServer.Text = _ServerURL
        If _UserName = "" Then
            chkWindowsSecurity.Checked = True
        Else
            chkWindowsSecurity.Checked = False
            txtUserName.Text = _UserName
            txtPassword.Text = _Password
        End If
        txtPath.Text = _ReportPath
        txtTimeout.Text = Timeout

        With Me.dgReports
            .Columns.Add("Report Description", "Report Description")
            .Columns.Add("Report Name on Server", "Report Name on Server")

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False

            For Each s In _dictReports.Keys
                .Rows.Add(s, _dictReports(s))
            Next

        End With


    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ServerURL = txtServer.Text
        UserName = txtUserName.Text
        Password = txtPassword.Text
        ' The path is taken as typed; only the constructor adds the slashes.
        ReportPath = txtPath.Text
        ' Val reads the leading number, so "30s" gives 30 and text with no leading number gives 0.
        Timeout = Val(txtTimeout.Text)

        ' Clear and Add act on the dictionary object given to the constructor.
        dictReports.Clear()
        With dgReports
            ' Stops before the last row, which is the blank new-entry row the grid shows because
            ' AllowUserToAddRows is on.
            For i = 0 To .Rows.Count - 2
                Dim s1 As String = .Item(0, i).Value
                ' A blank cell reads as Nothing and becomes "". Colons become semicolons, so no
                ' saved key or value contains a colon.
                s1 = If(s1, "").Replace(":", ";")
                Dim s2 As String = .Item(1, i).Value
                s2 = If(s2, "").Replace(":", ";")
                ' Rows with either cell empty are dropped, and when a description repeats, the
                ' first row wins.
                If Not String.IsNullOrEmpty(s1) AndAlso Not String.IsNullOrEmpty(s2) AndAlso Not dictReports.ContainsKey(s1) Then
                    dictReports.Add(s1, s2)
                End If
            Next
        End With

    End Sub


End Class
