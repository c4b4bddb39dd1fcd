' Stand-in for the usage-log server that UsageLog posts to: takes the POST to /client/log.php on
' port 8089 (reached at 127.0.0.1), decodes its text field, and appends it to a log file and the console.
' Usage: mono UsageLogReceiver.exe [port] [log file]   (defaults: 8089, usagelog.txt)
' UsageLog reaches it through the HTTP proxy setting: http_proxy=http://127.0.0.1:8089
Module Receiver

    Sub Main(ByVal Args() As String)
        Dim Port As String = If(Args.Length > 0, Args(0), "8089")
        Dim LogFile As String = If(Args.Length > 1, Args(1), "usagelog.txt")
        Dim Listener As New System.Net.HttpListener
        Listener.Prefixes.Add("http://*:" & Port & "/")
        Listener.Start()
        Console.WriteLine("Usage-log receiver on port " & Port & ", writing to " & LogFile)
        Do
            Dim Context As System.Net.HttpListenerContext = Listener.GetContext()
            If Context.Request.HttpMethod = "POST" AndAlso Context.Request.Url.AbsolutePath = "/client/log.php" Then
                Dim Body As String = New System.IO.StreamReader(Context.Request.InputStream).ReadToEnd()
                Dim Text As String = System.Web.HttpUtility.ParseQueryString(Body)("text")
                System.IO.File.AppendAllText(LogFile, Text & Environment.NewLine)
                Console.WriteLine(Text)
            Else
                Context.Response.StatusCode = 404
            End If
            Context.Response.Close()
        Loop
    End Sub

End Module
