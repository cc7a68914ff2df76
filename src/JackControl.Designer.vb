<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JackControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JackControl))
        Me.tc = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.btn_Calibrate = New System.Windows.Forms.Button
        Me.tb_Name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbManual = New System.Windows.Forms.PictureBox
        Me.tbSerialNumber = New System.Windows.Forms.TextBox
        Me.lbl_BT_MAC = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tb_fw_ver = New System.Windows.Forms.TextBox
        Me.Settings = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.ud_Channel = New System.Windows.Forms.NumericUpDown
        Me.btn_AutoCal = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.ud_CalDistance = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.cbTouchProbe = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnResetCounter = New System.Windows.Forms.Button
        Me.tbPosition = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbCounts = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.udScale = New System.Windows.Forms.NumericUpDown
        Me.udCountMode = New System.Windows.Forms.NumericUpDown
        Me.lbl_scale = New System.Windows.Forms.Label
        Me.lInput1 = New System.Windows.Forms.Label
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Settings.SuspendLayout()
        CType(Me.ud_Channel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_CalDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCountMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Settings)
        Me.tc.Location = New System.Drawing.Point(-4, 2)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(292, 307)
        Me.tc.TabIndex = 32
        '
        'General
        '
        Me.General.BackColor = System.Drawing.Color.Transparent
        Me.General.Controls.Add(Me.btn_Calibrate)
        Me.General.Controls.Add(Me.tb_Name)
        Me.General.Controls.Add(Me.Label2)
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.tbSerialNumber)
        Me.General.Controls.Add(Me.lbl_BT_MAC)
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
        'btn_Calibrate
        '
        Me.btn_Calibrate.Location = New System.Drawing.Point(76, 145)
        Me.btn_Calibrate.Name = "btn_Calibrate"
        Me.btn_Calibrate.Size = New System.Drawing.Size(113, 23)
        Me.btn_Calibrate.TabIndex = 66
        Me.btn_Calibrate.Text = "Calibrate encoder"
        Me.btn_Calibrate.UseVisualStyleBackColor = True
        '
        'tb_Name
        '
        Me.tb_Name.Location = New System.Drawing.Point(76, 19)
        Me.tb_Name.MaxLength = 19
        Me.tb_Name.Name = "tb_Name"
        Me.tb_Name.Size = New System.Drawing.Size(183, 20)
        Me.tb_Name.TabIndex = 63
        Me.tb_Name.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 21)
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
        'tbSerialNumber
        '
        Me.tbSerialNumber.Enabled = False
        Me.tbSerialNumber.Location = New System.Drawing.Point(76, 75)
        Me.tbSerialNumber.Name = "tbSerialNumber"
        Me.tbSerialNumber.Size = New System.Drawing.Size(183, 20)
        Me.tbSerialNumber.TabIndex = 32
        Me.tbSerialNumber.TabStop = False
        '
        'lbl_BT_MAC
        '
        Me.lbl_BT_MAC.AutoSize = True
        Me.lbl_BT_MAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BT_MAC.Location = New System.Drawing.Point(7, 77)
        Me.lbl_BT_MAC.Name = "lbl_BT_MAC"
        Me.lbl_BT_MAC.Size = New System.Drawing.Size(61, 16)
        Me.lbl_BT_MAC.TabIndex = 31
        Me.lbl_BT_MAC.Text = "Serial #"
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
        'Settings
        '
        Me.Settings.BackColor = System.Drawing.Color.Transparent
        Me.Settings.Controls.Add(Me.Label19)
        Me.Settings.Controls.Add(Me.ud_Channel)
        Me.Settings.Controls.Add(Me.btn_AutoCal)
        Me.Settings.Controls.Add(Me.Label17)
        Me.Settings.Controls.Add(Me.ud_CalDistance)
        Me.Settings.Controls.Add(Me.Label16)
        Me.Settings.Controls.Add(Me.cbTouchProbe)
        Me.Settings.Controls.Add(Me.Label6)
        Me.Settings.Controls.Add(Me.btnResetCounter)
        Me.Settings.Controls.Add(Me.tbPosition)
        Me.Settings.Controls.Add(Me.Label4)
        Me.Settings.Controls.Add(Me.tbCounts)
        Me.Settings.Controls.Add(Me.Label3)
        Me.Settings.Controls.Add(Me.udScale)
        Me.Settings.Controls.Add(Me.udCountMode)
        Me.Settings.Controls.Add(Me.lbl_scale)
        Me.Settings.Controls.Add(Me.lInput1)
        Me.Settings.Location = New System.Drawing.Point(4, 22)
        Me.Settings.Name = "Settings"
        Me.Settings.Padding = New System.Windows.Forms.Padding(3)
        Me.Settings.Size = New System.Drawing.Size(284, 281)
        Me.Settings.TabIndex = 3
        Me.Settings.Text = "Signals"
        Me.Settings.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(11, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 16)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = "Radio Channel"
        '
        'ud_Channel
        '
        Me.ud_Channel.Location = New System.Drawing.Point(111, 21)
        Me.ud_Channel.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.ud_Channel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ud_Channel.Name = "ud_Channel"
        Me.ud_Channel.Size = New System.Drawing.Size(51, 20)
        Me.ud_Channel.TabIndex = 79
        Me.ud_Channel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_AutoCal
        '
        Me.btn_AutoCal.Location = New System.Drawing.Point(204, 89)
        Me.btn_AutoCal.Name = "btn_AutoCal"
        Me.btn_AutoCal.Size = New System.Drawing.Size(75, 23)
        Me.btn_AutoCal.TabIndex = 78
        Me.btn_AutoCal.Text = "Auto cal"
        Me.btn_AutoCal.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(204, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 17)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "0.001"""
        '
        'ud_CalDistance
        '
        Me.ud_CalDistance.Location = New System.Drawing.Point(112, 122)
        Me.ud_CalDistance.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.ud_CalDistance.Name = "ud_CalDistance"
        Me.ud_CalDistance.Size = New System.Drawing.Size(74, 20)
        Me.ud_CalDistance.TabIndex = 76
        Me.ud_CalDistance.ThousandsSeparator = True
        Me.ud_CalDistance.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 17)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Cal Distance"
        '
        'cbTouchProbe
        '
        Me.cbTouchProbe.AutoSize = True
        Me.cbTouchProbe.Enabled = False
        Me.cbTouchProbe.Location = New System.Drawing.Point(113, 155)
        Me.cbTouchProbe.Name = "cbTouchProbe"
        Me.cbTouchProbe.Size = New System.Drawing.Size(15, 14)
        Me.cbTouchProbe.TabIndex = 74
        Me.cbTouchProbe.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 17)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "Touch probe"
        '
        'btnResetCounter
        '
        Me.btnResetCounter.Location = New System.Drawing.Point(95, 242)
        Me.btnResetCounter.Name = "btnResetCounter"
        Me.btnResetCounter.Size = New System.Drawing.Size(85, 23)
        Me.btnResetCounter.TabIndex = 71
        Me.btnResetCounter.Text = "Reset Counter"
        Me.btnResetCounter.UseVisualStyleBackColor = True
        '
        'tbPosition
        '
        Me.tbPosition.Enabled = False
        Me.tbPosition.Location = New System.Drawing.Point(112, 209)
        Me.tbPosition.MaxLength = 19
        Me.tbPosition.Name = "tbPosition"
        Me.tbPosition.Size = New System.Drawing.Size(148, 20)
        Me.tbPosition.TabIndex = 70
        Me.tbPosition.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Position"
        '
        'tbCounts
        '
        Me.tbCounts.Enabled = False
        Me.tbCounts.Location = New System.Drawing.Point(113, 180)
        Me.tbCounts.MaxLength = 19
        Me.tbCounts.Name = "tbCounts"
        Me.tbCounts.Size = New System.Drawing.Size(147, 20)
        Me.tbCounts.TabIndex = 68
        Me.tbCounts.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Counts"
        '
        'udScale
        '
        Me.udScale.Location = New System.Drawing.Point(111, 90)
        Me.udScale.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.udScale.Name = "udScale"
        Me.udScale.Size = New System.Drawing.Size(75, 20)
        Me.udScale.TabIndex = 65
        Me.udScale.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udCountMode
        '
        Me.udCountMode.Location = New System.Drawing.Point(111, 55)
        Me.udCountMode.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udCountMode.Name = "udCountMode"
        Me.udCountMode.Size = New System.Drawing.Size(43, 20)
        Me.udCountMode.TabIndex = 62
        '
        'lbl_scale
        '
        Me.lbl_scale.AutoSize = True
        Me.lbl_scale.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_scale.Location = New System.Drawing.Point(11, 89)
        Me.lbl_scale.Name = "lbl_scale"
        Me.lbl_scale.Size = New System.Drawing.Size(43, 17)
        Me.lbl_scale.TabIndex = 13
        Me.lbl_scale.Text = "Scale"
        '
        'lInput1
        '
        Me.lInput1.AutoSize = True
        Me.lInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput1.Location = New System.Drawing.Point(11, 56)
        Me.lInput1.Name = "lInput1"
        Me.lInput1.Size = New System.Drawing.Size(84, 17)
        Me.lInput1.TabIndex = 12
        Me.lInput1.Text = "Count Mode"
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Scale"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(108, 143)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 74
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Touch probe"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(164, 244)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Reset Jack"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(38, 244)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 71
        Me.Button3.Text = "Reset Count"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(105, 209)
        Me.TextBox1.MaxLength = 19
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(169, 20)
        Me.TextBox1.TabIndex = 70
        Me.TextBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 17)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Position"
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(106, 175)
        Me.TextBox2.MaxLength = 19
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(169, 20)
        Me.TextBox2.TabIndex = 68
        Me.TextBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 174)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 17)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Counts"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(104, 72)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(93, 20)
        Me.NumericUpDown1.TabIndex = 65
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(104, 46)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown2.TabIndex = 62
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 17)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Count Mode"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 17)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Scale"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(108, 143)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 74
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 17)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Touch probe"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(164, 244)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 72
        Me.Button4.Text = "Reset Jack"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(38, 244)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "Reset Count"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(105, 209)
        Me.TextBox3.MaxLength = 19
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(169, 20)
        Me.TextBox3.TabIndex = 70
        Me.TextBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 17)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "Position"
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(106, 175)
        Me.TextBox4.MaxLength = 19
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(169, 20)
        Me.TextBox4.TabIndex = 68
        Me.TextBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 174)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 17)
        Me.Label14.TabIndex = 67
        Me.Label14.Text = "Counts"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(104, 72)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(93, 20)
        Me.NumericUpDown3.TabIndex = 65
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(104, 46)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown4.TabIndex = 62
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 17)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Count Mode"
        '
        'JackControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 305)
        Me.Controls.Add(Me.tc)
        Me.KeyPreview = True
        Me.Name = "JackControl"
        Me.Text = "JackControl"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Settings.ResumeLayout(False)
        Me.Settings.PerformLayout()
        CType(Me.ud_Channel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_CalDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCountMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents Settings As System.Windows.Forms.TabPage
    Friend WithEvents tbPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbCounts As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents udScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents udCountMode As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_scale As System.Windows.Forms.Label
    Friend WithEvents lInput1 As System.Windows.Forms.Label
    Friend WithEvents btnResetCounter As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbTouchProbe As System.Windows.Forms.CheckBox
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents tb_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents tbSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BT_MAC As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents btn_AutoCal As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ud_CalDistance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btn_Calibrate As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ud_Channel As System.Windows.Forms.NumericUpDown
End Class
