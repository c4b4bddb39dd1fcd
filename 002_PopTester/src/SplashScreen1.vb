''' <summary>
''' Splash form. A click on the background panel closes it.
''' </summary>
Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' The designer text of Version is the format pattern, so it must keep both placeholders. For
    ''' example, version 2.3 shows as "Version 2.03".
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set up the dialog text at runtime according to the application's assembly information.

        'Format of the version information displayed is "Version {Major}.{Minor:00}".
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        'Copyright info
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub MainLayoutPanel_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainLayoutPanel.MouseClick
        Close()
    End Sub


    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub

End Class
