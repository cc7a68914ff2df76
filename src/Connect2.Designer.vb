<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Connect2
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Connect2))
        Me.dTimer = New System.Windows.Forms.Timer(Me.components)
        Me.icons = New System.Windows.Forms.ImageList(Me.components)
        Me.lvDevices = New System.Windows.Forms.ListView
        Me.ping4 = New System.Windows.Forms.PictureBox
        Me.ping3 = New System.Windows.Forms.PictureBox
        Me.ping2 = New System.Windows.Forms.PictureBox
        Me.ping1 = New System.Windows.Forms.PictureBox
        Me.pbRedo = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pbSupport = New System.Windows.Forms.PictureBox
        CType(Me.ping4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRedo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dTimer
        '
        Me.dTimer.Interval = 500
        '
        'icons
        '
        Me.icons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.icons.ImageSize = New System.Drawing.Size(80, 80)
        Me.icons.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvDevices
        '
        Me.lvDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvDevices.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDevices.LargeImageList = Me.icons
        Me.lvDevices.Location = New System.Drawing.Point(12, 6)
        Me.lvDevices.Name = "lvDevices"
        Me.lvDevices.Size = New System.Drawing.Size(829, 371)
        Me.lvDevices.SmallImageList = Me.icons
        Me.lvDevices.TabIndex = 4
        Me.lvDevices.UseCompatibleStateImageBehavior = False
        '
        'ping4
        '
        Me.ping4.Image = CType(resources.GetObject("ping4.Image"), System.Drawing.Image)
        Me.ping4.InitialImage = Nothing
        Me.ping4.Location = New System.Drawing.Point(409, 390)
        Me.ping4.Name = "ping4"
        Me.ping4.Size = New System.Drawing.Size(44, 53)
        Me.ping4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping4.TabIndex = 70
        Me.ping4.TabStop = False
        Me.ping4.Visible = False
        '
        'ping3
        '
        Me.ping3.Image = CType(resources.GetObject("ping3.Image"), System.Drawing.Image)
        Me.ping3.InitialImage = Nothing
        Me.ping3.Location = New System.Drawing.Point(409, 390)
        Me.ping3.Name = "ping3"
        Me.ping3.Size = New System.Drawing.Size(44, 53)
        Me.ping3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping3.TabIndex = 69
        Me.ping3.TabStop = False
        Me.ping3.Visible = False
        '
        'ping2
        '
        Me.ping2.Image = CType(resources.GetObject("ping2.Image"), System.Drawing.Image)
        Me.ping2.InitialImage = Nothing
        Me.ping2.Location = New System.Drawing.Point(409, 390)
        Me.ping2.Name = "ping2"
        Me.ping2.Size = New System.Drawing.Size(44, 53)
        Me.ping2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping2.TabIndex = 68
        Me.ping2.TabStop = False
        Me.ping2.Visible = False
        '
        'ping1
        '
        Me.ping1.Image = CType(resources.GetObject("ping1.Image"), System.Drawing.Image)
        Me.ping1.InitialImage = Nothing
        Me.ping1.Location = New System.Drawing.Point(409, 390)
        Me.ping1.Name = "ping1"
        Me.ping1.Size = New System.Drawing.Size(44, 53)
        Me.ping1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping1.TabIndex = 67
        Me.ping1.TabStop = False
        Me.ping1.Visible = False
        '
        'pbRedo
        '
        Me.pbRedo.Image = CType(resources.GetObject("pbRedo.Image"), System.Drawing.Image)
        Me.pbRedo.Location = New System.Drawing.Point(13, 393)
        Me.pbRedo.Name = "pbRedo"
        Me.pbRedo.Size = New System.Drawing.Size(54, 50)
        Me.pbRedo.TabIndex = 66
        Me.pbRedo.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox1.Location = New System.Drawing.Point(13, 383)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(830, 4)
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'pbSupport
        '
        Me.pbSupport.Image = CType(resources.GetObject("pbSupport.Image"), System.Drawing.Image)
        Me.pbSupport.Location = New System.Drawing.Point(792, 389)
        Me.pbSupport.Name = "pbSupport"
        Me.pbSupport.Size = New System.Drawing.Size(49, 54)
        Me.pbSupport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbSupport.TabIndex = 64
        Me.pbSupport.TabStop = False
        '
        'Connect2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(853, 446)
        Me.Controls.Add(Me.ping4)
        Me.Controls.Add(Me.ping3)
        Me.Controls.Add(Me.ping2)
        Me.Controls.Add(Me.ping1)
        Me.Controls.Add(Me.pbRedo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pbSupport)
        Me.Controls.Add(Me.lvDevices)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Connect2"
        Me.Text = "Connect"
        CType(Me.ping4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRedo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSupport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dTimer As System.Windows.Forms.Timer
    Friend WithEvents icons As System.Windows.Forms.ImageList
    Friend WithEvents lvDevices As System.Windows.Forms.ListView
    Friend WithEvents pbSupport As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbRedo As System.Windows.Forms.PictureBox
    Friend WithEvents ping1 As System.Windows.Forms.PictureBox
    Friend WithEvents ping2 As System.Windows.Forms.PictureBox
    Friend WithEvents ping3 As System.Windows.Forms.PictureBox
    Friend WithEvents ping4 As System.Windows.Forms.PictureBox
End Class
