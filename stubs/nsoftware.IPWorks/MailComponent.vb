' Stand-in for the commercial nsoftware.IPWorks mail components: the members that PopTester calls,
' with the protocol work handed to MailKit. Plain connections, no TLS.
Imports System.ComponentModel

''' <summary>
''' What Pop, Imap and Smtp share: the server, the login, and Connect, which logs in when User is
''' set. A failing call throws the component's own exception with the cause's message.
''' </summary>
Public MustInherit Class MailComponent
    Inherits Component

    Public Property About As String
    Public Property MailServer As String
    Public Property MailPort As Integer
    Public Property User As String
    Public Property Password As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        Container.Add(Me)
    End Sub

    Protected MustOverride ReadOnly Property Client As MailKit.MailService

    Protected MustOverride Function Failure(ByVal Cause As Exception) As Exception

    Public ReadOnly Property Connected As Boolean
        Get
            Return Client.IsConnected
        End Get
    End Property

    Public Sub Connect()
        Try
            Client.Connect(MailServer, MailPort, MailKit.Security.SecureSocketOptions.None)
            If Not String.IsNullOrEmpty(User) Then Client.Authenticate(User, Password)
        Catch ex As Exception
            ' A refused login leaves the component disconnected, as a refused connection does.
            If Client.IsConnected Then Client.Disconnect(False)
            Throw Failure(ex)
        End Try
    End Sub

    Public Sub Disconnect()
        Run(Sub() Client.Disconnect(True))
    End Sub

    ''' <summary>Closes a connection that is still open, without logging out.</summary>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then Client.Dispose()
        MyBase.Dispose(Disposing)
    End Sub

    Protected Sub Run(ByVal Action As Action)
        Try
            Action()
        Catch ex As Exception
            Throw Failure(ex)
        End Try
    End Sub

End Class
