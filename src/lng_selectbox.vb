''' <summary>
''' The language dialog that lngchange shows when no language is stored. The choice is made by
''' selecting its item in Form1.lng_select, whose handler stores the Language value, sets lang and
''' loads the texts, so the Settings box shows it and the next start does not ask again.
''' </summary>
Public Class lng_selectbox

    Private Sub czech_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles czech_button.Click
        vyber("Čeština")
    End Sub

    Private Sub english_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles english_button.Click
        vyber("English")
    End Sub

    Private Sub vyber(ByVal polozka As String)
        Form1.lng_select.SelectedItem = polozka
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
