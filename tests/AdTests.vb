Imports System.IO

Public Class AdTests
    Inherits ProgramTest

    Private Shared ReadOnly Probe As String = Path.Combine(Harness.Www, "www.google.com", "index.html")

    Private Shared ReadOnly Property Ads As Dialog2
        Get
            ' This is the project's default instance, the same Dialog2 that the program shows, so
            ' the test reads the controls the program set.
            Return Global.D3Dbooster.My.MyProject.Forms.Dialog2
        End Get
    End Property

    ''' <summary>
    ''' This puts the probe page back after every test, because the offline test deletes it and the
    ''' other tests expect a connection.
    ''' </summary>
    <TearDown>
    Public Sub ProbeAnswers()
        File.WriteAllText(Probe, "probe")
    End Sub

    <Test>
    Public Sub OnlineTheAdPageShowsWithoutTheRetry()
        Start()
        Assert.That(Pump(Function() Ads.Visible), "the ad window is not open")
        Assert.That(Ads.Panel1.Visible, [Is].False)
        Assert.That(Ads.tryagain.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub OfflineTheNotAvailablePanelShowsAndRetriesUntilHomeFindsTheConnection()
        ' The page is deleted before Start, so the very first probe already fails.
        File.Delete(Probe)
        Start()
        Assert.That(Pump(Function() Ads.Visible), "the ad window is not open")
        Assert.That(Ads.Panel1.Visible)
        Assert.That(Ads.tryagain.Enabled)
        ' A Timer interval is in milliseconds, so the retry comes every five minutes. The test
        ' does not wait for it: it restores the page and clicks Home instead.
        Assert.That(Ads.tryagain.Interval, [Is].EqualTo(300000))
        File.WriteAllText(Probe, "probe")
        Ads.DomůToolStripMenuItem.PerformClick()
        Assert.That(Ads.Panel1.Visible, [Is].False)
        Assert.That(Ads.tryagain.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub CloseByTheUserIsRefusedWithTheAdwareMessage()
        Start()
        Assert.That(Pump(Function() Ads.Visible), "the ad window is not open")
        Dim zprava As Boolean = False
        ' The handler is registered before Close because the message box is modal and runs its own
        ' loop. It answers No, and the window is then expected to stay open.
        WhenShown("D3Dbooster: Reklama a jak ji deaktivovat", Sub(box)
                                                                   zprava = True
                                                                   box.DialogResult = DialogResult.No
                                                               End Sub)
        Ads.Close()
        Assert.That(Pump(Function() zprava), "no adware message")
        ' This gives the window up to a second to go away, then asserts that it is still visible,
        ' so a refusal that comes late still fails the test.
        Pump(Function() Not Ads.Visible, 1)
        Assert.That(Ads.Visible, "the ad window closed")
    End Sub

    <Test>
    Public Sub TurnOffAdsOpensDialog3()
        Start()
        Assert.That(Pump(Function() Ads.Visible), "the ad window is not open")
        Dim otevreno As Boolean = False
        WhenShown("D3Dbooster: Vypnutí reklam", Sub(dialog)
                                                    otevreno = True
                                                    ' Cancel closes Dialog3 without reaching the OK
                                                    ' handler, so no page is opened.
                                                    CType(dialog, Dialog3).Cancel_Button.PerformClick()
                                                End Sub)
        Ads.goadsoff.PerformClick()
        Assert.That(otevreno, "Dialog3 did not open")
    End Sub
End Class
