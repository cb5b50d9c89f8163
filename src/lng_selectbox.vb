''' <summary>
''' The language dialog that lngchange shows when no language is stored. The choice sets
''' Form1.lang and is stored as the Language value, as lng_select does, so the next start does not
''' ask again.
''' </summary>
Public Class lng_selectbox

    Private Sub czech_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles czech_button.Click
        vyber("Czech")
    End Sub

    Private Sub english_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles english_button.Click
        vyber("English")
    End Sub

    Private Sub vyber(ByVal jazyk As String)
        Try
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                   "Language", jazyk)
        Catch ex As Exception
        End Try
        Form1.lang = jazyk
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
