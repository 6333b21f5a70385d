' Plays the part of the WRDB program that calls this library, and no more: it edits the report server
' settings in frmConfig and, on OK, opens frmReporting for each report in turn.
' Example.exe <report server URL>
Module Program

    Sub Main(args As String())
        Dim dictReports As New Dictionary(Of String, String) From {{"Monthly sales", "Monthly"}}
        Dim config As New frmConfig(args(0), "", "", "Sales", 30, dictReports)
        If config.ShowDialog() <> DialogResult.OK Then Exit Sub

        Console.WriteLine("Server URL: " & config.ServerURL)
        Console.WriteLine("User name: " & config.UserName)
        Console.WriteLine("Report path: " & config.ReportPath)
        Console.WriteLine("Timeout: " & config.Timeout)
        For Each report In dictReports
            Console.WriteLine("Report: " & report.Key & " = " & report.Value)
        Next
        For Each report In dictReports
            Application.Run(New frmReporting(config.ServerURL, config.UserName, config.Password, config.ReportPath, config.Timeout, report.Value))
        Next
    End Sub

End Module
