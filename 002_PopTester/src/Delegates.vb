''' <summary>
''' Delegate shape for any method that takes one string and returns nothing.
''' </summary>
Friend Delegate Sub SetTextCallback(ByVal [text] As String)
