<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class tty
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tty))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.tb = New System.Windows.Forms.TextBox()
        Me.t1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.t2 = New System.Windows.Forms.Timer(Me.components)
        Me.cb_ping = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'tb
        '
        Me.tb.Location = New System.Drawing.Point(3, 3)
        Me.tb.Multiline = True
        Me.tb.Name = "tb"
        Me.tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb.Size = New System.Drawing.Size(220, 237)
        Me.tb.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 248)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 19)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "reset"
        '
        't2
        '
        Me.t2.Interval = 250
        '
        'cb_ping
        '
        Me.cb_ping.Location = New System.Drawing.Point(83, 247)
        Me.cb_ping.Name = "cb_ping"
        Me.cb_ping.Size = New System.Drawing.Size(100, 20)
        Me.cb_ping.TabIndex = 2
        Me.cb_ping.Text = "ping"
        '
        'tty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.cb_ping)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "tty"
        Me.Text = "tty"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents tb As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents t2 As System.Windows.Forms.Timer
    Friend WithEvents cb_ping As System.Windows.Forms.CheckBox

End Class
