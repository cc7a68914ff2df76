<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ndiag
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ptimer = New System.Windows.Forms.Timer(Me.components)
        Me.plot = New System.Windows.Forms.PictureBox()
        CType(Me.plot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(678, 179)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ptimer
        '
        Me.ptimer.Interval = 333
        '
        'plot
        '
        Me.plot.Location = New System.Drawing.Point(9, 7)
        Me.plot.Name = "plot"
        Me.plot.Size = New System.Drawing.Size(736, 161)
        Me.plot.TabIndex = 1
        Me.plot.TabStop = False
        '
        'ndiag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 211)
        Me.Controls.Add(Me.plot)
        Me.Controls.Add(Me.Button1)
        Me.Name = "ndiag"
        Me.Text = "ndiag"
        CType(Me.plot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ptimer As System.Windows.Forms.Timer
    Friend WithEvents plot As System.Windows.Forms.PictureBox
End Class
