Imports Microsoft.Win32

Public Class StartTests
    Inherits ProgramTest

    <Test>
    Public Sub StartWritesTheDirect3DValuesAndLoadsTheStoredLanguage()
        ' The English texts asserted below come from the language stored here, since no language
        ' dialog handler is registered in this test.
        Dim f = Start("English")
        ' Each of these seven Direct3D values must read 0 after start. The name goes in as the
        ' assertion message so that a failure shows which value was wrong.
        For Each name In {"DisableDP2", "DisableAGPSupport", "DisableInactivate", "ModeXOnly", "SoftwareOnly", "DisableMMX", "DisableWiderSurfaces"}
            Assert.That(Registry.GetValue(D3D, name, Nothing), [Is].EqualTo(0), name)
        Next
        Assert.That(f.reg_status.Text, [Is].EqualTo("OK"))
        Assert.That(f.reg_status.ForeColor, [Is].EqualTo(Color.Lime))
        Assert.That(f.opt_pan_label.Text, [Is].EqualTo("DirectX optimisation"))
        Assert.That(f.closeall.Text, [Is].EqualTo("Exit"))
    End Sub
End Class

Public Class LanguageTests
    Inherits ProgramTest

    <Test>
    Public Sub FirstStartAsksForTheLanguageStoresTheChoiceAndLoadsItsTexts()
        ' Set only by the dialog handler, so the assertion below proves the language dialog really
        ' appeared.
        Dim zeptal As Boolean = False
        WhenShown("D3Dbooster: Jazyk / Language", Sub(dialog)
                                                       zeptal = True
                                                       CType(dialog, lng_selectbox).czech_button.PerformClick()
                                                   End Sub)
        ' Passing Nothing starts with no stored language, which is the case that triggers the
        ' language dialog.
        Dim f = Start(Nothing)
        Assert.That(zeptal, "the language dialog did not ask")
        Assert.That(Registry.GetValue(APP, "Language", Nothing), [Is].EqualTo("Czech"))
        ' The stored value is "Czech" while the list shows "Čeština", so the stored name and the
        ' shown item differ.
        Assert.That(f.lng_select.SelectedItem, [Is].EqualTo("Čeština"))
        Assert.That(f.opt_pan_label.Text, [Is].EqualTo("Optimalizace rozhraní DirectX"))
        Assert.That(f.reg_status.Text, [Is].EqualTo("V pořádku"))
    End Sub

    <Test>
    Public Sub LanguageChangeInSettingsStoresItReloadsTheTextsAndRedrawsBothStatuses()
        Dim f = Start("English")
        ' Waits until the status reads "Running" in English, so the later Czech check proves it
        ' was redrawn rather than only set once.
        Assert.That(Pump(Function() f.ovr_status.Text = "Running"))
        ' Setting SelectedItem directly runs the same change handling as a user pick in settings.
        f.lng_select.SelectedItem = "Čeština"
        Assert.That(Registry.GetValue(APP, "Language", Nothing), [Is].EqualTo("Czech"))
        Assert.That(f.closeall.Text, [Is].EqualTo("Ukončit"))
        ' The texts of the update dialog's default instance are reloaded too, even though that
        ' dialog is not shown.
        Assert.That(Global.D3Dbooster.My.MyProject.Forms.updateready.No_Button.Text, [Is].EqualTo("Ne"))
        Assert.That(f.reg_status.Text, [Is].EqualTo("V pořádku"))
        Assert.That(f.ovr_status.Text, [Is].EqualTo("Spuštěno"))
    End Sub
End Class
