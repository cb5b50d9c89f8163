Imports System.IO

''' <summary>The jobs that end the program, each run in a child process of its own.</summary>
Public Class ChildTests
    Private Shared ReadOnly Uxsms As String = Path.Combine(Harness.Dir, "bin", "uxsms.state")

    ''' <summary>
    ''' Under the runtime copy, the managed stand-ins the program launches (net, dxwebsetup) run under
    ''' the program's name too, and a copy started meanwhile would find itself already running: so
    ''' each test waits for those to end.
    ''' </summary>
    <SetUp>
    Public Sub NoPrograms()
        ' Helpers left over from an earlier test would make StartedUp succeed before this test's
        ' program has launched its own helper.
        Harness.KillHelpers()
        Assert.That(WaitFor(Function() Process.GetProcessesByName("D3Dbooster").Length = 0), "a program still runs")
    End Sub

    <TearDown>
    Public Sub EndHelpers()
        Harness.KillHelpers()
    End Sub

    ''' <summary>
    ''' It checks up to 100 times, sleeping 200 ms between checks, so a condition gets about 20
    ''' seconds. It pumps no messages, because the program runs in another process.
    ''' </summary>
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 100
            If condition() Then Return True
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    <Test>
    Public Sub ExitDeletesTheDirect3DValuesEndsTheHelperAndStartsAeroAgain()
        ' A stored Language keeps the language dialog from opening. KillAero set to 1 makes
        ' start-up stop uxsms, which the next assertion waits for.
        Using program As New Child(Child.Value("Language", "English") & Child.Value("KillAero", 1) & Child.Value("CheckUpdates", 0))
            Assert.That(StartedUp(program) AndAlso WaitFor(Function() File.Exists(Uxsms) AndAlso File.ReadAllText(Uxsms) = "stopped"), "start-up")
            Child.Click(466, 370)
            ' The exit window is reached by its title. The keys move the focus back by one control
            ' and press that control.
            Child.Keys("^D3Dbooster: Exit$", "shift+Tab space")
            Assert.That(program.Ended(), "the program did not end")
            CleanedUp(program)
            ' net runs as its own process, so the state file changes only after a while.
            Assert.That(WaitFor(Function() File.ReadAllText(Uxsms) = "running"), "uxsms was not started")
        End Using
    End Sub

    ''' <summary>The helper runs and the Direct3D values are stored.</summary>
    Private Shared Function StartedUp(ByVal program As Child) As Boolean
        ' Both must hold at once: a helper process exists, and the Direct3D values under this
        ' child's own HKLM folder contain SoftwareOnly.
        Return WaitFor(Function() Harness.Helpers().Length > 0 AndAlso program.Values("SOFTWARE\Microsoft\Direct3D").Contains("SoftwareOnly"))
    End Function

    ''' <summary>The program cleaned up as it ended: no Direct3D value is left and no helper runs.</summary>
    Private Shared Sub CleanedUp(ByVal program As Child)
        ' Values returns "" when the key has no file, and that passes too, so a key that was
        ' deleted counts as cleaned up.
        Assert.That(program.Values("SOFTWARE\Microsoft\Direct3D"), [Does].Not.Contain("Disable").And.Not.Contain("Only"))
        Assert.That(WaitFor(Function() Harness.Helpers().Length = 0), "the helper still runs")
    End Sub

    <Test>
    Public Sub DirectXUpdateRunsTheInstallerCleansUpAndEnds()
        Dim log As String = Path.Combine(Harness.Dir, "dxwebsetup.log")
        File.Delete(log)
        Using program As New Child(Child.Value("Language", "English") & Child.Value("CheckUpdates", 0))
            Assert.That(StartedUp(program), "start-up")
            Child.Click(91, 250)
            Child.Keys("^D3Dbooster 5.1$", "Tab Tab space")
            ' The main window is followed by a DirectX update window, each answered by title.
            Child.Keys("^D3Dbooster: DirectX update$", "shift+Tab space")
            Assert.That(program.Ended(), "the program did not end")
            Assert.That(WaitFor(Function() File.Exists(log)), "dxwebsetup.exe did not run")
            CleanedUp(program)
        End Using
    End Sub

    <Test>
    Public Sub SecondCopyWarnsAndEndsWhileTheFirstGoesOn()
        Using prvni As New Child(Child.Value("Language", "English"))
            ' This waits for the first copy's main window, so the second copy starts after it and
            ' finds it already running.
            Child.Focus("^D3Dbooster 5.1$")
            Using druha As New Child(Child.Value("Language", "English"))
                ' The title pattern matches any window whose title ends in "/ warning", and Return
                ' accepts it.
                Child.Keys("/ warning$", "Return")
                Assert.That(druha.Ended(), "the second copy did not end")
            End Using
            ' Only the second copy may have ended.
            Assert.That(prvni.Program.HasExited, [Is].False)
        End Using
    End Sub

    <TestCase("version=5.1.0.0", "version=5.0.0.0")>
    <TestCase("revision=CH01", "revision=CH02")>
    <TestCase("check=0x215", "check=0x216")>
    Public Sub BadLanguageFileGivesTheCriticalMessageAndEnds(ByVal good As String, ByVal bad As String)
        Dim slozka As String = Path.Combine(Harness.Root, "bad")
        Directory.CreateDirectory(slozka)
        ' The program's files and the System.*.dll files are copied to a folder of their own, so
        ' the altered Language.dat is read there and the shared one stays intact.
        For Each soubor In Directory.GetFiles(Harness.Dir, "D3Dbooster*").Concat(Directory.GetFiles(Harness.Dir, "System.*.dll"))
            File.Copy(soubor, Path.Combine(slozka, Path.GetFileName(soubor)), True)
        Next
        ' Each case changes one line of Language.dat from its expected text, and each change on
        ' its own must lead to the critical message.
        File.WriteAllText(Path.Combine(slozka, "Language.dat"), File.ReadAllText(Path.Combine(Harness.Dir, "Language.dat")).Replace(good, bad))
        Using program As New Child(Child.Value("Language", "English"), slozka)
            Child.Keys("/ Critical error$", "Return")
            Assert.That(program.Ended(), "the program did not end")
        End Using
    End Sub

    <Test>
    Public Sub UpdateYesCleansUpAndEndsTheProgram()
        File.WriteAllText(Harness.UpdateFile, "[Setting]" & vbLf & "version=5.2.0.0" & vbLf)
        Try
            Using program As New Child(Child.Value("Language", "English"))
                Assert.That(StartedUp(program), "start-up")
                Child.Keys("^D3Dbooster: update!$", "space")
                Assert.That(program.Ended(), "the program did not end")
                CleanedUp(program)
            End Using
        Finally
            ' The file is deleted in Finally, so tests that run later are offered no update.
            File.Delete(Harness.UpdateFile)
        End Try
    End Sub
End Class
