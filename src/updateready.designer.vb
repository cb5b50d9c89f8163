<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class updateready
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button
        Me.No_Button = New System.Windows.Forms.Button
        Me.Later_Button = New System.Windows.Forms.Button
        Me.updateinfo1_label = New System.Windows.Forms.Label
        Me.updateinfo2_label = New System.Windows.Forms.Label
        Me.actualver_label = New System.Windows.Forms.Label
        Me.newver_label = New System.Windows.Forms.Label
        Me.newsinnewver_label = New System.Windows.Forms.Label
        Me.actual_ver = New System.Windows.Forms.Label
        Me.new_ver = New System.Windows.Forms.Label
        Me.new_news = New System.Windows.Forms.Label
        Me.updatenote_label = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(241, 172)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(83, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Ano"
        '
        'No_Button
        '
        Me.No_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.No_Button.Location = New System.Drawing.Point(342, 172)
        Me.No_Button.Name = "No_Button"
        Me.No_Button.Size = New System.Drawing.Size(79, 23)
        Me.No_Button.TabIndex = 1
        Me.No_Button.Text = "Ne"
        '
        'Later_Button
        '
        Me.Later_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Later_Button.Location = New System.Drawing.Point(458, 172)
        Me.Later_Button.Name = "Later_Button"
        Me.Later_Button.Size = New System.Drawing.Size(83, 23)
        Me.Later_Button.TabIndex = 2
        Me.Later_Button.Text = "Později"
        '
        'updateinfo1_label
        '
        Me.updateinfo1_label.AutoSize = True
        Me.updateinfo1_label.BackColor = System.Drawing.Color.Transparent
        Me.updateinfo1_label.ForeColor = System.Drawing.Color.Green
        Me.updateinfo1_label.Location = New System.Drawing.Point(12, 9)
        Me.updateinfo1_label.Name = "updateinfo1_label"
        Me.updateinfo1_label.Size = New System.Drawing.Size(409, 13)
        Me.updateinfo1_label.TabIndex = 3
        Me.updateinfo1_label.Text = "Byla nalezena aktualizace produktu D3Dbooster. Je doporučeno udržovat program v "
        '
        'updateinfo2_label
        '
        Me.updateinfo2_label.AutoSize = True
        Me.updateinfo2_label.BackColor = System.Drawing.Color.Transparent
        Me.updateinfo2_label.ForeColor = System.Drawing.Color.Green
        Me.updateinfo2_label.Location = New System.Drawing.Point(12, 22)
        Me.updateinfo2_label.Name = "updateinfo2_label"
        Me.updateinfo2_label.Size = New System.Drawing.Size(108, 13)
        Me.updateinfo2_label.TabIndex = 4
        Me.updateinfo2_label.Text = "v co nejnovější verzi."
        '
        'actualver_label
        '
        Me.actualver_label.AutoSize = True
        Me.actualver_label.BackColor = System.Drawing.Color.Transparent
        Me.actualver_label.Location = New System.Drawing.Point(12, 56)
        Me.actualver_label.Name = "actualver_label"
        Me.actualver_label.Size = New System.Drawing.Size(79, 13)
        Me.actualver_label.TabIndex = 5
        Me.actualver_label.Text = "Aktuální verze:"
        '
        'newver_label
        '
        Me.newver_label.AutoSize = True
        Me.newver_label.BackColor = System.Drawing.Color.Transparent
        Me.newver_label.Location = New System.Drawing.Point(12, 80)
        Me.newver_label.Name = "newver_label"
        Me.newver_label.Size = New System.Drawing.Size(65, 13)
        Me.newver_label.TabIndex = 6
        Me.newver_label.Text = "Nová verze:"
        '
        'newsinnewver_label
        '
        Me.newsinnewver_label.AutoSize = True
        Me.newsinnewver_label.BackColor = System.Drawing.Color.Transparent
        Me.newsinnewver_label.Location = New System.Drawing.Point(12, 113)
        Me.newsinnewver_label.Name = "newsinnewver_label"
        Me.newsinnewver_label.Size = New System.Drawing.Size(110, 13)
        Me.newsinnewver_label.TabIndex = 7
        Me.newsinnewver_label.Text = "Novinky v nové verzi:"
        '
        'actual_ver
        '
        Me.actual_ver.AutoSize = True
        Me.actual_ver.BackColor = System.Drawing.Color.Transparent
        Me.actual_ver.Location = New System.Drawing.Point(97, 56)
        Me.actual_ver.Name = "actual_ver"
        Me.actual_ver.Size = New System.Drawing.Size(16, 13)
        Me.actual_ver.TabIndex = 8
        Me.actual_ver.Text = "..."
        '
        'new_ver
        '
        Me.new_ver.AutoSize = True
        Me.new_ver.BackColor = System.Drawing.Color.Transparent
        Me.new_ver.Location = New System.Drawing.Point(97, 80)
        Me.new_ver.Name = "new_ver"
        Me.new_ver.Size = New System.Drawing.Size(16, 13)
        Me.new_ver.TabIndex = 9
        Me.new_ver.Text = "..."
        '
        'new_news
        '
        Me.new_news.AutoSize = True
        Me.new_news.BackColor = System.Drawing.Color.Transparent
        Me.new_news.Location = New System.Drawing.Point(128, 113)
        Me.new_news.Name = "new_news"
        Me.new_news.Size = New System.Drawing.Size(16, 13)
        Me.new_news.TabIndex = 10
        Me.new_news.Text = "..."
        '
        'updatenote_label
        '
        Me.updatenote_label.AutoSize = True
        Me.updatenote_label.BackColor = System.Drawing.Color.Transparent
        Me.updatenote_label.Location = New System.Drawing.Point(12, 142)
        Me.updatenote_label.Name = "updatenote_label"
        Me.updatenote_label.Size = New System.Drawing.Size(518, 13)
        Me.updatenote_label.TabIndex = 11
        Me.updatenote_label.Text = "Zvolíte-li možnost Ano, tak budete přesměrován na stránky obsahující novou verzi. " & _
            "Program bude ukončen."
        '
        'updateready
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.update
        Me.ClientSize = New System.Drawing.Size(553, 208)
        Me.Controls.Add(Me.updatenote_label)
        Me.Controls.Add(Me.new_news)
        Me.Controls.Add(Me.new_ver)
        Me.Controls.Add(Me.actual_ver)
        Me.Controls.Add(Me.newsinnewver_label)
        Me.Controls.Add(Me.newver_label)
        Me.Controls.Add(Me.actualver_label)
        Me.Controls.Add(Me.updateinfo2_label)
        Me.Controls.Add(Me.updateinfo1_label)
        Me.Controls.Add(Me.Later_Button)
        Me.Controls.Add(Me.No_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "updateready"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "D3Dbooster: aktualizace!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents No_Button As System.Windows.Forms.Button
    Friend WithEvents Later_Button As System.Windows.Forms.Button
    Friend WithEvents updateinfo1_label As System.Windows.Forms.Label
    Friend WithEvents updateinfo2_label As System.Windows.Forms.Label
    Friend WithEvents actualver_label As System.Windows.Forms.Label
    Friend WithEvents newver_label As System.Windows.Forms.Label
    Friend WithEvents newsinnewver_label As System.Windows.Forms.Label
    Friend WithEvents actual_ver As System.Windows.Forms.Label
    Friend WithEvents new_ver As System.Windows.Forms.Label
    Friend WithEvents new_news As System.Windows.Forms.Label
    Friend WithEvents updatenote_label As System.Windows.Forms.Label
End Class
