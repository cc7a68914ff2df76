<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class term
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
        Me.components = New System.ComponentModel.Container
        Me.tbDbg = New System.Windows.Forms.TextBox
        Me.spRead = New System.Windows.Forms.Timer(Me.components)
        Me.bclear = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tbDbg
        '
        Me.tbDbg.Location = New System.Drawing.Point(12, 12)
        Me.tbDbg.Multiline = True
        Me.tbDbg.Name = "tbDbg"
        Me.tbDbg.Size = New System.Drawing.Size(596, 573)
        Me.tbDbg.TabIndex = 0
        '
        'spRead
        '
        '
        'bclear
        '
        Me.bclear.Location = New System.Drawing.Point(12, 600)
        Me.bclear.Name = "bclear"
        Me.bclear.Size = New System.Drawing.Size(50, 23)
        Me.bclear.TabIndex = 1
        Me.bclear.Text = "Clear"
        Me.bclear.UseVisualStyleBackColor = True
        '
        'term
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 635)
        Me.Controls.Add(Me.bclear)
        Me.Controls.Add(Me.tbDbg)
        Me.Name = "term"
        Me.Text = "term"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbDbg As System.Windows.Forms.TextBox
    Friend WithEvents spRead As System.Windows.Forms.Timer
    Friend WithEvents bclear As System.Windows.Forms.Button
End Class
