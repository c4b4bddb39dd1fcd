''' <summary>
''' Posts one usage line for this program with UsageLog.Send. Run it in a folder that holds
''' dalnonex.txt (registered user, company and key on lines 1 to 3).
''' </summary>
Module Example

    Sub Main()
        Dim Name As System.Reflection.AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
        dalnonex.UsageLog.Send(Name.Name, Name.Version, Environment.UserDomainName & "\" & Environment.UserName)
    End Sub

End Module
