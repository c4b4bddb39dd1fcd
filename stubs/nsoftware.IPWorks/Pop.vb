' Stand-in for the commercial nsoftware.IPWorks Pop component (POP3 through MailKit).
Imports System.ComponentModel

Public Class Pop
    Inherits MailComponent

    Private ReadOnly Pop3 As New MailKit.Net.Pop3.Pop3Client

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

    Protected Overrides ReadOnly Property Client As MailKit.MailService
        Get
            Return Pop3
        End Get
    End Property

    Protected Overrides Function Failure(ByVal Cause As Exception) As Exception
        Return New IPWorksPopException(Cause.Message, Cause)
    End Function

    ''' <summary>The number of messages in the maildrop, known once logged in.</summary>
    Public ReadOnly Property MessageCount As Integer
        Get
            Return Pop3.Count
        End Get
    End Property

End Class
