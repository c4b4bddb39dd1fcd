' Runs one-shot mail server checks over POP3, SMTP (plain or with login) and IMAP, each returning
' a text log of its steps instead of raising IPWorks connection or send errors. Each test builds a
' fresh IPWorks component, sets server and credentials, tries to connect, and does further work
' only when Connected is true afterwards. CopyAddress turns a bare user name into an address by
' appending the server, using IsIP and GetDotCount to decide whether to drop the server's first
' label. SaveLogToFile lets the user store such a log as a text file.
Imports nsoftware.IPWorks
Public Class PoptesterFuncs

    ''' <summary>
    ''' Only a POP exception from Connect is caught; the log then holds the failure, and the
    ''' Connected check skips the count, so a good run logs e.g. "Connecting to mail.example.com."
    ''' and then "Connection sucessful 3 messages on the server."
    ''' </summary>
    Public Shared Function Pop3Test(ByVal Server As String, ByVal Port As String,
                                    ByVal User As String, ByVal Password As String)
        Dim nPop As New nsoftware.IPWorks.Pop
        Dim sb As String = ""
        nPop.MailServer = Server
        nPop.MailPort = Port
        nPop.User = User
        nPop.Password = Password
        Try
            sb += "Connecting to " & Server & "." & vbNewLine
            nPop.Connect()
        Catch ex As IPWorksPopException
            sb += "Connection failed: " & ex.Message & vbNewLine
        End Try
        ' Connected is read even after a failed Connect, which is what separates the success path
        ' from the failure path.
        If nPop.Connected = True Then
            sb += "Connection sucessful " & nPop.MessageCount & " messages on the server."
            nPop.Disconnect()
        End If
        Return sb
    End Function
    Public Shared Function SMTPTest(ByVal Server As String, ByVal Port As String, ByVal MessageTo As String)
        Dim nSmtp As New nsoftware.IPWorks.Smtp
        Dim sb As String = ""
        nSmtp.MailServer = Server
        nSmtp.MailPort = Port
        nSmtp.SendTo = MessageTo
        ' The body is the FromMessage setting followed directly by the current date and time, a
        ' blank line, then the Copywrite setting.
        nSmtp.MessageText = My.Settings.FromMessage & DateTime.Now & Environment.NewLine & Environment.NewLine & My.Settings.Copywrite
        nSmtp.Subject = My.Settings.FromSubject
        nSmtp.From = My.Settings.FromAddress
        Try
            sb += "Connecting to " & Server & "." & vbNewLine
            nSmtp.Connect()
        Catch ex As IPWorksSmtpException
            sb += "Connection failed: " & ex.Message & vbNewLine
        End Try
        If nSmtp.Connected = True Then
            Try
                sb += "Sending message." & vbNewLine
                ' Disconnect runs before the success line is added, so an error in Send or
                ' Disconnect goes to the catch and no success is logged.
                nSmtp.Send()
                nSmtp.Disconnect()
                sb += "Sending message successful." & vbNewLine
            Catch ex As IPWorksSmtpException
                sb += "Send message failed: " & ex.Message & vbNewLine
            End Try
        End If
        ' Runs whether or not the connection or send succeeded, so the component is released on
        ' every path that reaches here.
        nSmtp.Dispose()
        Return sb
    End Function
    ''' <summary>
    ''' Same steps as SMTPTest, except User and Password are set before connecting so the server can
    ''' require a login.
    ''' </summary>
    Public Shared Function authSMTPTest(ByVal Server As String, ByVal Port As String, ByVal user As String, password As String, ByVal MessageTo As String)
        Dim nSmtp As New nsoftware.IPWorks.Smtp
        Dim sb As String = ""
        nSmtp.MailServer = Server
        nSmtp.MailPort = Port
        nSmtp.User = user
        nSmtp.Password = password
        nSmtp.SendTo = MessageTo
        nSmtp.MessageText = My.Settings.FromMessage & DateTime.Now & Environment.NewLine & Environment.NewLine & My.Settings.Copywrite
        nSmtp.Subject = My.Settings.FromSubject
        nSmtp.From = My.Settings.FromAddress
        Try
            sb += "Connecting to " & Server & "." & vbNewLine
            nSmtp.Connect()
        Catch ex As IPWorksSmtpException
            sb += "Connection failed: " & ex.Message & vbNewLine
        End Try
        If nSmtp.Connected = True Then
            Try
                sb += "Sending message." & vbNewLine
                nSmtp.Send()
                nSmtp.Disconnect()
                sb += "Sending message successful." & vbNewLine
            Catch ex As IPWorksSmtpException
                sb += "Send message failed: " & ex.Message & vbNewLine
            End Try
        End If
        nSmtp.Dispose()
        Return sb
    End Function
    Public Shared Function IMAPTest(ByVal Server As String, ByVal Port As Integer,
                                    ByVal User As String, ByVal Password As String)
        Dim nImap As New nsoftware.IPWorks.Imap
        Dim sb As String = ""
        nImap.MailServer = Server
        nImap.MailPort = Port
        ' The mailbox must be chosen before connecting, because ExamineMailbox below opens this
        ' one and MessageCount then reports INBOX only.
        nImap.Mailbox = "INBOX"

        nImap.User = User
        nImap.Password = Password
        Try
            sb += "Connecting to " & Server & "." & vbNewLine
            nImap.Connect()
        Catch ex As IPWorksImapException
            sb += "Connection failed: " & ex.Message & vbNewLine
        End Try
        If nImap.Connected = True Then
            nImap.ExamineMailbox()
            sb += "Connection sucessful " & nImap.MessageCount & " messages on the server."
            nImap.Disconnect()
        End If
        Return sb

    End Function
    ''' <summary>
    ''' Index 0 is never checked, and every later character must be a digit or a dot, so text
    ''' shorter than two characters counts as an IP address.
    ''' </summary>
    Public Shared Function IsIP(ByVal Text As String) As Boolean
        Dim strPart As String
        Dim bResult As Boolean = True
        Dim intCount As Integer = 1

        Do While intCount < Text.Length
            strPart = Text.Substring(intCount, 1)

            If Not IsNumeric(strPart) Then
                If Not strPart = "." Then
                    bResult = False
                End If
            End If

            intCount += 1
        Loop

        Return bResult

    End Function
    ''' <summary>
    ''' Each pass drops everything up to the first dot and counts one, while a dot was found and four
    ''' or more characters remain. For example, "mail.example.com" goes to "example.com" and then
    ''' "com", which returns 2.
    ''' </summary>
    Public Shared Function GetDotCount(ByVal Server As String) As Integer
        Dim Text As String = Server
        Dim nPos As Integer
        Dim nCount As Integer = 0
        Dim nLoopCount As Integer = 0
        Do
            ' IndexOf gives -1 when no dot is left, so nPos becomes 0, Substring(0) keeps the text
            ' whole and the loop ends; "localhost" still returns 1.
            nPos = Text.IndexOf(".") + 1
            Text = Text.Substring(nPos)
            nCount += 1
            nLoopCount += 1
        Loop While Text.Length >= 4 And nPos > 0 And Not nLoopCount = 100

        ' Only a name with about a hundred dots or more ends here.
        If nLoopCount = 100 Then
            Throw New Exception("Unrecognisable domain name")
        End If

        Return nCount

    End Function
    Public Shared Sub CopyAddress(ByRef CopyAddress As String, ByRef CopyServer As String, ByRef CopyTo As String)

        ' Text already holding "@" is taken as a full address and copied unchanged.
        If CopyAddress.Contains("@") Then
            CopyTo = CopyAddress
        Else

            Select Case IsIP(CopyServer)
                Case True
                    CopyTo = CopyAddress & "@" & CopyServer
                Case False
                    Dim strServer As String = CopyServer
                    Dim intCount As Integer = GetDotCount(CopyServer)

                    Select Case intCount

                        Case 1

                            CopyTo = CopyAddress & "@" & CopyServer
                        Case 2

                            ' The server's first two labels are dropped to look at what is left,
                            ' e.g. "mail.example.com" leaves "com".
                            Dim nPos As Integer = strServer.IndexOf(".") + 1
                            strServer = strServer.Substring(nPos)
                            nPos = strServer.IndexOf(".") + 1
                            strServer = strServer.Substring(nPos)

                            If strServer.Length = 2 Then

                                CopyTo = CopyAddress & "@" & CopyServer

                            ElseIf strServer.Length = 3 Then
                                nPos = CopyServer.IndexOf(".") + 1
                                CopyTo = CopyAddress & "@" & CopyServer.Substring(nPos)

                            ElseIf strServer.Length = 4 Then

                                ' Reached for a name like "x.abcd", where the second IndexOf finds
                                ' no dot and the four characters stay.
                                CopyTo = CopyAddress & "@" & CopyServer

                            End If

                        Case 3

                            Dim nPos As Integer = CopyServer.IndexOf(".") + 1
                            CopyTo = CopyAddress & "@" & CopyServer.Substring(nPos)

                        Case Else

                            ' Reached for counts of four or more, which keep the full server name.
                            CopyTo = CopyAddress & "@" & CopyServer

                    End Select


            End Select

        End If



    End Sub

    ''' <summary>
    ''' Asks for a file name and writes the log there as plain text. Cancel writes nothing.
    ''' </summary>
    Public Shared Sub SaveLogToFile(ByVal Text As String)
        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        SaveDialog.FileName = "log.txt"
        If SaveDialog.ShowDialog = DialogResult.OK Then
            ' WriteAllText replaces any existing file at that path with the log text.
            System.IO.File.WriteAllText(SaveDialog.FileName, Text)
        End If
    End Sub

End Class
