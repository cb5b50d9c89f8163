Imports System.IO

''' <summary>
''' Runs the program itself under Mono in a child process with its own HKLM folder, for the jobs
''' that end the process, and works its windows with xdotool as a user would.
''' </summary>
Public Class Child
    Implements IDisposable
    Public ReadOnly Hklm As String
    Public ReadOnly Program As Process

    ''' <summary>Stores the values (see Value) under HKLM\SOFTWARE\D3Dbooster and starts the program in the folder.</summary>
    Public Sub New(ByVal values As String, Optional ByVal folder As String = Nothing)
        If folder Is Nothing Then folder = Harness.Dir
        Hklm = Path.Combine(Harness.Root, Guid.NewGuid().ToString("N"))
        Dim key As String = Path.Combine(Hklm, "LocalMachine", "software", "d3dbooster")
        Directory.CreateDirectory(key)
        File.WriteAllText(Path.Combine(key, "values.xml"), "<values>" & values & "</values>")
        ' The runtime copy named D3Dbooster gives the process the name the program looks for.
        Dim start As New ProcessStartInfo(Path.Combine(folder, "D3Dbooster"), """" & Path.Combine(folder, "D3Dbooster.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("MONO_REGISTRY_PATH") = Hklm
        Program = Process.Start(start)
    End Sub

    Public Shared Function Value(ByVal name As String, ByVal data As Object) As String
        Return String.Format("<value name=""{0}"" type=""{1}"">{2}</value>", name, If(TypeOf data Is Integer, "int", "string"), data)
    End Function

    ''' <summary>The values.xml that the program left under HKLM\key, or "" when there is none.</summary>
    Public Function Values(ByVal key As String) As String
        Dim soubor As String = Path.Combine(Hklm, "LocalMachine", key.ToLowerInvariant().Replace("\", "/"), "values.xml")
        Return If(File.Exists(soubor), File.ReadAllText(soubor), "")
    End Function

    ''' <summary>Waits for the window whose title matches and gives it the keyboard.</summary>
    Public Shared Function Focus(ByVal title As String) As String
        Dim id As String = Xdo("search --sync --name """ & title & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
        Assert.That(id, [Is].Not.Null, "no window " & title)
        Xdo("windowraise " & id)
        Xdo("windowfocus --sync " & id)
        Return id
    End Function

    Public Shared Sub Keys(ByVal title As String, ByVal sequence As String)
        Focus(title)
        Xdo("key --delay 150 " & sequence)
    End Sub

    ''' <summary>Clicks the main window at a point given in its designer's coordinates.</summary>
    Public Shared Sub Click(ByVal x As Integer, ByVal y As Integer)
        Dim id As String = Focus("^D3Dbooster 5.1$")
        ' The form is scaled to the font, across and down apart.
        Dim rozmer As String() = Xdo("getwindowgeometry --shell " & id).Split({vbLf, "="}, StringSplitOptions.None)
        Dim sirka As Integer = CInt(rozmer(Array.IndexOf(rozmer, "WIDTH") + 1))
        Dim vyska As Integer = CInt(rozmer(Array.IndexOf(rozmer, "HEIGHT") + 1))
        Xdo(String.Format("mousemove --window {0} {1} {2}", id, x * sirka \ 629, y * vyska \ 393))
        Xdo("click 1")
        ' The pointer is put out of the way: Mono sends its moves to windows of this process that
        ' are already gone.
        Xdo("mousemove 0 0")
    End Sub

    Public Function Ended() As Boolean
        Return Program.WaitForExit(20000)
    End Function

    Private Shared Function Xdo(ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        If Not p.WaitForExit(20000) Then p.Kill()
        Threading.Thread.Sleep(300)
        Return p.StandardOutput.ReadToEnd()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.HasExited Then Program.Kill()
        Program.WaitForExit()
    End Sub
End Class
