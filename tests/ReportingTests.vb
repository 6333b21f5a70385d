' frmReporting shows a report from the stand-in report server, reports failures through
' ErrorMsg, and reopens where it was closed.
Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' Every test in ReportingTests shares one instance through IClassFixture. Fields initialize in
''' declaration order, so Servers and Folder must exist before Start runs for OpenURL and
''' SecuredURL.
''' </summary>
Public Class ReportServers
    Implements IDisposable

    Private ReadOnly Servers As New List(Of Process)
    ''' <summary>
    ''' A new GUID folder per fixture keeps runs apart.
    ''' </summary>
    Public ReadOnly Folder As String = WriteReports(Path.Combine(Path.GetTempPath(), "WRDBReports.Tests." & Guid.NewGuid().ToString("N")))
    Public ReadOnly OpenURL As String = Start("")
    Public ReadOnly SecuredURL As String = Start("bob:secret")

    Private Shared Function WriteReports(folder As String) As String
        Directory.CreateDirectory(Path.Combine(folder, "Sales"))
        File.WriteAllText(Path.Combine(folder, "Sales", "Monthly"), "Monthly sales: 1200")
        Return folder
    End Function

    Private Function Start(credentials As String) As String
        ' Binding to port 0 lets the OS choose a free port, which is then released for the server
        ' process to take.
        Dim listener As New TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        ' ReportServer.exe runs under mono with the port, the quoted folder and the optional
        ' user:password.
        Dim server = Process.Start(New ProcessStartInfo("mono", String.Join(" ", {"""" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReportServer.exe") & """", port, """" & Folder & """", credentials})) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server prints its first line only after the listener has started, so reading it
        ' waits until requests can be answered.
        server.StandardOutput.ReadLine()
        Servers.Add(server)
        Return "http://localhost:" & port & "/ReportServer"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills both server processes and removes the report folder.
        Servers.ForEach(Sub(server) server.Kill())
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Class ReportingTests
    Implements IClassFixture(Of ReportServers)

    Private ReadOnly Servers As ReportServers

    Public Sub New(servers As ReportServers)
        Me.Servers = servers
    End Sub

    ''' <summary>Shows the window as the calling program does; returns the text of the error message box it raised, if any</summary>
    Private Shared Function Show(frm As frmReporting) As String
        Dim message As String = Nothing
        ' The Windows Forms timer ticks on the UI thread, even while a modal message box opened
        ' during frm.Show is pumping messages.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Mono's message box form is found by type name, and its text is read from the
                ' private msgbox_text field.
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Exit Sub
                message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                box.Close()
            End Sub
        timer.Start()
        frm.Show()
        timer.Dispose()
        Return message
    End Function

    Private Shared Function ReportText(frm As frmReporting) As String
        ' Reads the text box inside the report viewer, which is expected to be the form's first
        ' control.
        Return frm.Controls(0).Controls(0).Text
    End Function

    Private Shared Sub AssertShowsTheReport(frm As frmReporting)
        Assert.Null(Show(frm))
        Assert.Equal("Monthly sales: 1200", ReportText(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShowsTheReportAtThePathGivenWithoutSlashes()
        ' "Sales" without slashes must still reach the server as /Sales/Monthly.
        AssertShowsTheReport(New frmReporting(Servers.OpenURL, "", "", "Sales", 30, "Monthly"))
    End Sub

    <Fact>
    Public Sub SendsTheUserNameAndPasswordWhenAUserNameIsGiven()
        AssertShowsTheReport(New frmReporting(Servers.SecuredURL, "bob", "secret", "/Sales/", 30, "Monthly"))

        ' A wrong password and a password without a user name must both be refused with 401.
        For Each refused In {New frmReporting(Servers.SecuredURL, "bob", "wrong", "Sales", 30, "Monthly"),
                             New frmReporting(Servers.SecuredURL, "", "secret", "Sales", 30, "Monthly")}
            Assert.Contains("401", Show(refused))
            ' The failed request throws before any text is set, so the viewer stays empty.
            Assert.Equal("", ReportText(refused))
            refused.Close()
        Next
    End Sub

    <Fact>
    Public Sub FailuresReachTheUserAndTheWindowStaysOpen()
        ' A missing report gives 404, and a malformed server URL gives a message containing "URI".
        For Each failure In {New KeyValuePair(Of String, frmReporting)("404", New frmReporting(Servers.OpenURL, "", "", "Sales", 30, "Yearly")),
                             New KeyValuePair(Of String, frmReporting)("URI", New frmReporting("not a url", "", "", "Sales", 30, "Monthly"))}
            Assert.Contains(failure.Key, Show(failure.Value))
            Assert.True(failure.Value.Visible)
            failure.Value.Close()
        Next
    End Sub

    <Fact>
    Public Sub ReopensWhereItWasClosed()
        Dim frm As New frmReporting(Servers.OpenURL, "", "", "Sales", 30, "Monthly")
        Show(frm)
        ' After this form closes, a new frmReporting is expected to open at these bounds. Position
        ' is saved per form name, so the two instances share it.
        frm.Bounds = New Rectangle(123, 87, 512, 384)
        frm.Close()

        Dim reopened As New frmReporting(Servers.OpenURL, "", "", "Sales", 30, "Monthly")
        Show(reopened)
        Assert.Equal(New Rectangle(123, 87, 512, 384), reopened.Bounds)
        reopened.Close()
    End Sub

End Class
