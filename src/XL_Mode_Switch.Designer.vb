<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XL_Mode_Switch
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
        Me.lstatus = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lstatus
        '
        Me.lstatus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lstatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstatus.Location = New System.Drawing.Point(43, 29)
        Me.lstatus.Name = "lstatus"
        Me.lstatus.Size = New System.Drawing.Size(322, 22)
        Me.lstatus.TabIndex = 0
        '
        'XL_Mode_Switch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 88)
        Me.Controls.Add(Me.lstatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XL_Mode_Switch"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Switch Modes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstatus As System.Windows.Forms.TextBox
End Class
