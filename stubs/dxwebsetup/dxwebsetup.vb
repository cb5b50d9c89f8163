' Stand-in for dxwebsetup.exe, the DirectX web installer that D3Dbooster's DirectX update runs.
' It installs nothing: it only records that it was run, in dxwebsetup.log beside itself.
Module dxwebsetup
    Sub Main()
        ' The program launches it by a path with backslashes.
        Dim slozka As String = System.IO.Path.GetDirectoryName(Environment.GetCommandLineArgs()(0).Replace("\"c, "/"c))
        System.IO.File.AppendAllText(System.IO.Path.Combine(slozka, "dxwebsetup.log"), DateTime.Now.ToString("s") & " run" & Environment.NewLine)
    End Sub
End Module
