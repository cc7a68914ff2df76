<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangePro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RangePro))
        Me.tc = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.craneid = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.Hook = New System.Windows.Forms.TabPage()
        Me.tbMax = New System.Windows.Forms.TrackBar()
        Me.tbMin = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbBTStatus = New System.Windows.Forms.TextBox()
        Me.tb_bound1 = New System.Windows.Forms.TextBox()
        Me.bPickLogger = New System.Windows.Forms.Button()
        Me.pb_raw = New System.Windows.Forms.ProgressBar()
        Me.Overload = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tbSensitivity = New System.Windows.Forms.TrackBar()
        Me.cb_fault_invert = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbOl = New System.Windows.Forms.TextBox()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tbSense = New System.Windows.Forms.TrackBar()
        Me.lsense = New System.Windows.Forms.Label()
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Hook.SuspendLayout()
        CType(Me.tbMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Overload.SuspendLayout()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Hook)
        Me.tc.Controls.Add(Me.Overload)
        Me.tc.Location = New System.Drawing.Point(12, 2)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(341, 234)
        Me.tc.TabIndex = 29
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.pbCheckit)
        Me.General.Controls.Add(Me.Label3)
        Me.General.Controls.Add(Me.Label2)
        Me.General.Controls.Add(Me.craneid)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.tb_fw_ver)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(333, 208)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(3, 182)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 46
        Me.pbCheckit.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(127, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 20)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Firmware Version"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(17, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "ID"
        '
        'craneid
        '
        Me.craneid.BackColor = System.Drawing.Color.White
        Me.craneid.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.craneid.Location = New System.Drawing.Point(46, 15)
        Me.craneid.MaxLength = 20
        Me.craneid.Name = "craneid"
        Me.craneid.Size = New System.Drawing.Size(226, 30)
        Me.craneid.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(211, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 16)
        Me.Label5.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 16)
        Me.Label1.TabIndex = 22
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tb_fw_ver.Location = New System.Drawing.Point(253, 171)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'Hook
        '
        Me.Hook.BackColor = System.Drawing.SystemColors.Control
        Me.Hook.Controls.Add(Me.lsense)
        Me.Hook.Controls.Add(Me.tbSense)
        Me.Hook.Controls.Add(Me.Label4)
        Me.Hook.Controls.Add(Me.tbBTStatus)
        Me.Hook.Controls.Add(Me.tb_bound1)
        Me.Hook.Controls.Add(Me.bPickLogger)
        Me.Hook.Controls.Add(Me.pb_raw)
        Me.Hook.Controls.Add(Me.tbMax)
        Me.Hook.Controls.Add(Me.tbMin)
        Me.Hook.Location = New System.Drawing.Point(4, 22)
        Me.Hook.Name = "Hook"
        Me.Hook.Padding = New System.Windows.Forms.Padding(3)
        Me.Hook.Size = New System.Drawing.Size(333, 208)
        Me.Hook.TabIndex = 1
        Me.Hook.Text = "Load"
        '
        'tbMax
        '
        Me.tbMax.Location = New System.Drawing.Point(29, 83)
        Me.tbMax.Maximum = 110
        Me.tbMax.Name = "tbMax"
        Me.tbMax.Size = New System.Drawing.Size(280, 45)
        Me.tbMax.TabIndex = 50
        Me.tbMax.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbMax.Value = 30
        '
        'tbMin
        '
        Me.tbMin.Location = New System.Drawing.Point(29, 143)
        Me.tbMin.Maximum = 110
        Me.tbMin.Name = "tbMin"
        Me.tbMin.Size = New System.Drawing.Size(280, 45)
        Me.tbMin.TabIndex = 49
        Me.tbMin.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbMin.Value = 30
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 20)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Bound Device"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBTStatus
        '
        Me.tbBTStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStatus.Enabled = False
        Me.tbBTStatus.ForeColor = System.Drawing.Color.Black
        Me.tbBTStatus.Location = New System.Drawing.Point(30, 71)
        Me.tbBTStatus.Name = "tbBTStatus"
        Me.tbBTStatus.Size = New System.Drawing.Size(187, 13)
        Me.tbBTStatus.TabIndex = 47
        '
        'tb_bound1
        '
        Me.tb_bound1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_bound1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_bound1.Enabled = False
        Me.tb_bound1.ForeColor = System.Drawing.Color.Black
        Me.tb_bound1.Location = New System.Drawing.Point(30, 52)
        Me.tb_bound1.Name = "tb_bound1"
        Me.tb_bound1.Size = New System.Drawing.Size(187, 13)
        Me.tb_bound1.TabIndex = 46
        '
        'bPickLogger
        '
        Me.bPickLogger.Location = New System.Drawing.Point(223, 45)
        Me.bPickLogger.Name = "bPickLogger"
        Me.bPickLogger.Size = New System.Drawing.Size(68, 26)
        Me.bPickLogger.TabIndex = 45
        Me.bPickLogger.Text = "Bind"
        '
        'pb_raw
        '
        Me.pb_raw.Location = New System.Drawing.Point(29, 114)
        Me.pb_raw.Maximum = 110
        Me.pb_raw.Name = "pb_raw"
        Me.pb_raw.Size = New System.Drawing.Size(262, 14)
        Me.pb_raw.TabIndex = 0
        Me.pb_raw.Value = 30
        '
        'Overload
        '
        Me.Overload.BackColor = System.Drawing.SystemColors.Control
        Me.Overload.Controls.Add(Me.Label37)
        Me.Overload.Controls.Add(Me.tbSensitivity)
        Me.Overload.Controls.Add(Me.cb_fault_invert)
        Me.Overload.Controls.Add(Me.Label6)
        Me.Overload.Controls.Add(Me.tbOl)
        Me.Overload.Location = New System.Drawing.Point(4, 22)
        Me.Overload.Name = "Overload"
        Me.Overload.Size = New System.Drawing.Size(333, 208)
        Me.Overload.TabIndex = 2
        Me.Overload.Text = "Overload"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(6, 121)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 20)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "Sensitivity"
        '
        'tbSensitivity
        '
        Me.tbSensitivity.Location = New System.Drawing.Point(8, 139)
        Me.tbSensitivity.Maximum = 3000
        Me.tbSensitivity.Name = "tbSensitivity"
        Me.tbSensitivity.Size = New System.Drawing.Size(304, 45)
        Me.tbSensitivity.TabIndex = 29
        Me.tbSensitivity.TickFrequency = 100
        Me.tbSensitivity.Value = 1
        '
        'cb_fault_invert
        '
        Me.cb_fault_invert.Location = New System.Drawing.Point(174, 55)
        Me.cb_fault_invert.Name = "cb_fault_invert"
        Me.cb_fault_invert.Size = New System.Drawing.Size(100, 20)
        Me.cb_fault_invert.TabIndex = 27
        Me.cb_fault_invert.Text = "Output N/O"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Limit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl
        '
        Me.tbOl.Location = New System.Drawing.Point(78, 54)
        Me.tbOl.Name = "tbOl"
        Me.tbOl.Size = New System.Drawing.Size(54, 20)
        Me.tbOl.TabIndex = 26
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 500
        '
        'tbSense
        '
        Me.tbSense.Location = New System.Drawing.Point(223, 178)
        Me.tbSense.Maximum = 200
        Me.tbSense.Minimum = 10
        Me.tbSense.Name = "tbSense"
        Me.tbSense.Size = New System.Drawing.Size(101, 45)
        Me.tbSense.TabIndex = 51
        Me.tbSense.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbSense.Value = 30
        '
        'lsense
        '
        Me.lsense.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsense.Location = New System.Drawing.Point(105, 178)
        Me.lsense.Name = "lsense"
        Me.lsense.Size = New System.Drawing.Size(112, 20)
        Me.lsense.TabIndex = 52
        Me.lsense.Text = "Sensitivity"
        Me.lsense.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RangePro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 234)
        Me.Controls.Add(Me.tc)
        Me.KeyPreview = True
        Me.Name = "RangePro"
        Me.Text = "RangePro"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Hook.ResumeLayout(False)
        Me.Hook.PerformLayout()
        CType(Me.tbMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Overload.ResumeLayout(False)
        Me.Overload.PerformLayout()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents craneid As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Hook As System.Windows.Forms.TabPage
    Friend WithEvents tbBTStatus As System.Windows.Forms.TextBox
    Friend WithEvents tb_bound1 As System.Windows.Forms.TextBox
    Friend WithEvents bPickLogger As System.Windows.Forms.Button
    Friend WithEvents pb_raw As System.Windows.Forms.ProgressBar
    Friend WithEvents Overload As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tbSensitivity As System.Windows.Forms.TrackBar
    Friend WithEvents cb_fault_invert As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbOl As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents tbMax As System.Windows.Forms.TrackBar
    Friend WithEvents tbMin As System.Windows.Forms.TrackBar
    Friend WithEvents lsense As System.Windows.Forms.Label
    Friend WithEvents tbSense As System.Windows.Forms.TrackBar
End Class
