''' <summary>
''' Reports one use of a program to a remote HTTP endpoint. The public Send reads registration
''' details from a text file in the current directory, strips any domain prefix from the user name,
''' and passes everything to the protected Send. That Send builds one sentence, URL-encodes it as a
''' single form field and POSTs it. The time argument is passed along but never placed in the
''' message.
''' </summary>
Public Class UsageLog


    'Do not change the following lines
    Protected Const URL As String = "http://usagelog.example/client/log.php"
    Protected Const Param As String = "text"

    Public Shared Sub Send( _
            ByVal Program As String, _
            ByVal Version As Version, _
            ByVal Username As String)
        Dim RegisteredUser As String = ""
        Dim RegisteredCompany As String = ""
        Dim Key As String = ""
        Dim i As Integer = 1
        Dim Line As String = ""

        Dim sr As New System.IO.StreamReader( _
                System.Environment.CurrentDirectory & _
                "\dalnonex.txt")
        ' Lines one to three fill user, company and key in that order; missing lines leave those
        ' values empty, and reading stops after five lines.
        Do While sr.Peek > 0
            Line = sr.ReadLine
            Select Case i
                Case 1
                    RegisteredUser = Line
                Case 2
                    RegisteredCompany = Line
                Case 3
                    Key = Line
            End Select
            i += 1
            If i > 5 Then Exit Do
        Loop
        sr.Close()
        Send(Program, Version, Username.Substring(Username.IndexOf("\") + 1), RegisteredUser, RegisteredCompany, _
                                     Key, Now)
    End Sub

    Protected Shared Sub Send( _
            ByVal Program As String, _
            ByVal Version As Version, _
            ByVal UserName As String, _
            ByVal RegisteredUser As String, _
            ByVal RegisteredCompany As String, _
            ByVal Key As String, _
            ByVal Time As Date)
        Dim Data As String = "Usage of: " & _
            Program & _
            ", v" & _
            Version.ToString() & _
            ", by:" & _
            UserName & _
            ". Registered to:" & _
            RegisteredUser & _
            " of " & _
            RegisteredCompany & _
            ", with key: " & _
            Key

        Dim enc As New System.Text.ASCIIEncoding()

        Dim buff() As Byte

        ' EscapeDataString leaves only ASCII characters, so the ASCII encoding loses nothing.
        buff = enc.GetBytes(Param & "=" & Uri.EscapeDataString(Data))

        Dim r As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(URL), System.Net.HttpWebRequest)
        r.Method = "POST"
        r.ContentType = "application/x-www-form-urlencoded"
        ' The length must be set before GetRequestStream is called, because the body is then
        ' written in one piece.
        r.ContentLength = buff.Length
        Using s As System.IO.Stream = r.GetRequestStream
            Console.WriteLine(enc.GetString(buff, 0, buff.Length))
            s.Write(buff, 0, buff.Length)
        End Using
        ' Closing the response releases the connection, and a failed request surfaces here as an
        ' exception to the caller.
        r.GetResponse().Close()
    End Sub

End Class
