' Stand-in for D3DOverrider, the helper program that D3Dbooster launches and keeps running.
' It does none of the helper's own work: it only stays running until it is ended.
Module D3DOverrider
    Sub Main()
        ' The program finds the helper by its process name. Mono names a Mono process after the
        ' runtime's own file, or, for a process it started itself, after the runtime's path, so the
        ' stand-in, launched as the program launches it (a path with backslashes), hands over to a
        ' process of its own under a copy of the runtime named D3DOverrider, beside itself.
        Dim cesta As String = Environment.GetCommandLineArgs()(0)
        If cesta.Contains("\") Then
            cesta = cesta.Replace("\"c, "/"c)
            Dim runtime As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(cesta), "D3DOverrider")
            If Not System.IO.File.Exists(runtime) Then System.IO.File.Copy("/proc/self/exe", runtime)
            Process.Start(runtime, """" & cesta & """")
            Return
        End If
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
