Imports System.IO
Imports Microsoft.Win32
Imports D3Dbooster

''' <summary>
''' Starts the web stand-in for the whole run and points HKLM, PATH and http_proxy at this run's own
''' folders. The program's own files and the stand-ins lie in Harness.Dir, where the runner is.
''' </summary>
<SetUpFixture>
Public Class Harness
    Public Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared Root As String
    Public Shared Www As String
    Public Shared UpdateFile As String
    Private Shared web As Process

    <OneTimeSetUp>
    Public Sub StartAll()
        Root = Path.Combine(Path.GetTempPath(), "d3dtests-" & Process.GetCurrentProcess().Id)
        Www = Path.Combine(Root, "www")
        Directory.CreateDirectory(Path.Combine(Www, "www.google.com"))
        File.WriteAllText(Path.Combine(Www, "www.google.com", "index.html"), "probe")
        UpdateFile = Path.Combine(Www, "selrevan.cz", "update_info", "d3dboostercheck.ini")
        Directory.CreateDirectory(Path.GetDirectoryName(UpdateFile))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Root, "registry"))
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Dir, "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim volny As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        volny.Start()
        Dim port As Integer = CType(volny.LocalEndpoint, System.Net.IPEndPoint).Port
        volny.Stop()
        web = Process.Start("mono", String.Format("""{0}"" {1} ""{2}""", Path.Combine(Dir, "web", "web.exe"), port, Www))
        Environment.SetEnvironmentVariable("http_proxy", "http://localhost:" & port & "/")
        Threading.Thread.Sleep(1000)
    End Sub

    <OneTimeTearDown>
    Public Sub StopAll()
        ' A launch that was under way when the last test ended comes in late.
        Threading.Thread.Sleep(2000)
        KillHelpers()
        web.Kill()
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>The ids of the running helper processes.</summary>
    Public Shared Function Helpers() As Integer()
        Return Process.GetProcessesByName("D3DOverrider").Select(Function(p) p.Id).ToArray()
    End Function

    ''' <summary>Ends every helper process, as the program's exit does.</summary>
    Public Shared Sub KillHelpers()
        For Each p As Process In Process.GetProcessesByName("D3DOverrider")
            p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class

''' <summary>
''' Runs the program's own Form1 in this process as My.Application does: the default instance is
''' shown and its events run in a message loop that the test pumps.
''' </summary>
Public MustInherit Class ProgramTest
    Protected Const D3D As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D"
    Protected Const APP As String = "HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster"

    Protected Shared ReadOnly Property Program As Form1
        Get
            Return Global.D3Dbooster.My.MyProject.Forms.Form1
        End Get
    End Property

    <SetUp>
    Public Sub CleanRegistry()
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\D3Dbooster", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Direct3D", False)
        Harness.KillHelpers()
    End Sub

    <TearDown>
    Public Sub CloseProgram()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Global.D3Dbooster.My.MyProject.Forms.Form1 = Nothing
        Harness.KillHelpers()
        Pump(Function() False, 0.3)
    End Sub

    ''' <summary>Stores the language (unless Nothing), shows Form1 and waits for its start-up work.</summary>
    Protected Shared Function Start(Optional ByVal language As String = "English") As Form1
        If language IsNot Nothing Then Registry.SetValue(APP, "Language", language)
        Program.Show()
        Assert.That(Pump(Function() Program.reg_status.Text <> "N/A"), "start-up did not finish")
        Return Program
    End Function

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Protected Shared Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 15) As Boolean
        Dim konec As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        Loop While DateTime.Now < konec
        Return False
    End Function

    ''' <summary>
    ''' Once a window with this title is open, runs the action on it. A modal dialog runs its own
    ''' message loop, so this is how a test answers it.
    ''' </summary>
    Protected Shared Sub WhenShown(ByVal title As String, ByVal action As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Text = title AndAlso f.Visible Then
                                           timer.Stop()
                                           action(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Raises one of the control's own events, as a click or double click on it does.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Answers a message box with this title.</summary>
    Protected Shared Sub Answer(ByVal title As String, ByVal result As DialogResult)
        WhenShown(title, Sub(f) f.DialogResult = result)
    End Sub
End Class
