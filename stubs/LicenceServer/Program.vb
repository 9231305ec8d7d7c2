' Stand-in for the users' server (get_licence.php, add_user.php), which can't be had. It always
' refuses: no licence email is sent (get_licence.php answers 0) and no user is created
' (add_user.php answers -1). It listens on this machine only: LicenceServer.exe [port], 8080 by default.
Imports System.Net

Module Program

    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "8080")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Licence server stand-in on http://127.0.0.1:" & port & "/sow_users/ (always refuses)")
        Do
            Dim context = listener.GetContext()
            Dim answer = If(context.Request.Url.AbsolutePath.EndsWith("/add_user.php"), "-1", "0")
            Dim body = Text.Encoding.UTF8.GetBytes(answer)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
