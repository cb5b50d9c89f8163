' Stand-in for D3DOverrider, the helper program that D3Dbooster launches and keeps running.
' It does none of the helper's own work: it only stays running until it is ended. stubs/place
' makes it a native executable (see the README), so that the process the program starts is the
' helper itself.
Module D3DOverrider
    Sub Main()
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
