' Stand-in for the Windows "net" command as D3Dbooster calls it: net start SERVICE, net stop SERVICE.
' It controls no service: it keeps each service's state (running or stopped) in SERVICE.state
' beside itself, changes it as asked and reports it. A service with no state file is running.
Module net
    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 OrElse (args(0) <> "start" AndAlso args(0) <> "stop") Then
            Console.Error.WriteLine("usage: net start|stop SERVICE")
            Return 1
        End If
        Dim stavsoubor As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, args(1).ToLowerInvariant() & ".state")
        Dim novy As String = If(args(0) = "start", "running", "stopped")
        Dim stary As String = "running"
        If System.IO.File.Exists(stavsoubor) Then stary = System.IO.File.ReadAllText(stavsoubor).Trim()
        If stary = novy Then
            Console.WriteLine("The {0} service is already {1}.", args(1), novy)
            Return 2
        End If
        System.IO.File.WriteAllText(stavsoubor, novy)
        Console.WriteLine("The {0} service is {1}.", args(1), novy)
        Return 0
    End Function
End Module
