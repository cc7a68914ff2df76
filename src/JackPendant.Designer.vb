<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JackPendant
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JackPendant))
        Me.tc = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.btn_show_bound = New System.Windows.Forms.Button
        Me.cb_EnableAP = New System.Windows.Forms.CheckBox
        Me.tb_Class = New System.Windows.Forms.TextBox
        Me.lbl_Class = New System.Windows.Forms.Label
        Me.tb_Site = New System.Windows.Forms.TextBox
        Me.lbl_Site = New System.Windows.Forms.Label
        Me.lbl_Voltage = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pbar_Battery = New System.Windows.Forms.ProgressBar
        Me.tb_Name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbManual = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tb_fw_ver = New System.Windows.Forms.TextBox
        Me.Jacks = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ud_touch_travel_limit = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ud_no_motion_time = New System.Windows.Forms.NumericUpDown
        Me.tb_NumJacks = New System.Windows.Forms.TextBox
        Me.btn_BindJacks = New System.Windows.Forms.Button
        Me.cb_DescrFE = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lInput1 = New System.Windows.Forms.Label
        Me.Radio = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.ud_Channel = New System.Windows.Forms.NumericUpDown
        Me.tbBTADDR = New System.Windows.Forms.TextBox
        Me.lbl_BT_MAC = New System.Windows.Forms.Label
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Jacks.SuspendLayout()
        CType(Me.ud_touch_travel_limit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_no_motion_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Radio.SuspendLayout()
        CType(Me.ud_Channel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Jacks)
        Me.tc.Controls.Add(Me.Radio)
        Me.tc.Location = New System.Drawing.Point(-4, 3)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(292, 307)
        Me.tc.TabIndex = 32
        '
        'General
        '
        Me.General.BackColor = System.Drawing.Color.Transparent
        Me.General.Controls.Add(Me.btn_show_bound)
        Me.General.Controls.Add(Me.cb_EnableAP)
        Me.General.Controls.Add(Me.tb_Class)
        Me.General.Controls.Add(Me.lbl_Class)
        Me.General.Controls.Add(Me.tb_Site)
        Me.General.Controls.Add(Me.lbl_Site)
        Me.General.Controls.Add(Me.lbl_Voltage)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.pbar_Battery)
        Me.General.Controls.Add(Me.tb_Name)
        Me.General.Controls.Add(Me.Label2)
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.tb_fw_ver)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(284, 281)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        Me.General.UseVisualStyleBackColor = True
        '
        'btn_show_bound
        '
        Me.btn_show_bound.Location = New System.Drawing.Point(76, 142)
        Me.btn_show_bound.Name = "btn_show_bound"
        Me.btn_show_bound.Size = New System.Drawing.Size(168, 23)
        Me.btn_show_bound.TabIndex = 84
        Me.btn_show_bound.Text = "show bound Jacks"
        Me.btn_show_bound.UseVisualStyleBackColor = True
        '
        'cb_EnableAP
        '
        Me.cb_EnableAP.AutoSize = True
        Me.cb_EnableAP.Location = New System.Drawing.Point(79, 42)
        Me.cb_EnableAP.Name = "cb_EnableAP"
        Me.cb_EnableAP.Size = New System.Drawing.Size(76, 17)
        Me.cb_EnableAP.TabIndex = 83
        Me.cb_EnableAP.Text = "Enable AP"
        Me.cb_EnableAP.UseVisualStyleBackColor = True
        '
        'tb_Class
        '
        Me.tb_Class.Location = New System.Drawing.Point(76, 105)
        Me.tb_Class.MaxLength = 19
        Me.tb_Class.Name = "tb_Class"
        Me.tb_Class.Size = New System.Drawing.Size(171, 20)
        Me.tb_Class.TabIndex = 82
        '
        'lbl_Class
        '
        Me.lbl_Class.AutoSize = True
        Me.lbl_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Class.Location = New System.Drawing.Point(14, 107)
        Me.lbl_Class.Name = "lbl_Class"
        Me.lbl_Class.Size = New System.Drawing.Size(47, 16)
        Me.lbl_Class.TabIndex = 81
        Me.lbl_Class.Text = "Class"
        '
        'tb_Site
        '
        Me.tb_Site.Location = New System.Drawing.Point(76, 69)
        Me.tb_Site.MaxLength = 19
        Me.tb_Site.Name = "tb_Site"
        Me.tb_Site.Size = New System.Drawing.Size(171, 20)
        Me.tb_Site.TabIndex = 80
        '
        'lbl_Site
        '
        Me.lbl_Site.AutoSize = True
        Me.lbl_Site.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Site.Location = New System.Drawing.Point(26, 71)
        Me.lbl_Site.Name = "lbl_Site"
        Me.lbl_Site.Size = New System.Drawing.Size(35, 16)
        Me.lbl_Site.TabIndex = 79
        Me.lbl_Site.Text = "Site"
        '
        'lbl_Voltage
        '
        Me.lbl_Voltage.AutoSize = True
        Me.lbl_Voltage.Location = New System.Drawing.Point(137, 205)
        Me.lbl_Voltage.Name = "lbl_Voltage"
        Me.lbl_Voltage.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Voltage.TabIndex = 78
        Me.lbl_Voltage.Text = "Label7"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Battery"
        '
        'pbar_Battery
        '
        Me.pbar_Battery.ForeColor = System.Drawing.Color.Blue
        Me.pbar_Battery.Location = New System.Drawing.Point(76, 183)
        Me.pbar_Battery.Maximum = 4200
        Me.pbar_Battery.Minimum = 3300
        Me.pbar_Battery.Name = "pbar_Battery"
        Me.pbar_Battery.Size = New System.Drawing.Size(171, 16)
        Me.pbar_Battery.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbar_Battery.TabIndex = 75
        Me.pbar_Battery.Value = 3300
        '
        'tb_Name
        '
        Me.tb_Name.Location = New System.Drawing.Point(76, 13)
        Me.tb_Name.MaxLength = 19
        Me.tb_Name.Name = "tb_Name"
        Me.tb_Name.Size = New System.Drawing.Size(171, 20)
        Me.tb_Name.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 16)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Name"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(13, 235)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 60
        Me.pbManual.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(73, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Firmware version"
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tb_fw_ver.Location = New System.Drawing.Point(205, 235)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'Jacks
        '
        Me.Jacks.BackColor = System.Drawing.Color.Transparent
        Me.Jacks.Controls.Add(Me.Label12)
        Me.Jacks.Controls.Add(Me.Label11)
        Me.Jacks.Controls.Add(Me.Label10)
        Me.Jacks.Controls.Add(Me.Label8)
        Me.Jacks.Controls.Add(Me.Label9)
        Me.Jacks.Controls.Add(Me.ud_touch_travel_limit)
        Me.Jacks.Controls.Add(Me.Label3)
        Me.Jacks.Controls.Add(Me.Label7)
        Me.Jacks.Controls.Add(Me.ud_no_motion_time)
        Me.Jacks.Controls.Add(Me.tb_NumJacks)
        Me.Jacks.Controls.Add(Me.btn_BindJacks)
        Me.Jacks.Controls.Add(Me.cb_DescrFE)
        Me.Jacks.Controls.Add(Me.Label4)
        Me.Jacks.Controls.Add(Me.lInput1)
        Me.Jacks.Location = New System.Drawing.Point(4, 22)
        Me.Jacks.Name = "Jacks"
        Me.Jacks.Padding = New System.Windows.Forms.Padding(3)
        Me.Jacks.Size = New System.Drawing.Size(284, 281)
        Me.Jacks.TabIndex = 3
        Me.Jacks.Text = "Advanced"
        Me.Jacks.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 16)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "motion deviation limit"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(55, 239)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 16)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "search"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 17)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "group average position"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(243, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "inch"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 16)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Travel limit for touch "
        '
        'ud_touch_travel_limit
        '
        Me.ud_touch_travel_limit.Location = New System.Drawing.Point(176, 222)
        Me.ud_touch_travel_limit.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ud_touch_travel_limit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ud_touch_travel_limit.Name = "ud_touch_travel_limit"
        Me.ud_touch_travel_limit.Size = New System.Drawing.Size(60, 20)
        Me.ud_touch_travel_limit.TabIndex = 92
        Me.ud_touch_travel_limit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(244, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 16)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "sec"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 16)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Time limit for exceeding"
        '
        'ud_no_motion_time
        '
        Me.ud_no_motion_time.Location = New System.Drawing.Point(176, 167)
        Me.ud_no_motion_time.Maximum = New Decimal(New Integer() {65, 0, 0, 0})
        Me.ud_no_motion_time.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.ud_no_motion_time.Name = "ud_no_motion_time"
        Me.ud_no_motion_time.Size = New System.Drawing.Size(60, 20)
        Me.ud_no_motion_time.TabIndex = 89
        Me.ud_no_motion_time.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'tb_NumJacks
        '
        Me.tb_NumJacks.Location = New System.Drawing.Point(175, 67)
        Me.tb_NumJacks.Name = "tb_NumJacks"
        Me.tb_NumJacks.ReadOnly = True
        Me.tb_NumJacks.Size = New System.Drawing.Size(43, 20)
        Me.tb_NumJacks.TabIndex = 88
        '
        'btn_BindJacks
        '
        Me.btn_BindJacks.Location = New System.Drawing.Point(14, 26)
        Me.btn_BindJacks.Name = "btn_BindJacks"
        Me.btn_BindJacks.Size = New System.Drawing.Size(163, 23)
        Me.btn_BindJacks.TabIndex = 87
        Me.btn_BindJacks.Text = "Bind Jacks"
        Me.btn_BindJacks.UseVisualStyleBackColor = True
        '
        'cb_DescrFE
        '
        Me.cb_DescrFE.FormattingEnabled = True
        Me.cb_DescrFE.Items.AddRange(New Object() {"Coarse" & Global.Microsoft.VisualBasic.ChrW(9) & "1.5""", "Medium " & Global.Microsoft.VisualBasic.ChrW(9) & "0.75""", "Fine" & Global.Microsoft.VisualBasic.ChrW(9) & "0.25"""})
        Me.cb_DescrFE.Location = New System.Drawing.Point(175, 110)
        Me.cb_DescrFE.Name = "cb_DescrFE"
        Me.cb_DescrFE.Size = New System.Drawing.Size(97, 21)
        Me.cb_DescrFE.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 17)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Allowable deviation from"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lInput1
        '
        Me.lInput1.AutoSize = True
        Me.lInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput1.Location = New System.Drawing.Point(16, 67)
        Me.lInput1.Name = "lInput1"
        Me.lInput1.Size = New System.Drawing.Size(101, 17)
        Me.lInput1.TabIndex = 12
        Me.lInput1.Text = "# Bound Jacks"
        '
        'Radio
        '
        Me.Radio.Controls.Add(Me.Label6)
        Me.Radio.Controls.Add(Me.ud_Channel)
        Me.Radio.Controls.Add(Me.tbBTADDR)
        Me.Radio.Controls.Add(Me.lbl_BT_MAC)
        Me.Radio.Location = New System.Drawing.Point(4, 22)
        Me.Radio.Name = "Radio"
        Me.Radio.Size = New System.Drawing.Size(284, 281)
        Me.Radio.TabIndex = 4
        Me.Radio.Text = "Wireless"
        Me.Radio.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Channel"
        '
        'ud_Channel
        '
        Me.ud_Channel.Location = New System.Drawing.Point(91, 62)
        Me.ud_Channel.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.ud_Channel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ud_Channel.Name = "ud_Channel"
        Me.ud_Channel.Size = New System.Drawing.Size(51, 20)
        Me.ud_Channel.TabIndex = 35
        Me.ud_Channel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbBTADDR
        '
        Me.tbBTADDR.BackColor = System.Drawing.Color.Silver
        Me.tbBTADDR.Enabled = False
        Me.tbBTADDR.Location = New System.Drawing.Point(91, 16)
        Me.tbBTADDR.Name = "tbBTADDR"
        Me.tbBTADDR.ReadOnly = True
        Me.tbBTADDR.Size = New System.Drawing.Size(171, 20)
        Me.tbBTADDR.TabIndex = 34
        Me.tbBTADDR.TabStop = False
        '
        'lbl_BT_MAC
        '
        Me.lbl_BT_MAC.AutoSize = True
        Me.lbl_BT_MAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BT_MAC.Location = New System.Drawing.Point(36, 20)
        Me.lbl_BT_MAC.Name = "lbl_BT_MAC"
        Me.lbl_BT_MAC.Size = New System.Drawing.Size(40, 16)
        Me.lbl_BT_MAC.TabIndex = 33
        Me.lbl_BT_MAC.Text = "MAC"
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'JackPendant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 309)
        Me.Controls.Add(Me.tc)
        Me.KeyPreview = True
        Me.Name = "JackPendant"
        Me.Text = "JackPendant"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Jacks.ResumeLayout(False)
        Me.Jacks.PerformLayout()
        CType(Me.ud_touch_travel_limit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_no_motion_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Radio.ResumeLayout(False)
        Me.Radio.PerformLayout()
        CType(Me.ud_Channel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_Name As System.Windows.Forms.TextBox
    Friend WithEvents Jacks As System.Windows.Forms.TabPage
    Friend WithEvents lInput1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbar_Battery As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb_DescrFE As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Voltage As System.Windows.Forms.Label
    Friend WithEvents tb_NumJacks As System.Windows.Forms.TextBox
    Friend WithEvents btn_BindJacks As System.Windows.Forms.Button
    Friend WithEvents cb_EnableAP As System.Windows.Forms.CheckBox
    Friend WithEvents tb_Class As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Class As System.Windows.Forms.Label
    Friend WithEvents tb_Site As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Site As System.Windows.Forms.Label
    Friend WithEvents Radio As System.Windows.Forms.TabPage
    Friend WithEvents ud_Channel As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbBTADDR As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BT_MAC As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ud_no_motion_time As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ud_touch_travel_limit As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_show_bound As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
