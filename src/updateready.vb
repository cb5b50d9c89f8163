Partial Public Class updateready
    Private closedbyuser As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler OK_Button.Click, AddressOf OK_Button_Click
    End Sub

    Private Sub updateready_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        actual_ver.Text = My.Application.Info.Version.ToString
        new_ver.Text = Form1.novaverze
        new_news.Text = Form1.novinky
    End Sub

    ''' <summary>
    ''' Yes leads to the page with the new version and ends the program, the same path as Form1's
    ''' instantupdate button.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.instantupdate_Click(sender, e)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles No_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Later_Button.Click
        Form1.updater.Interval = 1800000
        closedbyuser = True
        Me.Close()
    End Sub

    Private Sub updateready_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        If closedbyuser = False Then
            Form1.update_ne = True
            Exit Sub
        Else
            closedbyuser = False
        End If
    End Sub
End Class
