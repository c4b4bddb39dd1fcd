' Stand-in for the commercial nsoftware.IPWorks Smtp component (SMTP through MailKit).
Imports System.ComponentModel

Public Class Smtp
    Inherits MailComponent

    Private ReadOnly SmtpClient As New MailKit.Net.Smtp.SmtpClient

    Public Property SendTo As String
    Public Property From As String
    Public Property Subject As String
    Public Property MessageText As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

    Protected Overrides ReadOnly Property Client As MailKit.MailService
        Get
            Return SmtpClient
        End Get
    End Property

    Protected Overrides Function Failure(ByVal Cause As Exception) As Exception
        Return New IPWorksSmtpException(Cause.Message, Cause)
    End Function

    ''' <summary>Sends one plain text message From -> SendTo over the open connection.</summary>
    Public Sub Send()
        Run(Sub()
                Dim Message As New MimeKit.MimeMessage()
                Message.From.Add(MimeKit.MailboxAddress.Parse(From))
                Message.To.AddRange(MimeKit.InternetAddressList.Parse(SendTo))
                Message.Subject = Subject
                Message.Body = New MimeKit.TextPart("plain") With {.Text = MessageText}
                SmtpClient.Send(Message)
            End Sub)
    End Sub

End Class
