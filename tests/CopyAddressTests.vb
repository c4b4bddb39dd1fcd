''' <summary>
''' Checks the address CopyAddress writes into its third argument from a user name and a server. A
''' user that already holds "@" comes back unchanged. IP addresses, single-label hosts and two-label
''' names are kept whole. One leading label is dropped from mail.example.com, mail.example.info and
''' pop.mail.example.com, while example.co.uk stays whole.
''' </summary>
Public Class CopyAddressTests

    <Theory>
    <InlineData("jane@example.com", "mail.example.com", "jane@example.com")>
    <InlineData("jane", "127.0.0.1", "jane@127.0.0.1")>
    <InlineData("j", "mail.example.com", "j@example.com")>
    <InlineData("jane", "localhost", "jane@localhost")>
    <InlineData("jane", "mail.example.info", "jane@example.info")>
    <InlineData("jane", "example.com", "jane@example.com")>
    <InlineData("jane", "mail.example.com", "jane@example.com")>
    <InlineData("jane", "example.co.uk", "jane@example.co.uk")>
    <InlineData("jane", "pop.mail.example.com", "jane@mail.example.com")>
    Public Sub BuildsTheToAddressFromThePop3Details(User As String, Server As String, Expected As String)
        Dim CopyTo As String = ""
        CopyAddress(User, Server, CopyTo)
        Assert.Equal(Expected, CopyTo)
    End Sub

End Class
