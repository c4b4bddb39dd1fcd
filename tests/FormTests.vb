''' <summary>
''' The PopTester window and its dialogs, driven through their own controls as a user would.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' The Exit menu item has to store the log, because the second window's box shows the same text
    ''' only after loading it; TrimEnd allows for trailing line breaks in the loaded text.
    ''' </summary>
    <Fact>
    Public Sub TheLogSavedAtExitIsLoadedAtTheNextStart()
        Dim First As New PopTester.PopTester
        First.Show()
        First.TxtRsl.Text = "Connection sucessful 3 messages on the server."
        First.ExitToolStripMenuItem.PerformClick()

        Dim Second As New PopTester.PopTester
        Second.Show()
        Assert.Equal("Connection sucessful 3 messages on the server.", Second.TxtRsl.Text.TrimEnd())
        Second.Close()
    End Sub

    ''' <summary>
    ''' Only the POP3 server and user are filled in, yet the IMAP click also logs "Connecting to
    ''' 127.0.0.1.", so both buttons read the same server box. The third line is only checked to
    ''' start with "Connection failed: ", because nothing is expected to answer on the default ports
    ''' 110 and 143.
    ''' </summary>
    <Fact>
    Public Sub TestPop3AndIMAPFillABlankPortAndLogIt()
        Dim Window As New PopTester.PopTester
        Window.Show()
        Window.TxtRsl.Clear()
        Window.TxtPopServer.Text = "127.0.0.1"
        Window.TxtPopPort.Text = ""
        Window.TxtPopUser.Text = "test"
        Window.BtnPop3Connect.PerformClick()

        Assert.Equal("110", Window.TxtPopPort.Text)
        Assert.Equal("** POP3 port blank - setting to default of port 110", Window.TxtRsl.Lines(0))
        Assert.Equal("Connecting to 127.0.0.1.", Window.TxtRsl.Lines(1))
        Assert.StartsWith("Connection failed: ", Window.TxtRsl.Lines(2))

        ' The log is cleared again so that Lines(0) is the IMAP default-port message and not a
        ' POP3 line left from above.
        Window.TxtRsl.Clear()
        Window.TxtIMAPPort.Text = ""
        Window.BtnIMAPConnect.PerformClick()
        Assert.Equal("143", Window.TxtIMAPPort.Text)
        Assert.Equal("** IMAP port blank - setting to default of port 143", Window.TxtRsl.Lines(0))
        Assert.Equal("Connecting to 127.0.0.1.", Window.TxtRsl.Lines(1))
        Assert.StartsWith("Connection failed: ", Window.TxtRsl.Lines(2))
        Window.Close()
    End Sub

    ''' <summary>
    ''' The server, user and To address are filled first, so that each button gets as far as reading
    ''' its port before failing on "abc".
    ''' </summary>
    <Fact>
    Public Sub APortThatIsNoNumberShowsAnErrorBox()
        Dim Window As New PopTester.PopTester
        Window.Show()
        Window.TxtRsl.Clear()
        Window.TxtPopServer.Text = "127.0.0.1"
        Window.TxtPopUser.Text = "test"
        Window.TxtSmtpServer.Text = "127.0.0.1"
        Window.TxtSmtpAddress.Text = "jane@example.test"
        For Each Test In {(Window.TxtPopPort, Window.BtnPop3Connect), (Window.TxtIMAPPort, Window.BtnIMAPConnect),
                          (Window.TxtSmtpPort, Window.BtnSMTPSend)}
            ' PerformClick does nothing for a button that cannot be selected, so the tab page that
            ' holds the button is shown before it is clicked.
            Window.TabControl1.SelectedTab = Test.Item2.Parent
            Test.Item1.Text = "abc"
            Assert.Equal("Error!", ErrorBoxShownBy(Test.Item2))
            ' The wait cursor must be back to Arrow after the error box, or the window would stay
            ' busy-looking.
            Assert.Equal(Cursors.Arrow, Window.Cursor)
        Next
        ' An empty log shows that no button wrote a "Connecting to" line before its port check
        ' failed.
        Assert.Equal("", Window.TxtRsl.Text)
        Window.Close()
    End Sub

    ''' <summary>Clicks Button, closes the message box that it shows and returns the box's title.</summary>
    Private Shared Function ErrorBoxShownBy(ByVal Button As Button) As String
        ' The Click handler blocks inside the message box, so the box has to be found and closed
        ' from a timer; Title stays Nothing if no modal form appears.
        Dim Title As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, and the modal box's own message loop keeps
        ' it ticking every 100 ms while PerformClick has not returned.
        Dim Closer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms
                                        If Box.Modal Then
                                            Title = Box.Text
                                            Box.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Button.PerformClick()
        ' The timer is stopped once the click returns, so that it cannot close a later dialog.
        Closer.Stop()
        Return Title
    End Function

    <Fact>
    Public Sub GenerateAddressFillsTheToBox()
        Dim Window As New PopTester.PopTester
        Window.Show()
        ' The Generate button sits on TabPage2, which must be shown for PerformClick to take
        ' effect.
        Window.TabControl1.SelectedTab = Window.TabPage2
        Window.TxtPopUser.Text = "jane"
        Window.TxtPopServer.Text = "mail.example.com"
        Window.GenerateFromPopDetailsBtn.PerformClick()
        ' This gives the same result as the CopyAddress case for jane and mail.example.com.
        Assert.Equal("jane@example.com", Window.TxtSmtpAddress.Text)
        Window.Close()
    End Sub

    <Fact>
    Public Sub TestSMTPWithMXLookupSendsToTheMailServerOfTheDomain()
        Dim Window As New PopTester.PopTester
        Window.Show()
        Window.TxtRsl.Clear()
        Window.TabControl1.SelectedTab = Window.TabPage3
        Window.ChkCustomDNS.Checked = True
        Window.TxtDNSServer.Text = "127.0.0.1"
        Window.TabControl1.SelectedTab = Window.TabPage2
        Window.ChkDirectMX.Checked = True
        Try
            ' Direct MX makes the SMTP server box read-only, because the server comes from the MX
            ' lookup instead.
            Assert.True(Window.TxtSmtpServer.ReadOnly)
            ' A new GUID in each address lets Hosts.Received pick out this run's message from
            ' files left by earlier runs.
            Dim ToAddress As String = "mx-" & Guid.NewGuid().ToString("N") & "@example.test"
            Window.TxtSmtpAddress.Text = ToAddress
            Window.BtnSMTPSend.PerformClick()
            Assert.Contains("Connecting to localhost.", Window.TxtRsl.Text)
            Assert.NotNull(Hosts.Received(25, ToAddress))

            ' The DNS host knows no MX record for localhost, so the domain itself is used.
            Window.TxtRsl.Clear()
            Dim NoMXAddress As String = "nomx-" & Guid.NewGuid().ToString("N") & "@localhost"
            Window.TxtSmtpAddress.Text = NoMXAddress
            Window.BtnSMTPSend.PerformClick()
            ' When no MX record is found, the window logs the fallback and connects to the domain
            ' itself, here localhost.
            Assert.Equal({"Failed to find an MX record for the address provided.",
                          "Attempting to use the A record for the domain. ",
                          "Connecting to localhost."}, Window.TxtRsl.Lines.Take(3))
            Assert.NotNull(Hosts.Received(25, NoMXAddress))

            ' A DNS server address that is mistyped fails the lookup, so the domain is used too.
            Window.TxtRsl.Clear()
            Window.TxtDNSServer.Text = "999.0.0.1"
            Window.BtnSMTPSend.PerformClick()
            Assert.Equal({"Failed to find an MX record for the address provided.",
                          "Attempting to use the A record for the domain. ",
                          "Connecting to localhost."}, Window.TxtRsl.Lines.Take(3))
        Finally
            ' The finally block clears both boxes even when an assertion fails.
            Window.ChkDirectMX.Checked = False
            Window.ChkCustomDNS.Checked = False
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOKKeepsTheEditsAndCancelDropsThem()
        Assert.Equal(DialogResult.OK, EditOptions("tester@example.test", "Edited subject", "Edited text ", "OK"))
        Assert.Equal("tester@example.test", PopTester.My.Settings.FromAddress)
        Assert.Equal("Edited subject", PopTester.My.Settings.FromSubject)
        Assert.Equal("Edited text ", PopTester.My.Settings.FromMessage)

        ' Options has no handler for Cancel_Button, so the Cancel result means the dialog closed
        ' without writing My.Settings. All three settings therefore still hold the OK edits.
        Assert.Equal(DialogResult.Cancel, EditOptions("dropped@example.test", "Dropped", "Dropped", "Cancel"))
        Assert.Equal("tester@example.test", PopTester.My.Settings.FromAddress)
        Assert.Equal("Edited subject", PopTester.My.Settings.FromSubject)
        Assert.Equal("Edited text ", PopTester.My.Settings.FromMessage)
    End Sub

    Private Shared Function EditOptions(ByVal From As String, ByVal Subject As String, ByVal Message As String,
                                        ByVal Button As String) As DialogResult
        Dim Dialog As New PopTester.Options
        ' ShowDialog does not return until the dialog closes, so the fields are filled and the
        ' button is clicked from the Shown event, inside the dialog's own loop.
        AddHandler Dialog.Shown, Sub()
                                     Dialog.TxtFromAddress.Text = From
                                     Dialog.TxtFromSubject.Text = Subject
                                     Dialog.TxtFromMessage.Text = Message
                                     If Button = "OK" Then Dialog.OK_Button.PerformClick() Else Dialog.Cancel_Button.PerformClick()
                                 End Sub
        Return Dialog.ShowDialog()
    End Function

    ''' <summary>
    ''' A second MySettings instance sees the saved CustomDNSServer, while FromAddress and
    ''' FromSubject still have the defaults that were never changed.
    ''' </summary>
    <Fact>
    Public Sub SavedSettingsComeBackWithTheDefaultsLeftAsTheyWere()
        Dim First As New PopTester.My.MySettings
        Assert.Equal("poptester@localhost", First.FromAddress)
        First.CustomDNSServer = "127.0.0.1"
        First.Save()

        Dim Second As New PopTester.My.MySettings
        Assert.Equal("127.0.0.1", Second.CustomDNSServer)
        Assert.Equal("poptester@localhost", Second.FromAddress)
        Assert.Equal("PopTester test message", Second.FromSubject)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndCopyright()
        Dim About As New PopTester.SplashScreen1
        About.Show()
        Assert.Equal("Version 1.02", About.Version.Text)
        Assert.Equal("Copyright © 2008", About.Copyright.Text)
        About.Close()
    End Sub

End Class
