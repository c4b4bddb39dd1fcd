' Stand-in for the exceptions of the commercial nsoftware.IPWorks components.

Public Class IPWorksPopException
    Inherits Exception

    Public Sub New(ByVal Message As String, ByVal Cause As Exception)
        MyBase.New(Message, Cause)
    End Sub
End Class

Public Class IPWorksImapException
    Inherits Exception

    Public Sub New(ByVal Message As String, ByVal Cause As Exception)
        MyBase.New(Message, Cause)
    End Sub
End Class

Public Class IPWorksSmtpException
    Inherits Exception

    Public Sub New(ByVal Message As String, ByVal Cause As Exception)
        MyBase.New(Message, Cause)
    End Sub
End Class

Public Class IPWorksMxException
    Inherits Exception

    Public Sub New(ByVal Message As String, ByVal Cause As Exception)
        MyBase.New(Message, Cause)
    End Sub
End Class
