<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageFirmware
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageFirmware))
        Me.ping4 = New System.Windows.Forms.PictureBox()
        Me.ping3 = New System.Windows.Forms.PictureBox()
        Me.ping2 = New System.Windows.Forms.PictureBox()
        Me.ping1 = New System.Windows.Forms.PictureBox()
        Me.Animator = New System.Windows.Forms.Timer(Me.components)
        Me.Bw = New System.ComponentModel.BackgroundWorker()
        Me.lConnecting = New System.Windows.Forms.Label()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.lDevID = New System.Windows.Forms.Label()
        Me.lFW = New System.Windows.Forms.Label()
        Me.lbFirmwares = New System.Windows.Forms.ListBox()
        Me.lAvailable = New System.Windows.Forms.Label()
        Me.cbOldVersions = New System.Windows.Forms.CheckBox()
        Me.pbUpdate = New System.Windows.Forms.PictureBox()
        Me.pbupdateover = New System.Windows.Forms.PictureBox()
        Me.warn1 = New System.Windows.Forms.Label()
        Me.warn2 = New System.Windows.Forms.Label()
        Me.pb = New System.Windows.Forms.ProgressBar()
        Me.lComplete = New System.Windows.Forms.Label()
        Me.lLike = New System.Windows.Forms.PictureBox()
        Me.pberror = New System.Windows.Forms.PictureBox()
        Me.SentTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        CType(Me.ping4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ping1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbupdateover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lLike, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pberror, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ping4
        '
        Me.ping4.Image = CType(resources.GetObject("ping4.Image"), System.Drawing.Image)
        Me.ping4.InitialImage = Nothing
        Me.ping4.Location = New System.Drawing.Point(260, 165)
        Me.ping4.Name = "ping4"
        Me.ping4.Size = New System.Drawing.Size(44, 53)
        Me.ping4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping4.TabIndex = 74
        Me.ping4.TabStop = False
        Me.ping4.Visible = False
        '
        'ping3
        '
        Me.ping3.Image = CType(resources.GetObject("ping3.Image"), System.Drawing.Image)
        Me.ping3.InitialImage = Nothing
        Me.ping3.Location = New System.Drawing.Point(260, 164)
        Me.ping3.Name = "ping3"
        Me.ping3.Size = New System.Drawing.Size(44, 53)
        Me.ping3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping3.TabIndex = 73
        Me.ping3.TabStop = False
        Me.ping3.Visible = False
        '
        'ping2
        '
        Me.ping2.Image = CType(resources.GetObject("ping2.Image"), System.Drawing.Image)
        Me.ping2.InitialImage = Nothing
        Me.ping2.Location = New System.Drawing.Point(260, 165)
        Me.ping2.Name = "ping2"
        Me.ping2.Size = New System.Drawing.Size(44, 53)
        Me.ping2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping2.TabIndex = 72
        Me.ping2.TabStop = False
        Me.ping2.Visible = False
        '
        'ping1
        '
        Me.ping1.Image = CType(resources.GetObject("ping1.Image"), System.Drawing.Image)
        Me.ping1.InitialImage = Nothing
        Me.ping1.Location = New System.Drawing.Point(260, 164)
        Me.ping1.Name = "ping1"
        Me.ping1.Size = New System.Drawing.Size(44, 53)
        Me.ping1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ping1.TabIndex = 71
        Me.ping1.TabStop = False
        Me.ping1.Visible = False
        '
        'Animator
        '
        Me.Animator.Interval = 300
        '
        'Bw
        '
        Me.Bw.WorkerSupportsCancellation = True
        '
        'lConnecting
        '
        Me.lConnecting.AutoSize = True
        Me.lConnecting.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lConnecting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lConnecting.Location = New System.Drawing.Point(203, 132)
        Me.lConnecting.Name = "lConnecting"
        Me.lConnecting.Size = New System.Drawing.Size(146, 29)
        Me.lConnecting.TabIndex = 75
        Me.lConnecting.Text = "Connecting"
        Me.lConnecting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbIcon
        '
        Me.pbIcon.Location = New System.Drawing.Point(1, 0)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(81, 85)
        Me.pbIcon.TabIndex = 76
        Me.pbIcon.TabStop = False
        '
        'lDevID
        '
        Me.lDevID.AutoSize = True
        Me.lDevID.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDevID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lDevID.Location = New System.Drawing.Point(87, 7)
        Me.lDevID.Name = "lDevID"
        Me.lDevID.Size = New System.Drawing.Size(109, 34)
        Me.lDevID.TabIndex = 77
        Me.lDevID.Text = "Device"
        '
        'lFW
        '
        Me.lFW.AutoSize = True
        Me.lFW.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lFW.Location = New System.Drawing.Point(88, 46)
        Me.lFW.Name = "lFW"
        Me.lFW.Size = New System.Drawing.Size(126, 24)
        Me.lFW.TabIndex = 78
        Me.lFW.Text = "Current FW"
        Me.lFW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbFirmwares
        '
        Me.lbFirmwares.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbFirmwares.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lbFirmwares.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFirmwares.ForeColor = System.Drawing.Color.Transparent
        Me.lbFirmwares.FormattingEnabled = True
        Me.lbFirmwares.ItemHeight = 22
        Me.lbFirmwares.Location = New System.Drawing.Point(40, 115)
        Me.lbFirmwares.Name = "lbFirmwares"
        Me.lbFirmwares.Size = New System.Drawing.Size(497, 154)
        Me.lbFirmwares.Sorted = True
        Me.lbFirmwares.TabIndex = 79
        '
        'lAvailable
        '
        Me.lAvailable.AutoSize = True
        Me.lAvailable.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAvailable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lAvailable.Location = New System.Drawing.Point(2, 88)
        Me.lAvailable.Name = "lAvailable"
        Me.lAvailable.Size = New System.Drawing.Size(187, 24)
        Me.lAvailable.TabIndex = 80
        Me.lAvailable.Text = "Firmware Options"
        Me.lAvailable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbOldVersions
        '
        Me.cbOldVersions.AutoSize = True
        Me.cbOldVersions.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOldVersions.ForeColor = System.Drawing.Color.SkyBlue
        Me.cbOldVersions.Location = New System.Drawing.Point(12, 288)
        Me.cbOldVersions.Name = "cbOldVersions"
        Me.cbOldVersions.Size = New System.Drawing.Size(170, 23)
        Me.cbOldVersions.TabIndex = 81
        Me.cbOldVersions.Text = "Show old versions"
        Me.cbOldVersions.UseVisualStyleBackColor = True
        '
        'pbUpdate
        '
        Me.pbUpdate.Image = CType(resources.GetObject("pbUpdate.Image"), System.Drawing.Image)
        Me.pbUpdate.Location = New System.Drawing.Point(415, 274)
        Me.pbUpdate.Name = "pbUpdate"
        Me.pbUpdate.Size = New System.Drawing.Size(122, 34)
        Me.pbUpdate.TabIndex = 82
        Me.pbUpdate.TabStop = False
        '
        'pbupdateover
        '
        Me.pbupdateover.Image = CType(resources.GetObject("pbupdateover.Image"), System.Drawing.Image)
        Me.pbupdateover.Location = New System.Drawing.Point(415, 274)
        Me.pbupdateover.Name = "pbupdateover"
        Me.pbupdateover.Size = New System.Drawing.Size(122, 36)
        Me.pbupdateover.TabIndex = 83
        Me.pbupdateover.TabStop = False
        '
        'warn1
        '
        Me.warn1.AutoSize = True
        Me.warn1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warn1.ForeColor = System.Drawing.Color.Red
        Me.warn1.Location = New System.Drawing.Point(120, 108)
        Me.warn1.Name = "warn1"
        Me.warn1.Size = New System.Drawing.Size(311, 24)
        Me.warn1.TabIndex = 84
        Me.warn1.Text = "Firmware update in progress. "
        Me.warn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'warn2
        '
        Me.warn2.AutoSize = True
        Me.warn2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warn2.ForeColor = System.Drawing.Color.Red
        Me.warn2.Location = New System.Drawing.Point(26, 149)
        Me.warn2.Name = "warn2"
        Me.warn2.Size = New System.Drawing.Size(484, 24)
        Me.warn2.TabIndex = 85
        Me.warn2.Text = "DO NOT switch the device or this computer off!"
        Me.warn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(30, 205)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(480, 23)
        Me.pb.TabIndex = 86
        '
        'lComplete
        '
        Me.lComplete.AutoSize = True
        Me.lComplete.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lComplete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lComplete.Location = New System.Drawing.Point(198, 152)
        Me.lComplete.Name = "lComplete"
        Me.lComplete.Size = New System.Drawing.Size(220, 56)
        Me.lComplete.TabIndex = 87
        Me.lComplete.Text = "Success"
        Me.lComplete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lLike
        '
        Me.lLike.Image = CType(resources.GetObject("lLike.Image"), System.Drawing.Image)
        Me.lLike.Location = New System.Drawing.Point(93, 128)
        Me.lLike.Name = "lLike"
        Me.lLike.Size = New System.Drawing.Size(92, 100)
        Me.lLike.TabIndex = 88
        Me.lLike.TabStop = False
        '
        'pberror
        '
        Me.pberror.Image = CType(resources.GetObject("pberror.Image"), System.Drawing.Image)
        Me.pberror.Location = New System.Drawing.Point(208, 123)
        Me.pberror.Name = "pberror"
        Me.pberror.Size = New System.Drawing.Size(120, 109)
        Me.pberror.TabIndex = 89
        Me.pberror.TabStop = False
        '
        'SentTimer
        '
        Me.SentTimer.Interval = 2000
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'ManageFirmware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(541, 315)
        Me.Controls.Add(Me.pbupdateover)
        Me.Controls.Add(Me.pberror)
        Me.Controls.Add(Me.lLike)
        Me.Controls.Add(Me.lComplete)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.warn2)
        Me.Controls.Add(Me.warn1)
        Me.Controls.Add(Me.pbUpdate)
        Me.Controls.Add(Me.cbOldVersions)
        Me.Controls.Add(Me.lAvailable)
        Me.Controls.Add(Me.lbFirmwares)
        Me.Controls.Add(Me.lFW)
        Me.Controls.Add(Me.lDevID)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.lConnecting)
        Me.Controls.Add(Me.ping4)
        Me.Controls.Add(Me.ping3)
        Me.Controls.Add(Me.ping2)
        Me.Controls.Add(Me.ping1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ManageFirmware"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Firmware"
        CType(Me.ping4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ping1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbupdateover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lLike, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pberror, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ping4 As System.Windows.Forms.PictureBox
    Friend WithEvents ping3 As System.Windows.Forms.PictureBox
    Friend WithEvents ping2 As System.Windows.Forms.PictureBox
    Friend WithEvents ping1 As System.Windows.Forms.PictureBox
    Friend WithEvents Animator As System.Windows.Forms.Timer
    Friend WithEvents Bw As System.ComponentModel.BackgroundWorker
    Friend WithEvents lConnecting As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lDevID As System.Windows.Forms.Label
    Friend WithEvents lFW As System.Windows.Forms.Label
    Friend WithEvents lbFirmwares As System.Windows.Forms.ListBox
    Friend WithEvents lAvailable As System.Windows.Forms.Label
    Friend WithEvents cbOldVersions As System.Windows.Forms.CheckBox
    Friend WithEvents pbUpdate As System.Windows.Forms.PictureBox
    Friend WithEvents pbupdateover As System.Windows.Forms.PictureBox
    Friend WithEvents warn1 As System.Windows.Forms.Label
    Friend WithEvents warn2 As System.Windows.Forms.Label
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents lComplete As System.Windows.Forms.Label
    Friend WithEvents lLike As System.Windows.Forms.PictureBox
    Friend WithEvents pberror As System.Windows.Forms.PictureBox
    Friend WithEvents SentTimer As System.Windows.Forms.Timer
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
End Class
