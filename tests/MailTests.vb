''' <summary>
''' The POP3, IMAP and SMTP tests against the hosts that tests/hosts/start.sh runs on 127.0.0.1.
''' </summary>
Public Class MailTests

    <Fact>
    Public Sub Pop3TestCountsTheMessagesAndLogsAFailedLogin()
        ' Pop3Test returns the log text. With the right password on port 1110 it reports the three
        ' messages held by the host, and with a wrong password it logs a failure.
        Assert.Equal("Connecting to 127.0.0.1." & vbNewLine & "Connection sucessful 3 messages on the server.",
                     Pop3Test("127.0.0.1", "1110", "test", "secret"))
        Assert.StartsWith("Connecting to 127.0.0.1." & vbNewLine & "Connection failed: ",
                          Pop3Test("127.0.0.1", "1110", "test", "wrong"))
    End Sub

    <Fact>
    Public Sub IMAPTestCountsTheInbox()
        ' IMAPTest takes its port as an Integer, unlike Pop3Test and SMTPTest, which take a
        ' string.
        Assert.Equal("Connecting to 127.0.0.1." & vbNewLine & "Connection sucessful 3 messages on the server.",
                     IMAPTest("127.0.0.1", 1143, "test", "secret"))
    End Sub

    <Fact>
    Public Sub SMTPTestSendsTheMessageFromTheSettings()
        Dim ToAddress As String = "smtp-" & Guid.NewGuid().ToString("N") & "@example.test"
        Dim Log As String = SMTPTest("127.0.0.1", "2525", ToAddress)

        ' Success is read from the last log line. The stored message must then carry From, Subject
        ' and the Copywrite text from My.Settings, and To must carry the new address.
        Assert.EndsWith("Sending message successful." & vbNewLine, Log)
        Dim Message As String = Hosts.Received(2525, ToAddress)
        Assert.Contains("From: " & PopTester.My.Settings.FromAddress, Message)
        Assert.Contains("To: " & ToAddress, Message)
        Assert.Contains("Subject: " & PopTester.My.Settings.FromSubject, Message)
        Assert.Contains(PopTester.My.Settings.Copywrite, Message)
    End Sub

    <Fact>
    Public Sub SMTPTestLogsAPortWhereNothingListens()
        ' Nothing listens on port 2, so the connect fails and the log ends in a failure line.
        Assert.StartsWith("Connecting to 127.0.0.1." & vbNewLine & "Connection failed: ",
                          SMTPTest("127.0.0.1", "2", "nobody@example.test"))
    End Sub

    <Fact>
    Public Sub AuthSMTPTestSendsOnlyWithTheRightLogin()
        Dim ToAddress As String = "auth-" & Guid.NewGuid().ToString("N") & "@example.test"
        ' The same address is used for both sends. The Null check shows that a refused login
        ' stored nothing, so the later NotNull can only come from the send with the right login.
        Dim Refused As String = authSMTPTest("127.0.0.1", "2525", "test", "wrong", ToAddress)
        Assert.Contains("Connection failed: ", Refused)
        Assert.DoesNotContain("Sending message", Refused)
        Assert.Null(Hosts.Received(2525, ToAddress))

        Assert.EndsWith("Sending message successful." & vbNewLine,
                        authSMTPTest("127.0.0.1", "2525", "test", "secret", ToAddress))
        Assert.NotNull(Hosts.Received(2525, ToAddress))
    End Sub

End Class
