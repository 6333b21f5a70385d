' frmConfig shows the settings and the report list, and OK writes the edits back.
' The dialog's handlers only read and edit; the asserts come after ShowDialog returns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test opens frmConfig modally, works on it from its Shown handler, and checks the results
''' only after ShowDialog has returned.
''' </summary>
Public Class ConfigTests

    ''' <summary>
    ''' Searches every nested control by name and returns the first match, so a renamed control
    ''' makes the lookup throw instead of failing an assert.
    ''' </summary>
    Private Shared Function Find(frm As Form, name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub OKWritesBackTheEditsAndRefillsTheCallersDictionary()
        Dim dictReports As New Dictionary(Of String, String) From {{"Monthly sales", "Monthly"}}
        Dim frm As New frmConfig("http://old/ReportServer", "", "", "Sales", 30, dictReports)
        Dim shown As Object() = Nothing
        ' Shown fires inside ShowDialog's message loop. This lets the handler read the initial
        ' values, edit the controls and press a button while the dialog is live.
        AddHandler frm.Shown,
            Sub()
                ' Grid cell (0, 0) is the first row's report name and (1, 0) is its value.
                Dim grid As DataGridView = Find(frm, "dgReports")
                shown = {Find(frm, "txtServer").Text, Find(frm, "txtPath").Text, Find(frm, "txtTimeout").Text,
                         CType(Find(frm, "chkWindowsSecurity"), CheckBox).Checked, grid(0, 0).Value, grid(1, 0).Value}

                CType(Find(frm, "chkWindowsSecurity"), CheckBox).Checked = False
                Find(frm, "txtServer").Text = "http://new/ReportServer"
                Find(frm, "txtUserName").Text = "bob"
                Find(frm, "txtPassword").Text = "secret"
                Find(frm, "txtPath").Text = "/Finance/"
                Find(frm, "txtTimeout").Text = "45s"
                ' The test expects these rows to show four rules: colons become semicolons, a row
                ' with an empty name or an empty value is dropped, and a repeated name keeps its
                ' first entry.
                grid.Rows.Add("Yearly: all", "Yearly:All")
                grid.Rows.Add("Empty name", "")
                grid.Rows.Add("", "Orphan")
                grid.Rows.Add("Monthly sales", "Second")
                CType(Find(frm, "btnOK"), Button).PerformClick()
            End Sub

        ' The path "Sales" is expected to show as "/Sales/" and the timeout "45s" to read back as
        ' 45.
        Assert.Equal(DialogResult.OK, frm.ShowDialog())
        Assert.Equal({"http://old/ReportServer", "/Sales/", "30", True, "Monthly sales", "Monthly"}, shown)
        Assert.Equal({"http://new/ReportServer", "bob", "secret", "/Finance/"}, {frm.ServerURL, frm.UserName, frm.Password, frm.ReportPath})
        Assert.Equal(45, frm.Timeout)
        Assert.Equal(New Dictionary(Of String, String) From {{"Monthly sales", "Monthly"}, {"Yearly; all", "Yearly;All"}}, dictReports)
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        Dim dictReports As New Dictionary(Of String, String) From {{"Monthly sales", "Monthly"}}
        Dim frm As New frmConfig("http://old/ReportServer", "bob", "secret", "Sales", 30, dictReports)
        AddHandler frm.Shown,
            Sub()
                Find(frm, "txtServer").Text = "http://new/ReportServer"
                CType(Find(frm, "dgReports"), DataGridView).Rows.Add("Yearly", "Yearly")
                CType(Find(frm, "btnCancel"), Button).PerformClick()
            End Sub

        ' Editing the server and adding a row, then pressing Cancel, must leave both the
        ' properties and the caller's dictionary as they were.
        Assert.Equal(DialogResult.Cancel, frm.ShowDialog())
        Assert.Equal("http://old/ReportServer", frm.ServerURL)
        Assert.Equal(New Dictionary(Of String, String) From {{"Monthly sales", "Monthly"}}, dictReports)
    End Sub

    <Fact>
    Public Sub WindowsSecurityClearsAndHidesTheUserNameAndPassword()
        Dim frm As New frmConfig("http://old/ReportServer", "bob", "secret", "Sales", 30, New Dictionary(Of String, String))
        Dim seen As New List(Of Object)
        AddHandler frm.Shown,
            Sub()
                Dim chkWindowsSecurity As CheckBox = Find(frm, "chkWindowsSecurity")
                ' Unchecking, checking and unchecking again shows that checking empties and hides
                ' both fields. Unchecking shows them again but does not restore "bob" and
                ' "secret".
                For Each checked In {False, True, False}
                    chkWindowsSecurity.Checked = checked
                    seen.AddRange({checked, Find(frm, "txtUserName").Text, Find(frm, "txtPassword").Text,
                                   Find(frm, "lblUserName").Visible, Find(frm, "txtUserName").Visible,
                                   Find(frm, "lblPassword").Visible, Find(frm, "txtPassword").Visible})
                Next
                frm.Close()
            End Sub

        ' Closing from the Shown handler ends ShowDialog once the three states are recorded.
        frm.ShowDialog()
        Assert.Equal({False, "bob", "secret", True, True, True, True,
                      True, "", "", False, False, False, False,
                      False, "", "", True, True, True, True}, seen)
    End Sub

End Class
