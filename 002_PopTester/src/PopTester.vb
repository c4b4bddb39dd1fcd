' Windows Forms front end for testing mail connections. Each test button checks the form's fields,
' calls the matching POP3, IMAP or SMTP test routine and appends the text it returns to the TxtRsl
' log box. The shared RslText field collects the notes and results for one click, so each handler
' must reset it before appending anything. SMTP can skip the typed server and instead resolve the
' recipient's MX host through the IPWorks Mx component, and the DirectMX checkbox also locks the
' server and port boxes. The log is saved to the user's local app data folder on close and loaded
' back on the next start.
Option Explicit On
Option Infer Off

Imports System.IO
Imports nsoftware.IPWorks


Public Class PopTester

    ''' <summary>
    ''' Result text for the current test. Each test handler clears it first.
    ''' </summary>
    Dim RslText As String

    ''' <summary>
    ''' Checks run in order: server, then port, then user. Each failure shows a message, focuses the
    ''' box at fault and restores the cursor before exiting, because the wait cursor was set first.
    ''' A blank port is filled in rather than rejected, so for an empty box the log gets the
    ''' default-port note followed by the test output.
    ''' </summary>
    Private Sub BtnPop3Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPop3Connect.Click
        Cursor = Cursors.WaitCursor
        RslText = ""

        'simple checks
        If TxtPopServer.Text.Length < 1 Then
            MessageBox.Show("No pop3 server", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPopServer.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        If TxtPopPort.Text.Length < 1 Then
            TxtPopPort.Text = "110"
            RslText = RslText & "** POP3 port blank - setting to default of port 110" & Environment.NewLine
        End If

        If Not IsNumeric(TxtPopPort.Text) Then
            MessageBox.Show("Invalid POP3 port", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPopPort.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        If TxtPopUser.Text.Length < 1 Then
            MessageBox.Show("No Username", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPopUser.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The password may be empty, since only server, port and user are required. Pop3Test's
        ' returned text is appended after any port note already in RslText.
        RslText = RslText & Pop3Test(TxtPopServer.Text, TxtPopPort.Text, TxtPopUser.Text, TxtPopPasswd.Text)

        ' Two blank lines separate runs in the log, and ScrollToCaret keeps the newest result in
        ' view.
        TxtRsl.AppendText(RslText & Environment.NewLine & Environment.NewLine)
        TxtRsl.ScrollToCaret()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Unlike the POP3 and IMAP handlers, this one checks no blank fields. Only the port is tested,
    ''' and only after the MX step may have replaced it.
    ''' </summary>
    Private Sub BtnSMTPSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSMTPSend.Click
        Cursor = Cursors.WaitCursor
        RslText = ""

        Dim server As String
        Dim port As String
        Dim toaddress As String

        server = TxtSmtpServer.Text
        port = TxtSmtpPort.Text
        toaddress = TxtSmtpAddress.Text

        ' DirectMX is bound to ChkDirectMX with OnPropertyChanged, so it follows the box at click
        ' time and replaces the server and port typed on the SMTP tab.
        If My.Settings.DirectMX Then
            ' A new resolver is created on each click, so changes to the custom DNS settings take
            ' effect on the next send.
            Dim MxResolver As New nsoftware.IPWorks.Mx
            If My.Settings.CustomDNS Then MxResolver.DNSServer = My.Settings.CustomDNSServer
            Try
                MxResolver.Resolve(toaddress)
            Catch ex As IPWorksMxException
                ' A failed lookup leaves MailServer empty, so the A record is tried below.
            End Try
            server = MxResolver.MailServer
            port = 25
            ' A server name shorter than three characters counts as no result. The fallback takes
            ' the text after the first @ in the address box: for an @ at index 4, Substring(5)
            ' keeps everything after it.
            If server.Length < 3 Then
                RslText = "Failed to find an MX record for the address provided." & vbCrLf
                RslText = RslText & "Attempting to use the A record for the domain. " & vbCrLf
                server = TxtSmtpAddress.Text.Substring(TxtSmtpAddress.Text.IndexOf("@") + 1)
            End If
        End If

        ' With DirectMX on, the port was set to 25 above, so this check can only reject a typed
        ' port.
        If Not IsNumeric(port) Then
            MessageBox.Show("Invalid SMTP port", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtSmtpPort.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The authenticated test also gets the SMTP username and password boxes. In both branches
        ' the recipient address is passed through.
        If SMTPAuth.Checked Then
            RslText = RslText & authSMTPTest(server, port, TxtSMTPUser.Text, TxtSMTPPassword.Text, toaddress)
        Else
            RslText = RslText & SMTPTest(server, port, toaddress)
        End If

        TxtRsl.AppendText(RslText & Environment.NewLine & Environment.NewLine)
        TxtRsl.ScrollToCaret()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim About As New SplashScreen1
        About.ShowDialog()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim Options As New Options

        If Options.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Private Sub PopTester_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The log is saved as plain text, so any formatting in the box is dropped. The Load
        ' handler reads this same path back.
        TxtRsl.SaveFile(Application.LocalUserAppDataPath & "\log.txt", RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub PopTester_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' HelpProvider1.HelpNamespace was read from this setting in InitializeComponent, which runs
        ' before Load, so it takes the new path here.
        My.Settings.HelpLocation = Environment.CurrentDirectory & "\poptester help.chm"
        HelpProvider1.HelpNamespace = My.Settings.HelpLocation
        ' Loading replaces whatever the box holds, so results from earlier sessions appear above
        ' new ones. On first run no file exists and the box starts empty.
        If File.Exists(Application.LocalUserAppDataPath & "\log.txt") Then _
            TxtRsl.LoadFile(Application.LocalUserAppDataPath & "\log.txt", RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub ClearLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogToolStripMenuItem.Click
        TxtRsl.Clear()
    End Sub

    Private Sub CopyLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLogToolStripMenuItem.Click
        ' Copy only copies the current selection, so everything is selected first. Deselecting
        ' afterwards leaves the box as it was.
        TxtRsl.SelectAll()
        TxtRsl.Copy()
        TxtRsl.DeselectAll()
    End Sub

    Private Sub SaveLogToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLogToFileToolStripMenuItem.Click
        SaveLogToFile(TxtRsl.Text)
    End Sub

    Private Sub GenerateFromPopDetailsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateFromPopDetailsBtn.Click
        Call CopyAddress(TxtPopUser.Text, TxtPopServer.Text, TxtSmtpAddress.Text)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    ''' <summary>
    ''' IMAP reuses the POP3 tab's server, username and password boxes and has only its own port
    ''' box. That is why the error messages and focus go to the POP fields.
    ''' </summary>
    Private Sub BtnIMAPConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIMAPConnect.Click
        Cursor = Cursors.WaitCursor
        RslText = ""

        'simple checks
        If TxtPopServer.Text.Length < 1 Then
            MessageBox.Show("No IMAP server", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPopServer.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        If TxtIMAPPort.Text.Length < 1 Then
            TxtIMAPPort.Text = "143"
            RslText = RslText & "** IMAP port blank - setting to default of port 143" & Environment.NewLine
        End If

        If Not IsNumeric(TxtIMAPPort.Text) Then
            MessageBox.Show("Invalid IMAP port", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtIMAPPort.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        If TxtPopUser.Text.Length < 1 Then
            MessageBox.Show("No Username", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPopUser.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' Only the IMAP port is converted with CInt here. POP3 and SMTP pass the port as text.
        RslText = RslText & IMAPTest(TxtPopServer.Text, CInt(TxtIMAPPort.Text), TxtPopUser.Text, TxtPopPasswd.Text)

        TxtRsl.AppendText(RslText & Environment.NewLine & Environment.NewLine)
        TxtRsl.ScrollToCaret()

        Cursor = Cursors.Arrow
    End Sub

    Private Sub ChkDirectMX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDirectMX.CheckedChanged
        ' The boxes are made read-only rather than disabled, so the typed values stay visible
        ' while the send handler ignores them.
        If ChkDirectMX.Checked = True Then
            TxtSmtpServer.ReadOnly = True
            TxtSmtpPort.ReadOnly = True
        Else
            TxtSmtpServer.ReadOnly = False
            TxtSmtpPort.ReadOnly = False
        End If

    End Sub

End Class
