' Shows a fixed web page in the embedded WebBrowser1, but only after a blocking test request
' succeeds; otherwise it shows Panel1 and enables the tryagain timer, which repeats the same check
' until it succeeds. The same connectivity check guards Back and Forward navigation. Each close
' reported as UserClosing is cancelled, and unless externalclose is True the user is asked a
' Yes/No question that can open a page in the default browser.
Imports System.Net.Mail
Imports System.IO
Imports System.Net
Public Class Dialog2
    ''' <summary>
    ''' Only read in this class: when True, the cancelled close shows no message box.
    ''' </summary>
    Public externalclose As Boolean
    Private Sub Dialog2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' Cancelling happens before the prompt, so the form stays open whichever button is
            ' chosen; other close reasons, such as Windows shutting down, pass through.
            e.Cancel = True
            If externalclose = False Then
                Dim result As MsgBoxResult = MsgBox("Tento software je adware a donateware, tudíž je zde zobrazována reklama. Avšak existuje možnost jak ji deaktivovat, chcete zjistit více?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "D3Dbooster: Reklama a jak ji deaktivovat")


                If result = MsgBoxResult.Yes Then
                    ' Process.Start hands the URL to the shell, which opens it in the default
                    ' browser rather than in WebBrowser1.
                    System.Diagnostics.Process.Start("http://ads.example/ad_system/d3dbooster_getserial.html")
                End If

            End If

        End If
    End Sub

    
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs synchronously on the UI thread, so the form freezes until the fixed address answers or
    ''' times out; any exception, such as a DNS failure, timeout or HTTP error status, counts as no
    ''' connection.
    ''' </summary>
    Private Function IsConnectionAvailable() As Boolean
        Dim objUrl As New System.Uri("http://www.google.com/")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            objResp = objWebReq.GetResponse
            ' Closing releases the connection; left open, repeated checks could use up the
            ' connections allowed per host and make later requests hang.
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            ' An error status still brings a response, which holds its connection until closed.
            TryCast(ex, WebException)?.Response?.Close()
            objWebReq = Nothing
            Return False
        End Try
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On success the page loads and the timer stops; on failure the panel stays visible and
        ' the timer keeps running so each tick retries.
        If IsConnectionAvailable() = True Then
            WebBrowser1.Navigate("http://ads.example/ad_system/d3dbooster.html")
            Panel1.Visible = False
            tryagain.Enabled = False
        Else
            Panel1.Visible = True
            tryagain.Enabled = True
        End If
    End Sub


    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goadsoff.Click
        goadsoff.BorderStyle = Border3DStyle.SunkenOuter
        ' The sunken border marks the label as pressed while modal Dialog3 is open, and is
        ' restored once ShowDialog returns.
        Dialog3.ShowDialog()
        goadsoff.BorderStyle = Border3DStyle.RaisedInner
    End Sub

    Private Sub DomůToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DomůToolStripMenuItem.Click
        If IsConnectionAvailable() = True Then
            WebBrowser1.Navigate("http://ads.example/ad_system/d3dbooster.html")
            WebBrowser1.Refresh()
            Panel1.Visible = False
            tryagain.Enabled = False
        Else
            Panel1.Visible = True
            tryagain.Enabled = True
        End If
    End Sub

    Private Sub ZpětToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZpětToolStripMenuItem.Click
        If IsConnectionAvailable() = True Then
            ' GoBack returns False and does nothing when there is no history entry.
            WebBrowser1.GoBack()
        End If
    End Sub

    Private Sub VpředToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VpředToolStripMenuItem.Click
        If IsConnectionAvailable() = True Then
            WebBrowser1.GoForward()
        End If
    End Sub

    Private Sub tryagain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tryagain.Tick
        If IsConnectionAvailable() = True Then
            WebBrowser1.Navigate("http://ads.example/ad_system/d3dbooster.html")
            Panel1.Visible = False
            ' Disabling the timer here ends the retry loop once a check succeeds.
            tryagain.Enabled = False
        Else
            Panel1.Visible = True
            tryagain.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub goadsoff_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles goadsoff.MouseDown

    End Sub

    Private Sub goadsoff_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles goadsoff.MouseUp
        ' Restores the raised border after a press.
        goadsoff.BorderStyle = Border3DStyle.RaisedInner
    End Sub

    
End Class
