' Stand-in for the web servers that D3Dbooster reaches: the update server and the ad window's
' connection probe. Started as "web PORT ROOT"; the program reaches it through http_proxy. Each
' request is answered with the file ROOT/HOST/PATH (index.html for a folder), or 404 when that
' file is missing.
Module web
    Sub Main(ByVal args As String())
        Dim root As String = System.IO.Path.GetFullPath(args(1))
        Dim listener As New System.Net.HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Do
            Dim ctx As System.Net.HttpListenerContext = listener.GetContext()
            Dim soubor As String = System.IO.Path.Combine(root, ctx.Request.Url.Host, ctx.Request.Url.AbsolutePath.TrimStart("/"c))
            If System.IO.Directory.Exists(soubor) Then soubor = System.IO.Path.Combine(soubor, "index.html")
            If System.IO.File.Exists(soubor) Then
                Dim data As Byte() = System.IO.File.ReadAllBytes(soubor)
                ctx.Response.ContentLength64 = data.Length
                ctx.Response.OutputStream.Write(data, 0, data.Length)
            Else
                ctx.Response.StatusCode = 404
            End If
            ctx.Response.Close()
        Loop
    End Sub
End Module
