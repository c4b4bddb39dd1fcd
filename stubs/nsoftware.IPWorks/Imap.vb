' Stand-in for the commercial nsoftware.IPWorks Imap component (IMAP through MailKit).
Imports System.ComponentModel

Public Class Imap
    Inherits MailComponent

    Private ReadOnly Imap4 As New MailKit.Net.Imap.ImapClient
    Private Examined As MailKit.IMailFolder

    Public Property Mailbox As String = "INBOX"

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

    Protected Overrides ReadOnly Property Client As MailKit.MailService
        Get
            Return Imap4
        End Get
    End Property

    Protected Overrides Function Failure(ByVal Cause As Exception) As Exception
        Return New IPWorksImapException(Cause.Message, Cause)
    End Function

    ''' <summary>Opens Mailbox read-only.</summary>
    Public Sub ExamineMailbox()
        Run(Sub()
                Examined = Imap4.GetFolder(Mailbox)
                Examined.Open(MailKit.FolderAccess.ReadOnly)
            End Sub)
    End Sub

    ''' <summary>The number of messages in the mailbox that ExamineMailbox opened.</summary>
    Public ReadOnly Property MessageCount As Integer
        Get
            Return Examined.Count
        End Get
    End Property

End Class
