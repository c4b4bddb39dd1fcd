''' <summary>
''' Edits the settings that the SMTP test message is built from. OK stores them; Cancel leaves
''' them as they were.
''' </summary>
Public Class Options

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtFromAddress.Text = My.Settings.FromAddress
        TxtFromSubject.Text = My.Settings.FromSubject
        TxtFromMessage.Text = My.Settings.FromMessage
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.FromAddress = TxtFromAddress.Text
        My.Settings.FromSubject = TxtFromSubject.Text
        My.Settings.FromMessage = TxtFromMessage.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
