''' <summary>
''' The hosts that tests/hosts/start.sh runs on 127.0.0.1, in the folder that HOSTS_DIR names.
''' </summary>
Module Hosts

    Public ReadOnly Folder As String = If(Environment.GetEnvironmentVariable("HOSTS_DIR"), "/tmp/poptester-hosts")

    ''' <summary>The stored message that was sent to Address on Port, or Nothing.</summary>
    Public Function Received(ByVal Port As Integer, ByVal Address As String) As String
        Dim MailFolder As String = IO.Path.Combine(Folder, "mail", CStr(Port))
        If Not IO.Directory.Exists(MailFolder) Then Return Nothing
        Return IO.Directory.GetFiles(MailFolder).Select(Function(F) IO.File.ReadAllText(F)).
            FirstOrDefault(Function(Text) Text.StartsWith("X-Envelope-To: " & Address & vbCrLf))
    End Function

End Module
