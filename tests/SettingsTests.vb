Imports System.IO
Imports Microsoft.Win32

Public Class SettingsTests
    Inherits ProgramTest

    <Test>
    Public Sub KillAeroStopsAndStartsUxsmsThroughNet()
        Dim stav As String = Path.Combine(Harness.Dir, "bin", "uxsms.state")
        File.Delete(stav)
        Dim f = Start()
        ' Setting Checked runs the program's handler at once in this process, so the registry can
        ' be read right after. net runs in a process of its own, so its file is awaited.
        f.killaero.Checked = True
        Assert.That(Pump(Function() File.Exists(stav) AndAlso File.ReadAllText(stav) = "stopped"), "uxsms was not stopped")
        Assert.That(Registry.GetValue(APP, "KillAero", Nothing), [Is].EqualTo(1))
        f.killaero.Checked = False
        Assert.That(Pump(Function() File.ReadAllText(stav) = "running"), "uxsms was not started")
        Assert.That(Registry.GetValue(APP, "KillAero", Nothing), [Is].EqualTo(0))
    End Sub
End Class

Public Class CheckUpdatesTests
    Inherits ProgramTest

    <Test>
    Public Sub OnStoresOneAndStartsTheTimersAndOffDeclinedStaysOn()
        ' The value is stored before Start, so both timers start out off.
        Registry.SetValue(APP, "CheckUpdates", 0)
        Dim f = Start()
        ' Or on two Booleans is true when either timer runs.
        Assert.That(f.updater.Enabled Or f.updater_downloader.Enabled, [Is].False)
        f.checkupdate.Checked = True
        Assert.That(Registry.GetValue(APP, "CheckUpdates", Nothing), [Is].EqualTo(1))
        Assert.That(f.updater.Enabled And f.updater_downloader.Enabled)
        ' The question box is modal and opens during the Checked assignment, so its answer is
        ' registered first. No declines turning updates off.
        Answer("D3Dbooster: Updates", DialogResult.No)
        f.checkupdate.Checked = False
        ' After the refusal the box is checked again, and the stored 1 and both timers stay.
        Assert.That(f.checkupdate.Checked)
        Assert.That(Registry.GetValue(APP, "CheckUpdates", Nothing), [Is].EqualTo(1))
        Assert.That(f.updater.Enabled And f.updater_downloader.Enabled)
    End Sub

    <Test>
    Public Sub OffConfirmedStoresZeroHidesTheUpdateButtonAndStopsTheTimers()
        File.WriteAllText(Harness.UpdateFile, "[Setting]" & vbLf & "version=5.2.0.0" & vbLf)
        Try
            Dim dialog As Boolean = False
            ' No_Button leaves the update for later, so instantupdate stays visible for this test
            ' to hide.
            WhenShown("D3Dbooster: update!", Sub(u)
                                                 dialog = True
                                                 CType(u, updateready).No_Button.PerformClick()
                                             End Sub)
            Dim f = Start()
            Assert.That(Pump(Function() dialog AndAlso f.instantupdate.Visible), "no update offered")
            ' Yes confirms turning updates off.
            Answer("D3Dbooster: Updates", DialogResult.Yes)
            f.checkupdate.Checked = False
            Assert.That(Registry.GetValue(APP, "CheckUpdates", Nothing), [Is].EqualTo(0))
            Assert.That(f.instantupdate.Visible, [Is].False)
            Assert.That(f.updater.Enabled Or f.updater_downloader.Enabled, [Is].False)
        Finally
            File.Delete(Harness.UpdateFile)
        End Try
    End Sub
End Class

Public Class WindowTests
    Inherits ProgramTest

    <Test>
    Public Sub MinimiseOnStartIsStoredAndTheNextStartHidesTheWindowToTheTray()
        Start().minimizeonstart.Checked = True
        Assert.That(Registry.GetValue(APP, "MinimizeOnStart", Nothing), [Is].EqualTo(1))
        ' CloseProgram disposes every form and clears the default instance, so the next Start
        ' builds a fresh Form1. It keeps the stored MinimizeOnStart, because the registry is
        ' cleared only in SetUp.
        CloseProgram()
        Dim f = Start()
        ' The wait gives the window a second to hide. Its result is ignored, and the assertions
        ' that follow decide.
        Pump(Function() f.Visible, 1)
        Assert.That(f.Visible, [Is].False)
        Assert.That(f.NotifyIcon1.Visible)
        ' Hiding to the tray does not run the start-up again: one helper is launched.
        Assert.That(Pump(Function() f.ovr_status.Text = "Running"))
        Assert.That(Harness.Helpers(), Has.Length.EqualTo(1))
    End Sub

    <Test>
    Public Sub EachPageShowsItsOwnPanelAndSetsItsLabelBold()
        Dim f = Start()
        ' Each page is a label paired with its panel.
        Dim strany = {(f.opt_label, f.opt_panel), (f.set_label, f.set_panel), (f.more_label, f.more_panel)}
        ' The pages are clicked in reverse order, so each click starts from another page being
        ' shown.
        For Each strana In {strany(2), strany(1), strany(0)}
            ' A label has no PerformClick, so its protected OnClick is called through Raise.
            Raise(strana.Item1, "OnClick", EventArgs.Empty)
            For Each jina In strany
                Assert.That(jina.Item2.Visible, [Is].EqualTo(jina.Item2 Is strana.Item2), jina.Item2.Name)
                Assert.That(jina.Item1.Font.Bold, [Is].EqualTo(jina.Item1 Is strana.Item1), jina.Item1.Name)
            Next
        Next
    End Sub

    <Test>
    Public Sub AboutShowsTheLoadedAboutTextsAndTheVersion()
        Dim f = Start()
        Dim verze As String = Nothing
        WhenShown("About D3Dbooster", Sub(about)
                                          verze = CType(about, AboutBox1).version_label.Text
                                          CType(about, AboutBox1).OK_Button.PerformClick()
                                      End Sub)
        Raise(f.about_label, "OnClick", EventArgs.Empty)
        ' The text is the loaded "Version:" label, one space, then the application's version.
        Assert.That(verze, [Is].EqualTo("Version: 5.1.0.0"))
    End Sub

    <Test>
    Public Sub TrayHidesTheWindowAndBringsItBack()
        Dim f = Start()
        f.minnow.PerformClick()
        Assert.That(Pump(Function() Not f.Visible), "the minimise button did not hide the window")
        Assert.That(f.NotifyIcon1.Visible)
        f.ObnovitToolStripMenuItem.PerformClick()
        Assert.That(Pump(Function() f.Visible), "Obnovit did not bring it back")
        ' Close must only hide the window, since the tray icon then brings it back.
        f.Close()
        Assert.That(Pump(Function() Not f.Visible), "closing did not hide the window")
        ' A double click with the left button is raised on the tray icon.
        Raise(f.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.That(Pump(Function() f.Visible), "the double click did not bring it back")
    End Sub
End Class
