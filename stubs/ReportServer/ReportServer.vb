' Stand-in for a SQL Server Reporting Services report server, which can't run here.
' ReportServer.exe <port> <folder> [user:password] listens at http://localhost:<port>/ReportServer/ and
' answers a URL-access request (?/Sales/Monthly&rs:Command=Render) with the file Sales/Monthly in the
' folder, or 404. Started with user:password, it asks for Basic credentials and refuses any others.
Module ReportServer

    Sub Main(args As String())
        Dim folder = args(1)
        Dim credentials = If(args.Length > 2, args(2), "")
        Dim prefix = "http://localhost:" & args(0) & "/ReportServer/"
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Listening at " & prefix)
        Do
            Dim context = listener.GetContext()
            Dim reportPath = Uri.UnescapeDataString(context.Request.Url.Query.TrimStart("?"c).Split("&"c)(0))
            Dim user = ""
            Dim header = context.Request.Headers("Authorization")
            If header IsNot Nothing AndAlso header.StartsWith("Basic ") Then
                user = Encoding.UTF8.GetString(Convert.FromBase64String(header.Substring(6)))
            End If
            Dim file = Path.Combine(folder, reportPath.TrimStart("/"c))
            With context.Response
                If credentials <> "" AndAlso user <> credentials Then
                    .StatusCode = 401
                    .AddHeader("WWW-Authenticate", "Basic realm=""ReportServer""")
                ElseIf reportPath = "" OrElse Not IO.File.Exists(file) Then
                    .StatusCode = 404
                Else
                    Dim report = IO.File.ReadAllBytes(file)
                    .ContentType = "text/plain; charset=utf-8"
                    .OutputStream.Write(report, 0, report.Length)
                End If
                Console.WriteLine(reportPath & " " & user.Split(":"c)(0) & " " & .StatusCode)
                .Close()
            End With
        Loop
    End Sub

End Module
