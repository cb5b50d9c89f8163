<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.product_label = New System.Windows.Forms.Label
        Me.version_label = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'product_label
        '
        Me.product_label.Name = "product_label"
        Me.product_label.AutoSize = True
        Me.product_label.Location = New System.Drawing.Point(12, 15)
        Me.product_label.Size = New System.Drawing.Size(67, 13)
        Me.product_label.TabIndex = 0
        Me.product_label.Text = "D3Dbooster"
        '
        'version_label
        '
        Me.version_label.Name = "version_label"
        Me.version_label.AutoSize = True
        Me.version_label.Location = New System.Drawing.Point(12, 38)
        Me.version_label.Size = New System.Drawing.Size(16, 13)
        Me.version_label.TabIndex = 1
        Me.version_label.Text = "..."
        '
        'OK_Button
        '
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Location = New System.Drawing.Point(137, 70)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'AboutBox1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(224, 105)
        Me.Text = "D3Dbooster"
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.version_label)
        Me.Controls.Add(Me.product_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents product_label As System.Windows.Forms.Label
    Friend WithEvents version_label As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
