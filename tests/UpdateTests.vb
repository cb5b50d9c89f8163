Imports System.IO
Imports Microsoft.Win32

Public Class UpdateTests
    Inherits ProgramTest

    <SetUp>
    Public Sub OfferVersion52()
        ' Each test starts with this INI-style update file offering 5.2.0.0. "news" holds the
        ' Czech text and "news_English" the English one.
        File.WriteAllText(Harness.UpdateFile, "[Setting]" & vbLf & "version=5.2.0.0" & vbLf & "news=Opravy chyb." & vbLf & "news_English=Bug fixes." & vbLf)
    End Sub

    <TearDown>
    Public Sub NoUpdateFile()
        ' Removes the file so no update offer leaks into other tests.
        File.Delete(Harness.UpdateFile)
    End Sub

    <Test>
    Public Sub NewerVersionShowsTheButtonAndTheDialogInTheCurrentLanguageAndNoStopsAsking()
        ' A counter rather than a flag, so a second prompt after No can be detected.
        Dim dialogy As Integer = 0
        Dim verze As String = Nothing, novinky As String = Nothing
        WhenShown("D3Dbooster: update!", Sub(dialog)
                                             Dim u = CType(dialog, updateready)
                                             dialogy += 1
                                             verze = u.new_ver.Text
                                             novinky = u.new_news.Text
                                             u.No_Button.PerformClick()
                                         End Sub)
        ' With no argument the expected texts are English, matching the "update!" title above.
        Dim f = Start()
        Assert.That(Pump(Function() dialogy = 1), "no update dialog")
        Assert.That(f.instantupdate.Visible)
        Assert.That(f.instantupdate.Text, [Is].EqualTo("Update to version 5.2.0.0"))
        Assert.That(verze, [Is].EqualTo("5.2.0.0"))
        Assert.That(novinky, [Is].EqualTo("Bug fixes."))
        ' Answering No sets update_ne.
        Assert.That(f.update_ne)
        ' The result is ignored. This only gives a repeated prompt a bounded chance to appear
        ' before the count is checked.
        Pump(Function() dialogy > 1, 5)
        Assert.That(dialogy, [Is].EqualTo(1), "asked again after No")
    End Sub

    <Test>
    Public Sub LaterAsksAgainInHalfAnHourWithTheNewsInCzech()
        Dim novinky As String = Nothing
        WhenShown("D3Dbooster: aktualizace!", Sub(dialog)
                                                  novinky = CType(dialog, updateready).new_news.Text
                                                  CType(dialog, updateready).Later_Button.PerformClick()
                                              End Sub)
        Dim f = Start("Czech")
        Assert.That(Pump(Function() novinky IsNot Nothing), "no update dialog")
        ' In Czech the plain "news" key is used, not a language-suffixed one.
        Assert.That(novinky, [Is].EqualTo("Opravy chyb."))
        ' 1800000 ms is 30 × 60 × 1000, half an hour, and the timer is left running.
        Assert.That(f.updater.Interval, [Is].EqualTo(1800000))
        Assert.That(f.updater.Enabled)
        ' Later, unlike No, leaves update_ne false.
        Assert.That(f.update_ne, [Is].False)
    End Sub

    <Test>
    Public Sub NoUpdateFileOffersNoUpdate()
        ' Deletes the file that SetUp wrote, so this test starts with no update file.
        File.Delete(Harness.UpdateFile)
        Dim f = Start()
        Assert.That(Pump(Function() f.novaverze IsNot Nothing))
        Assert.That(f.novaverze, [Is].EqualTo("5.1.0.0"))
        ' Gives the button a bounded chance to show before asserting that it stays hidden.
        Pump(Function() f.instantupdate.Visible, 3)
        Assert.That(f.instantupdate.Visible, [Is].False)
    End Sub
End Class
