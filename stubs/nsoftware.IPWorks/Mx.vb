' Stand-in for the commercial nsoftware.IPWorks Mx component (MX lookups through DnsClient).
Imports System.ComponentModel
Imports DnsClient

Public Class Mx
    Inherits Component

    Public Property About As String
    ''' <summary>The DNS server to ask; empty for the machine's own resolver.</summary>
    Public Property DNSServer As String = ""
    ''' <summary>The most preferred mail server found by Resolve, or "" when there is none.</summary>
    Public Property MailServer As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Looks up the MX records of the domain after "@" in EmailAddress. A DNS server that is no
    ''' IP address or does not answer throws IPWorksMxException.
    ''' </summary>
    Public Sub Resolve(ByVal EmailAddress As String)
        Try
            Dim Lookup As LookupClient
            If String.IsNullOrEmpty(DNSServer) Then
                Lookup = New LookupClient()
            Else
                Lookup = New LookupClient(New LookupClientOptions(New NameServer(Net.IPAddress.Parse(DNSServer), 53)) With {.UseCache = False})
            End If
            Dim Domain As String = EmailAddress.Substring(EmailAddress.IndexOf("@") + 1)
            Dim Best As Protocol.MxRecord = Lookup.Query(Domain, QueryType.MX).Answers.MxRecords().
                OrderBy(Function(Record) Record.Preference).FirstOrDefault()
            MailServer = If(Best Is Nothing, "", Best.Exchange.Value.TrimEnd("."c))
        Catch ex As Exception
            Throw New IPWorksMxException(ex.Message, ex)
        End Try
    End Sub

End Class
