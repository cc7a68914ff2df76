<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XL1or2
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rbSeries1 = New System.Windows.Forms.RadioButton()
        Me.rbSeries2 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(93, 70)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(166, 70)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'rbSeries1
        '
        Me.rbSeries1.AutoSize = True
        Me.rbSeries1.Checked = True
        Me.rbSeries1.Text = "MelratecXL series 1"
        Me.rbSeries1.Location = New System.Drawing.Point(12, 12)
        Me.rbSeries1.Name = "rbSeries1"
        Me.rbSeries1.Size = New System.Drawing.Size(220, 17)
        Me.rbSeries1.TabIndex = 3
        '
        'rbSeries2
        '
        Me.rbSeries2.AutoSize = True
        Me.rbSeries2.Text = "MelratecXL series 2"
        Me.rbSeries2.Location = New System.Drawing.Point(12, 38)
        Me.rbSeries2.Name = "rbSeries2"
        Me.rbSeries2.Size = New System.Drawing.Size(220, 17)
        Me.rbSeries2.TabIndex = 4
        '
        'XL1or2
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(245, 105)
        Me.Controls.Add(Me.rbSeries1)
        Me.Controls.Add(Me.rbSeries2)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XL1or2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Which MelratecXL?"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents rbSeries1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbSeries2 As System.Windows.Forms.RadioButton

End Class
