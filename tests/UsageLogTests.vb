''' <summary>
''' Checks that UsageLog.Send posts its line through the proxy setting to the receiver. A fresh temp
''' folder holds dalnonex.txt, and the current directory is switched to it only for the call. The
''' test then polls the receiver's usagelog.txt in Hosts.Folder, up to 50 times 100 ms, until the
''' expected line appears.
''' </summary>
Public Class UsageLogTests

    ''' <summary>
    ''' Posts through the HTTP proxy setting to the usage-log receiver that tests/hosts/start.sh runs.
    ''' </summary>
    <Fact>
    Public Sub SendPostsTheUsageLineToTheReceiver()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Dim Key As String = Guid.NewGuid().ToString("N")
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "dalnonex.txt"), {"Jane Smith", "Example Ltd", Key})
        Dim Before As String = Environment.CurrentDirectory
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:8089")
        Try
            Environment.CurrentDirectory = Folder
            dalnonex.UsageLog.Send("Tests", New Version(1, 2, 3, 4), "DOMAIN\jane")
        Finally
            Environment.CurrentDirectory = Before
        End Try

        ' Only the part of "DOMAIN\jane" after the backslash appears, and the key is a new GUID,
        ' so a matching line comes from this run.
        Dim Expected As String = "Usage of: Tests, v1.2.3.4, by:jane. Registered to:Jane Smith of Example Ltd, with key: " & Key
        Dim LogFile As String = IO.Path.Combine(Hosts.Folder, "usagelog.txt")
        For Wait As Integer = 1 To 50
            If IO.File.Exists(LogFile) AndAlso IO.File.ReadAllLines(LogFile).Contains(Expected) Then Return
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(Expected, If(IO.File.Exists(LogFile), IO.File.ReadAllText(LogFile), ""))
    End Sub

End Class
