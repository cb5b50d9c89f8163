Imports System.IO

Public Class HelperTests
    Inherits ProgramTest

    <Test>
    Public Sub HelperIsLaunchedShownRunningAndLaunchedAgainAfterItExits()
        Dim f = Start()
        ' Both the status text and a running process are awaited, since either may come first.
        Assert.That(Pump(Function() f.ovr_status.Text = "Running" AndAlso Harness.Helpers().Length > 0), "not running")
        Assert.That(f.ovr_status.ForeColor, [Is].EqualTo(Color.Lime))
        Dim prvni = Harness.Helpers()
        ' Past one watchdog round the same single helper still runs.
        Pump(Function() False, 11)
        ' The same ids and exactly one of them mean the watchdog neither launched the helper again
        ' nor launched a second one.
        Assert.That(Harness.Helpers(), [Is].EqualTo(prvni).And.Length.EqualTo(1))
        Assert.That(f.ovr_status.Text, [Is].EqualTo("Running"))
        Harness.KillHelpers()
        ' Except(prvni) asks for a new process id, so only a helper launched after the kill
        ' counts.
        Assert.That(Pump(Function() Harness.Helpers().Except(prvni).Any()), "not launched again")
        Assert.That(Pump(Function() f.ovr_status.Text = "Running"))
    End Sub

    <Test>
    Public Sub HelperThatExitsBeforeItIsWatchedIsLaunchedAgain()
        Start()
        Assert.That(Pump(Function() Harness.Helpers().Length > 0), "not launched")
        Dim prvni = Harness.Helpers()
        ' The helper is killed straight after launch, before the status shows Running.
        Harness.KillHelpers()
        Assert.That(Pump(Function() Harness.Helpers().Except(prvni).Any()), "not launched again")
    End Sub

    <Test>
    Public Sub MissingHelperGivesUpAfterFourTriesWithARedStatusAndTheCriticalMessage()
        Dim slozka As String = Path.Combine(Harness.Dir, "D3DOverrider")
        Directory.Move(slozka, slozka & ".off")
        Try
            Dim hlaseni As Integer = 0
            WhenShown("D3Dbooster: Critical error", Sub(box)
                                                         hlaseni += 1
                                                         box.DialogResult = DialogResult.OK
                                                     End Sub)
            Dim f = Start()
            ' The status first shows Starting..., and the message comes only after the failed
            ' tries.
            Assert.That(Pump(Function() f.ovr_status.Text = "Starting..."))
            ' Exactly one message must come, not one for each try.
            Assert.That(Pump(Function() hlaseni = 1), "no critical message")
            Assert.That(f.ovr_status.Text, [Is].EqualTo("Critical error"))
            Assert.That(f.ovr_status.ForeColor, [Is].EqualTo(Color.Red))
            Assert.That(Harness.Helpers(), [Is].Empty)
        Finally
            Directory.Move(slozka & ".off", slozka)
        End Try
    End Sub
End Class
