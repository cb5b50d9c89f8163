<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lng_selectbox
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
        Me.lng_label = New System.Windows.Forms.Label
        Me.czech_button = New System.Windows.Forms.Button
        Me.english_button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lng_label
        '
        Me.lng_label.AutoSize = True
        Me.lng_label.Location = New System.Drawing.Point(12, 15)
        Me.lng_label.Name = "lng_label"
        Me.lng_label.Size = New System.Drawing.Size(180, 13)
        Me.lng_label.TabIndex = 0
        Me.lng_label.Text = "Vyberte jazyk / Choose a language:"
        '
        'czech_button
        '
        Me.czech_button.Location = New System.Drawing.Point(15, 45)
        Me.czech_button.Name = "czech_button"
        Me.czech_button.Size = New System.Drawing.Size(92, 23)
        Me.czech_button.TabIndex = 1
        Me.czech_button.Text = "Čeština"
        Me.czech_button.UseVisualStyleBackColor = True
        '
        'english_button
        '
        Me.english_button.Location = New System.Drawing.Point(125, 45)
        Me.english_button.Name = "english_button"
        Me.english_button.Size = New System.Drawing.Size(92, 23)
        Me.english_button.TabIndex = 2
        Me.english_button.Text = "English"
        Me.english_button.UseVisualStyleBackColor = True
        '
        'lng_selectbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(232, 83)
        Me.ControlBox = False
        Me.Controls.Add(Me.english_button)
        Me.Controls.Add(Me.czech_button)
        Me.Controls.Add(Me.lng_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "lng_selectbox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "D3Dbooster: Jazyk / Language"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lng_label As System.Windows.Forms.Label
    Friend WithEvents czech_button As System.Windows.Forms.Button
    Friend WithEvents english_button As System.Windows.Forms.Button
End Class
