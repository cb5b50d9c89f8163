Imports System.IO
Imports Microsoft.Win32

Public Class SettingsTests
    Inherits ProgramTest

    <Test>
    Public Sub KillAeroStopsAndStartsUxsmsThroughNet()
        Dim stav As String = Path.Combine(Harness.Dir, "bin", "uxsms.state")
        File.Delete(stav)
        Dim f = Start()
        f.killaero.Checked = True
        Assert.That(Pump(Function() File.Exists(stav) AndAlso File.ReadAllText(stav) = "stopped"), "uxsms was not stopped")
        Assert.That(Registry.GetValue(APP, "KillAero", Nothing), [Is].EqualTo(1))
        f.killaero.Checked = False
        Assert.That(Pump(Function() File.ReadAllText(stav) = "running"), "uxsms was not started")
        Assert.That(Registry.GetValue(APP, "KillAero", Nothing), [Is].EqualTo(0))
    End Sub
End Class
