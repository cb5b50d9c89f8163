Imports Microsoft.Win32

Public Class StartTests
    Inherits ProgramTest

    <Test>
    Public Sub StartWritesTheDirect3DValuesAndLoadsTheStoredLanguage()
        Dim f = Start("English")
        For Each name In {"DisableDP2", "DisableAGPSupport", "DisableInactivate", "ModeXOnly", "SoftwareOnly", "DisableMMX", "DisableWiderSurfaces"}
            Assert.That(Registry.GetValue(D3D, name, Nothing), [Is].EqualTo(0), name)
        Next
        Assert.That(f.reg_status.Text, [Is].EqualTo("OK"))
        Assert.That(f.reg_status.ForeColor, [Is].EqualTo(Color.Lime))
        Assert.That(f.opt_pan_label.Text, [Is].EqualTo("DirectX optimisation"))
        Assert.That(f.closeall.Text, [Is].EqualTo("Exit"))
    End Sub
End Class
