<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XLDIAG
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XLDIAG))
        Me.sp = New System.IO.Ports.SerialPort(Me.components)
        Me.status = New System.Windows.Forms.TextBox()
        Me.tbdiag = New System.Windows.Forms.TextBox()
        Me.t1 = New System.Windows.Forms.Timer(Me.components)
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.bsave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'status
        '
        Me.status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.status.Location = New System.Drawing.Point(12, 11)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(338, 29)
        Me.status.TabIndex = 3
        '
        'tbdiag
        '
        Me.tbdiag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbdiag.Location = New System.Drawing.Point(12, 46)
        Me.tbdiag.Multiline = True
        Me.tbdiag.Name = "tbdiag"
        Me.tbdiag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbdiag.Size = New System.Drawing.Size(673, 517)
        Me.tbdiag.TabIndex = 4
        '
        't1
        '
        Me.t1.Interval = 300
        '
        'bsave
        '
        Me.bsave.Location = New System.Drawing.Point(574, 569)
        Me.bsave.Name = "bsave"
        Me.bsave.Size = New System.Drawing.Size(111, 31)
        Me.bsave.TabIndex = 5
        Me.bsave.Text = "Save to file"
        Me.bsave.UseVisualStyleBackColor = True
        '
        'XLDIAG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 623)
        Me.Controls.Add(Me.bsave)
        Me.Controls.Add(Me.tbdiag)
        Me.Controls.Add(Me.status)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "XLDIAG"
        Me.Text = "Melratec XL Diagnostics"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sp As System.IO.Ports.SerialPort
    Friend WithEvents status As System.Windows.Forms.TextBox
    Friend WithEvents tbdiag As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.Timer
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bsave As System.Windows.Forms.Button
End Class
