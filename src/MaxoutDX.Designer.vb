#Region "MaxoutDX"
Partial Class MaxoutDX
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MaxoutDX))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbvoltage = New System.Windows.Forms.GroupBox()
        Me.rbDC = New System.Windows.Forms.RadioButton()
        Me.rbAC = New System.Windows.Forms.RadioButton()
        Me.gbHoistNet = New System.Windows.Forms.GroupBox()
        Me.pchan2 = New System.Windows.Forms.Panel()
        Me.tbHoistNet2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbHoistNet2Status = New System.Windows.Forms.TextBox()
        Me.bPickNet2 = New System.Windows.Forms.Button()
        Me.tbHoistNet1Status = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbHoistNet1 = New System.Windows.Forms.TextBox()
        Me.bPickNet1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbExplain = New System.Windows.Forms.TextBox()
        Me.hnl3 = New System.Windows.Forms.Label()
        Me.hnl2 = New System.Windows.Forms.Label()
        Me.bReset_Settings = New System.Windows.Forms.Button()
        Me.hnl1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.zone6 = New System.Windows.Forms.Panel()
        Me.cbzone6h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone6h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone6c = New System.Windows.Forms.TextBox()
        Me.tbzone6l = New System.Windows.Forms.Label()
        Me.tbzone6 = New System.Windows.Forms.TextBox()
        Me.tbZone6ll = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.zone5 = New System.Windows.Forms.Panel()
        Me.cbzone5h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone5h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone5c = New System.Windows.Forms.TextBox()
        Me.tbzone5l = New System.Windows.Forms.Label()
        Me.tbzone5 = New System.Windows.Forms.TextBox()
        Me.tbZone5ll = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.zone4 = New System.Windows.Forms.Panel()
        Me.cbzone4h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone4h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone4c = New System.Windows.Forms.TextBox()
        Me.tbzone4l = New System.Windows.Forms.Label()
        Me.tbZone4 = New System.Windows.Forms.TextBox()
        Me.tbZone4ll = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.zone3 = New System.Windows.Forms.Panel()
        Me.cbzone3h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone3h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone3c = New System.Windows.Forms.TextBox()
        Me.tbzone3l = New System.Windows.Forms.Label()
        Me.tbzone3 = New System.Windows.Forms.TextBox()
        Me.tbZone3ll = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.zone2 = New System.Windows.Forms.Panel()
        Me.cbzone2h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone2h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone2c = New System.Windows.Forms.TextBox()
        Me.tbzone2l = New System.Windows.Forms.Label()
        Me.tbzone2 = New System.Windows.Forms.TextBox()
        Me.tbZone2ll = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.zone1 = New System.Windows.Forms.Panel()
        Me.cbzone1h2 = New System.Windows.Forms.CheckBox()
        Me.cbzone1h1 = New System.Windows.Forms.CheckBox()
        Me.tbzone1c = New System.Windows.Forms.TextBox()
        Me.tbzone1l = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbzone1 = New System.Windows.Forms.TextBox()
        Me.tbZone1ll = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbNO = New System.Windows.Forms.RadioButton()
        Me.rbNC = New System.Windows.Forms.RadioButton()
        Me.pbOpen = New System.Windows.Forms.PictureBox()
        Me.pbClosed = New System.Windows.Forms.PictureBox()
        Me.pCLL = New System.Windows.Forms.Panel()
        Me.tbCLL = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pBaud = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbBaud = New System.Windows.Forms.ComboBox()
        Me.cload = New System.Windows.Forms.TextBox()
        Me.cbSum = New System.Windows.Forms.CheckBox()
        Me.cbInputType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tlload = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lH1 = New System.Windows.Forms.Label()
        Me.reset_count = New System.Windows.Forms.PictureBox()
        Me.lh7 = New System.Windows.Forms.Label()
        Me.tbOlCount = New System.Windows.Forms.TextBox()
        Me.lH6 = New System.Windows.Forms.Label()
        Me.tbOLLast = New System.Windows.Forms.TextBox()
        Me.lH2 = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.lH5 = New System.Windows.Forms.Label()
        Me.lH4 = New System.Windows.Forms.Label()
        Me.lH3 = New System.Windows.Forms.Label()
        Me.lnot2 = New System.Windows.Forms.Label()
        Me.tbOlSize = New System.Windows.Forms.TextBox()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.b_Cal = New System.Windows.Forms.PictureBox()
        Me.b_zero = New System.Windows.Forms.PictureBox()
        Me.pbShade = New System.Windows.Forms.PictureBox()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.gbTrafficLite = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbTLNO3 = New System.Windows.Forms.RadioButton()
        Me.rbTLNC3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbTLNO2 = New System.Windows.Forms.RadioButton()
        Me.rbTLNC2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbTLNO1 = New System.Windows.Forms.RadioButton()
        Me.rbTLNC1 = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tbTLLoad3 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tbTLLoad2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lu1 = New System.Windows.Forms.Label()
        Me.tbTLLoad1 = New System.Windows.Forms.TextBox()
        Me.gbUnits = New System.Windows.Forms.GroupBox()
        Me.rbmlb = New System.Windows.Forms.RadioButton()
        Me.rbmKg = New System.Windows.Forms.RadioButton()
        Me.gbvoltage.SuspendLayout()
        Me.gbHoistNet.SuspendLayout()
        Me.pchan2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.zone6.SuspendLayout()
        Me.zone5.SuspendLayout()
        Me.zone4.SuspendLayout()
        Me.zone3.SuspendLayout()
        Me.zone2.SuspendLayout()
        Me.zone1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCLL.SuspendLayout()
        Me.pBaud.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrafficLite.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(64, 441)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "fw Ver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(126, 442)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 152
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(25, 36)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(206, 27)
        Me.tb_Equipment_ID.TabIndex = 149
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(27, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 150
        Me.Label7.Text = "Hoist ID"
        '
        'gbvoltage
        '
        Me.gbvoltage.Controls.Add(Me.rbDC)
        Me.gbvoltage.Controls.Add(Me.rbAC)
        Me.gbvoltage.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbvoltage.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbvoltage.Location = New System.Drawing.Point(309, 416)
        Me.gbvoltage.Name = "gbvoltage"
        Me.gbvoltage.Size = New System.Drawing.Size(122, 59)
        Me.gbvoltage.TabIndex = 155
        Me.gbvoltage.TabStop = False
        Me.gbvoltage.Text = "Input Voltage"
        '
        'rbDC
        '
        Me.rbDC.AutoSize = True
        Me.rbDC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDC.Location = New System.Drawing.Point(63, 23)
        Me.rbDC.Name = "rbDC"
        Me.rbDC.Size = New System.Drawing.Size(48, 23)
        Me.rbDC.TabIndex = 6
        Me.rbDC.TabStop = True
        Me.rbDC.Text = "DC"
        Me.rbDC.UseVisualStyleBackColor = True
        '
        'rbAC
        '
        Me.rbAC.AutoSize = True
        Me.rbAC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAC.Location = New System.Drawing.Point(3, 22)
        Me.rbAC.Name = "rbAC"
        Me.rbAC.Size = New System.Drawing.Size(48, 23)
        Me.rbAC.TabIndex = 5
        Me.rbAC.TabStop = True
        Me.rbAC.Text = "AC"
        Me.rbAC.UseVisualStyleBackColor = True
        '
        'gbHoistNet
        '
        Me.gbHoistNet.Controls.Add(Me.pchan2)
        Me.gbHoistNet.Controls.Add(Me.tbHoistNet1Status)
        Me.gbHoistNet.Controls.Add(Me.Label14)
        Me.gbHoistNet.Controls.Add(Me.tbHoistNet1)
        Me.gbHoistNet.Controls.Add(Me.bPickNet1)
        Me.gbHoistNet.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gbHoistNet.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbHoistNet.Location = New System.Drawing.Point(443, 219)
        Me.gbHoistNet.Name = "gbHoistNet"
        Me.gbHoistNet.Size = New System.Drawing.Size(375, 100)
        Me.gbHoistNet.TabIndex = 151
        Me.gbHoistNet.TabStop = False
        Me.gbHoistNet.Text = "HoistNet"
        '
        'pchan2
        '
        Me.pchan2.Controls.Add(Me.tbHoistNet2)
        Me.pchan2.Controls.Add(Me.Label15)
        Me.pchan2.Controls.Add(Me.tbHoistNet2Status)
        Me.pchan2.Controls.Add(Me.bPickNet2)
        Me.pchan2.Location = New System.Drawing.Point(6, 57)
        Me.pchan2.Name = "pchan2"
        Me.pchan2.Size = New System.Drawing.Size(365, 37)
        Me.pchan2.TabIndex = 150
        '
        'tbHoistNet2
        '
        Me.tbHoistNet2.BackColor = System.Drawing.Color.White
        Me.tbHoistNet2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbHoistNet2.ForeColor = System.Drawing.Color.Gray
        Me.tbHoistNet2.Location = New System.Drawing.Point(54, 0)
        Me.tbHoistNet2.Name = "tbHoistNet2"
        Me.tbHoistNet2.Size = New System.Drawing.Size(187, 27)
        Me.tbHoistNet2.TabIndex = 136
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 20)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "link 2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbHoistNet2Status
        '
        Me.tbHoistNet2Status.BackColor = System.Drawing.Color.White
        Me.tbHoistNet2Status.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbHoistNet2Status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHoistNet2Status.ForeColor = System.Drawing.Color.DimGray
        Me.tbHoistNet2Status.Location = New System.Drawing.Point(274, 9)
        Me.tbHoistNet2Status.Name = "tbHoistNet2Status"
        Me.tbHoistNet2Status.Size = New System.Drawing.Size(89, 16)
        Me.tbHoistNet2Status.TabIndex = 137
        '
        'bPickNet2
        '
        Me.bPickNet2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPickNet2.ForeColor = System.Drawing.Color.DimGray
        Me.bPickNet2.Location = New System.Drawing.Point(247, 3)
        Me.bPickNet2.Name = "bPickNet2"
        Me.bPickNet2.Size = New System.Drawing.Size(25, 24)
        Me.bPickNet2.TabIndex = 139
        Me.bPickNet2.Text = ". . . "
        Me.bPickNet2.UseVisualStyleBackColor = True
        '
        'tbHoistNet1Status
        '
        Me.tbHoistNet1Status.BackColor = System.Drawing.Color.White
        Me.tbHoistNet1Status.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbHoistNet1Status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHoistNet1Status.ForeColor = System.Drawing.Color.DimGray
        Me.tbHoistNet1Status.Location = New System.Drawing.Point(282, 33)
        Me.tbHoistNet1Status.Name = "tbHoistNet1Status"
        Me.tbHoistNet1Status.Size = New System.Drawing.Size(89, 16)
        Me.tbHoistNet1Status.TabIndex = 135
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label14.Location = New System.Drawing.Point(2, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 20)
        Me.Label14.TabIndex = 139
        Me.Label14.Text = "link 1"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbHoistNet1
        '
        Me.tbHoistNet1.BackColor = System.Drawing.Color.White
        Me.tbHoistNet1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbHoistNet1.ForeColor = System.Drawing.Color.Gray
        Me.tbHoistNet1.Location = New System.Drawing.Point(61, 26)
        Me.tbHoistNet1.Name = "tbHoistNet1"
        Me.tbHoistNet1.Size = New System.Drawing.Size(187, 27)
        Me.tbHoistNet1.TabIndex = 134
        '
        'bPickNet1
        '
        Me.bPickNet1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPickNet1.ForeColor = System.Drawing.Color.DimGray
        Me.bPickNet1.Location = New System.Drawing.Point(254, 28)
        Me.bPickNet1.Name = "bPickNet1"
        Me.bPickNet1.Size = New System.Drawing.Size(25, 24)
        Me.bPickNet1.TabIndex = 138
        Me.bPickNet1.Text = ". . . "
        Me.bPickNet1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbExplain)
        Me.GroupBox1.Controls.Add(Me.hnl3)
        Me.GroupBox1.Controls.Add(Me.hnl2)
        Me.GroupBox1.Controls.Add(Me.bReset_Settings)
        Me.GroupBox1.Controls.Add(Me.hnl1)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.zone6)
        Me.GroupBox1.Controls.Add(Me.zone5)
        Me.GroupBox1.Controls.Add(Me.zone4)
        Me.GroupBox1.Controls.Add(Me.zone3)
        Me.GroupBox1.Controls.Add(Me.zone2)
        Me.GroupBox1.Controls.Add(Me.zone1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.pCLL)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox1.Location = New System.Drawing.Point(839, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 465)
        Me.GroupBox1.TabIndex = 150
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Load limits"
        '
        'tbExplain
        '
        Me.tbExplain.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExplain.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbExplain.Location = New System.Drawing.Point(12, 279)
        Me.tbExplain.Multiline = True
        Me.tbExplain.Name = "tbExplain"
        Me.tbExplain.Size = New System.Drawing.Size(368, 115)
        Me.tbExplain.TabIndex = 168
        '
        'hnl3
        '
        Me.hnl3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hnl3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.hnl3.Location = New System.Drawing.Point(327, 36)
        Me.hnl3.Name = "hnl3"
        Me.hnl3.Size = New System.Drawing.Size(32, 20)
        Me.hnl3.TabIndex = 167
        Me.hnl3.Text = "2"
        Me.hnl3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'hnl2
        '
        Me.hnl2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hnl2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.hnl2.Location = New System.Drawing.Point(287, 36)
        Me.hnl2.Name = "hnl2"
        Me.hnl2.Size = New System.Drawing.Size(32, 20)
        Me.hnl2.TabIndex = 166
        Me.hnl2.Text = "1"
        Me.hnl2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bReset_Settings
        '
        Me.bReset_Settings.Image = CType(resources.GetObject("bReset_Settings.Image"), System.Drawing.Image)
        Me.bReset_Settings.Location = New System.Drawing.Point(328, 422)
        Me.bReset_Settings.Name = "bReset_Settings"
        Me.bReset_Settings.Size = New System.Drawing.Size(52, 37)
        Me.bReset_Settings.TabIndex = 165
        Me.bReset_Settings.UseVisualStyleBackColor = True
        '
        'hnl1
        '
        Me.hnl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hnl1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.hnl1.Location = New System.Drawing.Point(271, 16)
        Me.hnl1.Name = "hnl1"
        Me.hnl1.Size = New System.Drawing.Size(109, 20)
        Me.hnl1.TabIndex = 153
        Me.hnl1.Text = "HoistNet"
        Me.hnl1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label30.Location = New System.Drawing.Point(165, 36)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(124, 20)
        Me.Label30.TabIndex = 152
        Me.Label30.Text = "Combined Limit"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label22.Location = New System.Drawing.Point(56, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(85, 20)
        Me.Label22.TabIndex = 151
        Me.Label22.Text = "Local Limit"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label23.Location = New System.Drawing.Point(11, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 20)
        Me.Label23.TabIndex = 150
        Me.Label23.Text = "Zone"
        '
        'zone6
        '
        Me.zone6.Controls.Add(Me.cbzone6h2)
        Me.zone6.Controls.Add(Me.cbzone6h1)
        Me.zone6.Controls.Add(Me.tbzone6c)
        Me.zone6.Controls.Add(Me.tbzone6l)
        Me.zone6.Controls.Add(Me.tbzone6)
        Me.zone6.Controls.Add(Me.tbZone6ll)
        Me.zone6.Controls.Add(Me.Label20)
        Me.zone6.Location = New System.Drawing.Point(12, 239)
        Me.zone6.Name = "zone6"
        Me.zone6.Size = New System.Drawing.Size(368, 36)
        Me.zone6.TabIndex = 149
        '
        'cbzone6h2
        '
        Me.cbzone6h2.AutoSize = True
        Me.cbzone6h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone6h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone6h2.Name = "cbzone6h2"
        Me.cbzone6h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone6h2.TabIndex = 124
        Me.cbzone6h2.UseVisualStyleBackColor = True
        '
        'cbzone6h1
        '
        Me.cbzone6h1.AutoSize = True
        Me.cbzone6h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone6h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone6h1.Name = "cbzone6h1"
        Me.cbzone6h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone6h1.TabIndex = 123
        Me.cbzone6h1.UseVisualStyleBackColor = True
        '
        'tbzone6c
        '
        Me.tbzone6c.BackColor = System.Drawing.Color.White
        Me.tbzone6c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone6c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone6c.Name = "tbzone6c"
        Me.tbzone6c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone6c.TabIndex = 122
        Me.tbzone6c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone6l
        '
        Me.tbzone6l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone6l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone6l.Location = New System.Drawing.Point(231, 8)
        Me.tbzone6l.Name = "tbzone6l"
        Me.tbzone6l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone6l.TabIndex = 121
        Me.tbzone6l.Text = "kg"
        '
        'tbzone6
        '
        Me.tbzone6.BackColor = System.Drawing.Color.White
        Me.tbzone6.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone6.Location = New System.Drawing.Point(46, 3)
        Me.tbzone6.Name = "tbzone6"
        Me.tbzone6.Size = New System.Drawing.Size(72, 27)
        Me.tbzone6.TabIndex = 120
        Me.tbzone6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone6ll
        '
        Me.tbZone6ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone6ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone6ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone6ll.Name = "tbZone6ll"
        Me.tbZone6ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone6ll.TabIndex = 117
        Me.tbZone6ll.Text = "kg"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label20.Location = New System.Drawing.Point(3, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 20)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "6"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zone5
        '
        Me.zone5.Controls.Add(Me.cbzone5h2)
        Me.zone5.Controls.Add(Me.cbzone5h1)
        Me.zone5.Controls.Add(Me.tbzone5c)
        Me.zone5.Controls.Add(Me.tbzone5l)
        Me.zone5.Controls.Add(Me.tbzone5)
        Me.zone5.Controls.Add(Me.tbZone5ll)
        Me.zone5.Controls.Add(Me.Label16)
        Me.zone5.Location = New System.Drawing.Point(12, 203)
        Me.zone5.Name = "zone5"
        Me.zone5.Size = New System.Drawing.Size(368, 36)
        Me.zone5.TabIndex = 148
        '
        'cbzone5h2
        '
        Me.cbzone5h2.AutoSize = True
        Me.cbzone5h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone5h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone5h2.Name = "cbzone5h2"
        Me.cbzone5h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone5h2.TabIndex = 124
        Me.cbzone5h2.UseVisualStyleBackColor = True
        '
        'cbzone5h1
        '
        Me.cbzone5h1.AutoSize = True
        Me.cbzone5h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone5h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone5h1.Name = "cbzone5h1"
        Me.cbzone5h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone5h1.TabIndex = 123
        Me.cbzone5h1.UseVisualStyleBackColor = True
        '
        'tbzone5c
        '
        Me.tbzone5c.BackColor = System.Drawing.Color.White
        Me.tbzone5c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone5c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone5c.Name = "tbzone5c"
        Me.tbzone5c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone5c.TabIndex = 121
        Me.tbzone5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone5l
        '
        Me.tbzone5l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone5l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone5l.Location = New System.Drawing.Point(231, 8)
        Me.tbzone5l.Name = "tbzone5l"
        Me.tbzone5l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone5l.TabIndex = 120
        Me.tbzone5l.Text = "kg"
        '
        'tbzone5
        '
        Me.tbzone5.BackColor = System.Drawing.Color.White
        Me.tbzone5.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone5.Location = New System.Drawing.Point(46, 3)
        Me.tbzone5.Name = "tbzone5"
        Me.tbzone5.Size = New System.Drawing.Size(72, 27)
        Me.tbzone5.TabIndex = 119
        Me.tbzone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone5ll
        '
        Me.tbZone5ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone5ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone5ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone5ll.Name = "tbZone5ll"
        Me.tbZone5ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone5ll.TabIndex = 117
        Me.tbZone5ll.Text = "kg"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 20)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "5"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zone4
        '
        Me.zone4.Controls.Add(Me.cbzone4h2)
        Me.zone4.Controls.Add(Me.cbzone4h1)
        Me.zone4.Controls.Add(Me.tbzone4c)
        Me.zone4.Controls.Add(Me.tbzone4l)
        Me.zone4.Controls.Add(Me.tbZone4)
        Me.zone4.Controls.Add(Me.tbZone4ll)
        Me.zone4.Controls.Add(Me.Label12)
        Me.zone4.Location = New System.Drawing.Point(12, 167)
        Me.zone4.Name = "zone4"
        Me.zone4.Size = New System.Drawing.Size(368, 36)
        Me.zone4.TabIndex = 147
        '
        'cbzone4h2
        '
        Me.cbzone4h2.AutoSize = True
        Me.cbzone4h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone4h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone4h2.Name = "cbzone4h2"
        Me.cbzone4h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone4h2.TabIndex = 124
        Me.cbzone4h2.UseVisualStyleBackColor = True
        '
        'cbzone4h1
        '
        Me.cbzone4h1.AutoSize = True
        Me.cbzone4h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone4h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone4h1.Name = "cbzone4h1"
        Me.cbzone4h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone4h1.TabIndex = 123
        Me.cbzone4h1.UseVisualStyleBackColor = True
        '
        'tbzone4c
        '
        Me.tbzone4c.BackColor = System.Drawing.Color.White
        Me.tbzone4c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone4c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone4c.Name = "tbzone4c"
        Me.tbzone4c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone4c.TabIndex = 121
        Me.tbzone4c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone4l
        '
        Me.tbzone4l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone4l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone4l.Location = New System.Drawing.Point(231, 8)
        Me.tbzone4l.Name = "tbzone4l"
        Me.tbzone4l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone4l.TabIndex = 120
        Me.tbzone4l.Text = "kg"
        '
        'tbZone4
        '
        Me.tbZone4.BackColor = System.Drawing.Color.White
        Me.tbZone4.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbZone4.Location = New System.Drawing.Point(46, 3)
        Me.tbZone4.Name = "tbZone4"
        Me.tbZone4.Size = New System.Drawing.Size(72, 27)
        Me.tbZone4.TabIndex = 119
        Me.tbZone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone4ll
        '
        Me.tbZone4ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone4ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone4ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone4ll.Name = "tbZone4ll"
        Me.tbZone4ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone4ll.TabIndex = 117
        Me.tbZone4ll.Text = "kg"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.Location = New System.Drawing.Point(3, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 20)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zone3
        '
        Me.zone3.Controls.Add(Me.cbzone3h2)
        Me.zone3.Controls.Add(Me.cbzone3h1)
        Me.zone3.Controls.Add(Me.tbzone3c)
        Me.zone3.Controls.Add(Me.tbzone3l)
        Me.zone3.Controls.Add(Me.tbzone3)
        Me.zone3.Controls.Add(Me.tbZone3ll)
        Me.zone3.Controls.Add(Me.Label8)
        Me.zone3.Location = New System.Drawing.Point(12, 131)
        Me.zone3.Name = "zone3"
        Me.zone3.Size = New System.Drawing.Size(368, 36)
        Me.zone3.TabIndex = 146
        '
        'cbzone3h2
        '
        Me.cbzone3h2.AutoSize = True
        Me.cbzone3h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone3h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone3h2.Name = "cbzone3h2"
        Me.cbzone3h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone3h2.TabIndex = 124
        Me.cbzone3h2.UseVisualStyleBackColor = True
        '
        'cbzone3h1
        '
        Me.cbzone3h1.AutoSize = True
        Me.cbzone3h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone3h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone3h1.Name = "cbzone3h1"
        Me.cbzone3h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone3h1.TabIndex = 123
        Me.cbzone3h1.UseVisualStyleBackColor = True
        '
        'tbzone3c
        '
        Me.tbzone3c.BackColor = System.Drawing.Color.White
        Me.tbzone3c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone3c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone3c.Name = "tbzone3c"
        Me.tbzone3c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone3c.TabIndex = 120
        Me.tbzone3c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone3l
        '
        Me.tbzone3l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone3l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone3l.Location = New System.Drawing.Point(231, 8)
        Me.tbzone3l.Name = "tbzone3l"
        Me.tbzone3l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone3l.TabIndex = 119
        Me.tbzone3l.Text = "kg"
        '
        'tbzone3
        '
        Me.tbzone3.BackColor = System.Drawing.Color.White
        Me.tbzone3.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone3.Location = New System.Drawing.Point(46, 3)
        Me.tbzone3.Name = "tbzone3"
        Me.tbzone3.Size = New System.Drawing.Size(72, 27)
        Me.tbzone3.TabIndex = 118
        Me.tbzone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone3ll
        '
        Me.tbZone3ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone3ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone3ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone3ll.Name = "tbZone3ll"
        Me.tbZone3ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone3ll.TabIndex = 117
        Me.tbZone3ll.Text = "kg"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 20)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zone2
        '
        Me.zone2.Controls.Add(Me.cbzone2h2)
        Me.zone2.Controls.Add(Me.cbzone2h1)
        Me.zone2.Controls.Add(Me.tbzone2c)
        Me.zone2.Controls.Add(Me.tbzone2l)
        Me.zone2.Controls.Add(Me.tbzone2)
        Me.zone2.Controls.Add(Me.tbZone2ll)
        Me.zone2.Controls.Add(Me.Label5)
        Me.zone2.Location = New System.Drawing.Point(12, 95)
        Me.zone2.Name = "zone2"
        Me.zone2.Size = New System.Drawing.Size(368, 36)
        Me.zone2.TabIndex = 146
        '
        'cbzone2h2
        '
        Me.cbzone2h2.AutoSize = True
        Me.cbzone2h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone2h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone2h2.Name = "cbzone2h2"
        Me.cbzone2h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone2h2.TabIndex = 124
        Me.cbzone2h2.UseVisualStyleBackColor = True
        '
        'cbzone2h1
        '
        Me.cbzone2h1.AutoSize = True
        Me.cbzone2h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone2h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone2h1.Name = "cbzone2h1"
        Me.cbzone2h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone2h1.TabIndex = 123
        Me.cbzone2h1.UseVisualStyleBackColor = True
        '
        'tbzone2c
        '
        Me.tbzone2c.BackColor = System.Drawing.Color.White
        Me.tbzone2c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone2c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone2c.Name = "tbzone2c"
        Me.tbzone2c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone2c.TabIndex = 118
        Me.tbzone2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone2l
        '
        Me.tbzone2l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone2l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone2l.Location = New System.Drawing.Point(232, 8)
        Me.tbzone2l.Name = "tbzone2l"
        Me.tbzone2l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone2l.TabIndex = 119
        Me.tbzone2l.Text = "kg"
        '
        'tbzone2
        '
        Me.tbzone2.BackColor = System.Drawing.Color.White
        Me.tbzone2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone2.Location = New System.Drawing.Point(46, 3)
        Me.tbzone2.Name = "tbzone2"
        Me.tbzone2.Size = New System.Drawing.Size(72, 27)
        Me.tbzone2.TabIndex = 117
        Me.tbzone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone2ll
        '
        Me.tbZone2ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone2ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone2ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone2ll.Name = "tbZone2ll"
        Me.tbZone2ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone2ll.TabIndex = 117
        Me.tbZone2ll.Text = "kg"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(3, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 20)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zone1
        '
        Me.zone1.Controls.Add(Me.cbzone1h2)
        Me.zone1.Controls.Add(Me.cbzone1h1)
        Me.zone1.Controls.Add(Me.tbzone1c)
        Me.zone1.Controls.Add(Me.tbzone1l)
        Me.zone1.Controls.Add(Me.Label21)
        Me.zone1.Controls.Add(Me.tbzone1)
        Me.zone1.Controls.Add(Me.tbZone1ll)
        Me.zone1.Controls.Add(Me.Label3)
        Me.zone1.Location = New System.Drawing.Point(12, 59)
        Me.zone1.Name = "zone1"
        Me.zone1.Size = New System.Drawing.Size(368, 36)
        Me.zone1.TabIndex = 145
        '
        'cbzone1h2
        '
        Me.cbzone1h2.AutoSize = True
        Me.cbzone1h2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone1h2.Location = New System.Drawing.Point(324, 10)
        Me.cbzone1h2.Name = "cbzone1h2"
        Me.cbzone1h2.Size = New System.Drawing.Size(15, 14)
        Me.cbzone1h2.TabIndex = 122
        Me.cbzone1h2.UseVisualStyleBackColor = True
        '
        'cbzone1h1
        '
        Me.cbzone1h1.AutoSize = True
        Me.cbzone1h1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbzone1h1.Location = New System.Drawing.Point(285, 10)
        Me.cbzone1h1.Name = "cbzone1h1"
        Me.cbzone1h1.Size = New System.Drawing.Size(15, 14)
        Me.cbzone1h1.TabIndex = 121
        Me.cbzone1h1.UseVisualStyleBackColor = True
        '
        'tbzone1c
        '
        Me.tbzone1c.BackColor = System.Drawing.Color.White
        Me.tbzone1c.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone1c.Location = New System.Drawing.Point(153, 3)
        Me.tbzone1c.Name = "tbzone1c"
        Me.tbzone1c.Size = New System.Drawing.Size(72, 27)
        Me.tbzone1c.TabIndex = 119
        Me.tbzone1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbzone1l
        '
        Me.tbzone1l.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbzone1l.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbzone1l.Location = New System.Drawing.Point(231, 8)
        Me.tbzone1l.Name = "tbzone1l"
        Me.tbzone1l.Size = New System.Drawing.Size(41, 20)
        Me.tbzone1l.TabIndex = 120
        Me.tbzone1l.Text = "kg"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label21.Location = New System.Drawing.Point(4, -25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 20)
        Me.Label21.TabIndex = 118
        Me.Label21.Text = "Zone"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbzone1
        '
        Me.tbzone1.BackColor = System.Drawing.Color.White
        Me.tbzone1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbzone1.Location = New System.Drawing.Point(46, 3)
        Me.tbzone1.Name = "tbzone1"
        Me.tbzone1.Size = New System.Drawing.Size(72, 27)
        Me.tbzone1.TabIndex = 116
        Me.tbzone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbZone1ll
        '
        Me.tbZone1ll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZone1ll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbZone1ll.Location = New System.Drawing.Point(121, 8)
        Me.tbZone1ll.Name = "tbZone1ll"
        Me.tbZone1ll.Size = New System.Drawing.Size(41, 20)
        Me.tbZone1ll.TabIndex = 117
        Me.tbZone1ll.Text = "kg"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(3, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 20)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbNO)
        Me.GroupBox2.Controls.Add(Me.rbNC)
        Me.GroupBox2.Controls.Add(Me.pbOpen)
        Me.GroupBox2.Controls.Add(Me.pbClosed)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox2.Location = New System.Drawing.Point(103, 400)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(202, 59)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contact"
        '
        'rbNO
        '
        Me.rbNO.AutoSize = True
        Me.rbNO.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNO.Location = New System.Drawing.Point(67, 24)
        Me.rbNO.Name = "rbNO"
        Me.rbNO.Size = New System.Drawing.Size(56, 23)
        Me.rbNO.TabIndex = 4
        Me.rbNO.TabStop = True
        Me.rbNO.Text = "N/O"
        Me.rbNO.UseVisualStyleBackColor = True
        '
        'rbNC
        '
        Me.rbNC.AutoSize = True
        Me.rbNC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNC.Location = New System.Drawing.Point(7, 23)
        Me.rbNC.Name = "rbNC"
        Me.rbNC.Size = New System.Drawing.Size(54, 23)
        Me.rbNC.TabIndex = 0
        Me.rbNC.TabStop = True
        Me.rbNC.Text = "N/C"
        Me.rbNC.UseVisualStyleBackColor = True
        '
        'pbOpen
        '
        Me.pbOpen.Image = CType(resources.GetObject("pbOpen.Image"), System.Drawing.Image)
        Me.pbOpen.Location = New System.Drawing.Point(67, -11)
        Me.pbOpen.Name = "pbOpen"
        Me.pbOpen.Size = New System.Drawing.Size(93, 41)
        Me.pbOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbOpen.TabIndex = 151
        Me.pbOpen.TabStop = False
        '
        'pbClosed
        '
        Me.pbClosed.Image = CType(resources.GetObject("pbClosed.Image"), System.Drawing.Image)
        Me.pbClosed.Location = New System.Drawing.Point(67, -9)
        Me.pbClosed.Name = "pbClosed"
        Me.pbClosed.Size = New System.Drawing.Size(93, 41)
        Me.pbClosed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbClosed.TabIndex = 152
        Me.pbClosed.TabStop = False
        '
        'pCLL
        '
        Me.pCLL.Controls.Add(Me.tbCLL)
        Me.pCLL.Controls.Add(Me.Label18)
        Me.pCLL.Controls.Add(Me.Label17)
        Me.pCLL.Location = New System.Drawing.Point(103, 288)
        Me.pCLL.Name = "pCLL"
        Me.pCLL.Size = New System.Drawing.Size(177, 57)
        Me.pCLL.TabIndex = 144
        '
        'tbCLL
        '
        Me.tbCLL.BackColor = System.Drawing.Color.White
        Me.tbCLL.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbCLL.Location = New System.Drawing.Point(3, 24)
        Me.tbCLL.Name = "tbCLL"
        Me.tbCLL.Size = New System.Drawing.Size(97, 27)
        Me.tbCLL.TabIndex = 121
        Me.tbCLL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(137, 20)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "Combined limit"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label17.Location = New System.Drawing.Point(97, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 20)
        Me.Label17.TabIndex = 143
        Me.Label17.Text = "kg"
        '
        'pBaud
        '
        Me.pBaud.Controls.Add(Me.Label1)
        Me.pBaud.Controls.Add(Me.cbBaud)
        Me.pBaud.Location = New System.Drawing.Point(628, 180)
        Me.pBaud.Name = "pBaud"
        Me.pBaud.Size = New System.Drawing.Size(205, 33)
        Me.pBaud.TabIndex = 163
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "baud"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbBaud
        '
        Me.cbBaud.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cbBaud.ForeColor = System.Drawing.Color.Black
        Me.cbBaud.FormattingEnabled = True
        Me.cbBaud.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cbBaud.Location = New System.Drawing.Point(71, 0)
        Me.cbBaud.Name = "cbBaud"
        Me.cbBaud.Size = New System.Drawing.Size(123, 27)
        Me.cbBaud.TabIndex = 150
        '
        'cload
        '
        Me.cload.BackColor = System.Drawing.Color.White
        Me.cload.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cload.Location = New System.Drawing.Point(447, 44)
        Me.cload.Name = "cload"
        Me.cload.Size = New System.Drawing.Size(92, 27)
        Me.cload.TabIndex = 162
        '
        'cbSum
        '
        Me.cbSum.AutoSize = True
        Me.cbSum.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbSum.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbSum.Location = New System.Drawing.Point(447, 180)
        Me.cbSum.Name = "cbSum"
        Me.cbSum.Size = New System.Drawing.Size(147, 23)
        Me.cbSum.TabIndex = 161
        Me.cbSum.Text = "Load Summing"
        Me.cbSum.UseVisualStyleBackColor = True
        '
        'cbInputType
        '
        Me.cbInputType.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cbInputType.ForeColor = System.Drawing.Color.Black
        Me.cbInputType.FormattingEnabled = True
        Me.cbInputType.Items.AddRange(New Object() {"mV (4/6 wire cell)", "mA (2 wire cell)", "0-10V", "RS232/485", "Stahl CANBus", "ABUS Q-Link", "X-Scale", "HoistNet", "ABUS F"})
        Me.cbInputType.Location = New System.Drawing.Point(561, 10)
        Me.cbInputType.Name = "cbInputType"
        Me.cbInputType.Size = New System.Drawing.Size(261, 27)
        Me.cbInputType.TabIndex = 160
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(453, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 20)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "Input type"
        '
        'tlload
        '
        Me.tlload.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlload.Location = New System.Drawing.Point(447, 44)
        Me.tlload.Name = "tlload"
        Me.tlload.Size = New System.Drawing.Size(375, 85)
        Me.tlload.TabIndex = 156
        Me.tlload.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lH1)
        Me.Panel2.Controls.Add(Me.reset_count)
        Me.Panel2.Controls.Add(Me.lh7)
        Me.Panel2.Controls.Add(Me.tbOlCount)
        Me.Panel2.Controls.Add(Me.lH6)
        Me.Panel2.Controls.Add(Me.tbOLLast)
        Me.Panel2.Controls.Add(Me.lH2)
        Me.Panel2.Controls.Add(Me.tbEmail)
        Me.Panel2.Controls.Add(Me.lH5)
        Me.Panel2.Controls.Add(Me.lH4)
        Me.Panel2.Controls.Add(Me.lH3)
        Me.Panel2.Controls.Add(Me.lnot2)
        Me.Panel2.Controls.Add(Me.tbOlSize)
        Me.Panel2.Location = New System.Drawing.Point(25, 69)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(406, 229)
        Me.Panel2.TabIndex = 164
        '
        'lH1
        '
        Me.lH1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lH1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH1.Location = New System.Drawing.Point(13, 15)
        Me.lH1.Name = "lH1"
        Me.lH1.Size = New System.Drawing.Size(186, 20)
        Me.lH1.TabIndex = 90
        Me.lH1.Text = "Load Limit History"
        '
        'reset_count
        '
        Me.reset_count.Image = CType(resources.GetObject("reset_count.Image"), System.Drawing.Image)
        Me.reset_count.Location = New System.Drawing.Point(237, 139)
        Me.reset_count.Name = "reset_count"
        Me.reset_count.Size = New System.Drawing.Size(121, 36)
        Me.reset_count.TabIndex = 127
        Me.reset_count.TabStop = False
        '
        'lh7
        '
        Me.lh7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lh7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lh7.Location = New System.Drawing.Point(364, 116)
        Me.lh7.Name = "lh7"
        Me.lh7.Size = New System.Drawing.Size(37, 20)
        Me.lh7.TabIndex = 93
        Me.lh7.Text = "Kg"
        '
        'tbOlCount
        '
        Me.tbOlCount.BackColor = System.Drawing.Color.White
        Me.tbOlCount.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlCount.Location = New System.Drawing.Point(236, 35)
        Me.tbOlCount.Name = "tbOlCount"
        Me.tbOlCount.Size = New System.Drawing.Size(95, 27)
        Me.tbOlCount.TabIndex = 83
        '
        'lH6
        '
        Me.lH6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH6.Location = New System.Drawing.Point(88, 109)
        Me.lH6.Name = "lH6"
        Me.lH6.Size = New System.Drawing.Size(142, 20)
        Me.lH6.TabIndex = 92
        Me.lH6.Text = "The last overload was"
        Me.lH6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOLLast
        '
        Me.tbOLLast.BackColor = System.Drawing.Color.White
        Me.tbOLLast.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLLast.Location = New System.Drawing.Point(236, 109)
        Me.tbOLLast.Name = "tbOLLast"
        Me.tbOLLast.Size = New System.Drawing.Size(122, 27)
        Me.tbOLLast.TabIndex = 91
        '
        'lH2
        '
        Me.lH2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH2.Location = New System.Drawing.Point(3, 42)
        Me.lH2.Name = "lH2"
        Me.lH2.Size = New System.Drawing.Size(224, 20)
        Me.lH2.TabIndex = 84
        Me.lH2.Text = "The load limit has been activated"
        Me.lH2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbEmail
        '
        Me.tbEmail.BackColor = System.Drawing.Color.White
        Me.tbEmail.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbEmail.Location = New System.Drawing.Point(113, 184)
        Me.tbEmail.MaxLength = 59
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(262, 27)
        Me.tbEmail.TabIndex = 95
        '
        'lH5
        '
        Me.lH5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH5.Location = New System.Drawing.Point(364, 79)
        Me.lH5.Name = "lH5"
        Me.lH5.Size = New System.Drawing.Size(37, 20)
        Me.lH5.TabIndex = 88
        Me.lH5.Text = "Kg"
        '
        'lH4
        '
        Me.lH4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH4.Location = New System.Drawing.Point(334, 42)
        Me.lH4.Name = "lH4"
        Me.lH4.Size = New System.Drawing.Size(60, 20)
        Me.lH4.TabIndex = 85
        Me.lH4.Text = "times"
        '
        'lH3
        '
        Me.lH3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lH3.Location = New System.Drawing.Point(61, 79)
        Me.lH3.Name = "lH3"
        Me.lH3.Size = New System.Drawing.Size(169, 20)
        Me.lH3.TabIndex = 87
        Me.lH3.Text = "The biggest overload was"
        Me.lH3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnot2
        '
        Me.lnot2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lnot2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lnot2.Location = New System.Drawing.Point(6, 191)
        Me.lnot2.Name = "lnot2"
        Me.lnot2.Size = New System.Drawing.Size(101, 20)
        Me.lnot2.TabIndex = 96
        Me.lnot2.Text = "Send alerts to"
        Me.lnot2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOlSize
        '
        Me.tbOlSize.BackColor = System.Drawing.Color.White
        Me.tbOlSize.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlSize.Location = New System.Drawing.Point(236, 72)
        Me.tbOlSize.Name = "tbOlSize"
        Me.tbOlSize.Size = New System.Drawing.Size(122, 27)
        Me.tbOlSize.TabIndex = 86
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 500
        '
        'b_Cal
        '
        Me.b_Cal.Image = CType(resources.GetObject("b_Cal.Image"), System.Drawing.Image)
        Me.b_Cal.Location = New System.Drawing.Point(699, 135)
        Me.b_Cal.Name = "b_Cal"
        Me.b_Cal.Size = New System.Drawing.Size(123, 43)
        Me.b_Cal.TabIndex = 159
        Me.b_Cal.TabStop = False
        '
        'b_zero
        '
        Me.b_zero.Image = CType(resources.GetObject("b_zero.Image"), System.Drawing.Image)
        Me.b_zero.Location = New System.Drawing.Point(447, 135)
        Me.b_zero.Name = "b_zero"
        Me.b_zero.Size = New System.Drawing.Size(122, 39)
        Me.b_zero.TabIndex = 158
        Me.b_zero.TabStop = False
        '
        'pbShade
        '
        Me.pbShade.BackColor = System.Drawing.Color.Transparent
        Me.pbShade.Image = CType(resources.GetObject("pbShade.Image"), System.Drawing.Image)
        Me.pbShade.Location = New System.Drawing.Point(180, 426)
        Me.pbShade.Name = "pbShade"
        Me.pbShade.Size = New System.Drawing.Size(51, 36)
        Me.pbShade.TabIndex = 154
        Me.pbShade.TabStop = False
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(12, 430)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 151
        Me.pbManual.TabStop = False
        '
        'gbTrafficLite
        '
        Me.gbTrafficLite.Controls.Add(Me.GroupBox5)
        Me.gbTrafficLite.Controls.Add(Me.GroupBox4)
        Me.gbTrafficLite.Controls.Add(Me.GroupBox3)
        Me.gbTrafficLite.Controls.Add(Me.Label31)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad3)
        Me.gbTrafficLite.Controls.Add(Me.Label29)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad2)
        Me.gbTrafficLite.Controls.Add(Me.Label28)
        Me.gbTrafficLite.Controls.Add(Me.Label27)
        Me.gbTrafficLite.Controls.Add(Me.Label26)
        Me.gbTrafficLite.Controls.Add(Me.Label24)
        Me.gbTrafficLite.Controls.Add(Me.lu1)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad1)
        Me.gbTrafficLite.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gbTrafficLite.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbTrafficLite.Location = New System.Drawing.Point(443, 325)
        Me.gbTrafficLite.Name = "gbTrafficLite"
        Me.gbTrafficLite.Size = New System.Drawing.Size(375, 150)
        Me.gbTrafficLite.TabIndex = 152
        Me.gbTrafficLite.TabStop = False
        Me.gbTrafficLite.Text = "Traffic Lite"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbTLNO3)
        Me.GroupBox5.Controls.Add(Me.rbTLNC3)
        Me.GroupBox5.Location = New System.Drawing.Point(205, 109)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(90, 33)
        Me.GroupBox5.TabIndex = 169
        Me.GroupBox5.TabStop = False
        '
        'rbTLNO3
        '
        Me.rbTLNO3.AutoSize = True
        Me.rbTLNO3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNO3.Location = New System.Drawing.Point(57, 15)
        Me.rbTLNO3.Name = "rbTLNO3"
        Me.rbTLNO3.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNO3.TabIndex = 155
        Me.rbTLNO3.TabStop = True
        Me.rbTLNO3.UseVisualStyleBackColor = True
        '
        'rbTLNC3
        '
        Me.rbTLNC3.AutoSize = True
        Me.rbTLNC3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNC3.Location = New System.Drawing.Point(8, 15)
        Me.rbTLNC3.Name = "rbTLNC3"
        Me.rbTLNC3.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNC3.TabIndex = 154
        Me.rbTLNC3.TabStop = True
        Me.rbTLNC3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbTLNO2)
        Me.GroupBox4.Controls.Add(Me.rbTLNC2)
        Me.GroupBox4.Location = New System.Drawing.Point(205, 76)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(90, 33)
        Me.GroupBox4.TabIndex = 168
        Me.GroupBox4.TabStop = False
        '
        'rbTLNO2
        '
        Me.rbTLNO2.AutoSize = True
        Me.rbTLNO2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNO2.Location = New System.Drawing.Point(57, 15)
        Me.rbTLNO2.Name = "rbTLNO2"
        Me.rbTLNO2.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNO2.TabIndex = 155
        Me.rbTLNO2.TabStop = True
        Me.rbTLNO2.UseVisualStyleBackColor = True
        '
        'rbTLNC2
        '
        Me.rbTLNC2.AutoSize = True
        Me.rbTLNC2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNC2.Location = New System.Drawing.Point(8, 15)
        Me.rbTLNC2.Name = "rbTLNC2"
        Me.rbTLNC2.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNC2.TabIndex = 154
        Me.rbTLNC2.TabStop = True
        Me.rbTLNC2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbTLNO1)
        Me.GroupBox3.Controls.Add(Me.rbTLNC1)
        Me.GroupBox3.Location = New System.Drawing.Point(204, 46)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(90, 33)
        Me.GroupBox3.TabIndex = 167
        Me.GroupBox3.TabStop = False
        '
        'rbTLNO1
        '
        Me.rbTLNO1.AutoSize = True
        Me.rbTLNO1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNO1.Location = New System.Drawing.Point(57, 15)
        Me.rbTLNO1.Name = "rbTLNO1"
        Me.rbTLNO1.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNO1.TabIndex = 155
        Me.rbTLNO1.TabStop = True
        Me.rbTLNO1.UseVisualStyleBackColor = True
        '
        'rbTLNC1
        '
        Me.rbTLNC1.AutoSize = True
        Me.rbTLNC1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTLNC1.Location = New System.Drawing.Point(8, 15)
        Me.rbTLNC1.Name = "rbTLNC1"
        Me.rbTLNC1.Size = New System.Drawing.Size(14, 13)
        Me.rbTLNC1.TabIndex = 154
        Me.rbTLNC1.TabStop = True
        Me.rbTLNC1.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label31.Location = New System.Drawing.Point(48, 121)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 20)
        Me.Label31.TabIndex = 166
        Me.Label31.Text = "3"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTLLoad3
        '
        Me.tbTLLoad3.BackColor = System.Drawing.Color.White
        Me.tbTLLoad3.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbTLLoad3.ForeColor = System.Drawing.Color.Gray
        Me.tbTLLoad3.Location = New System.Drawing.Point(82, 118)
        Me.tbTLLoad3.Name = "tbTLLoad3"
        Me.tbTLLoad3.Size = New System.Drawing.Size(116, 27)
        Me.tbTLLoad3.TabIndex = 163
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label29.Location = New System.Drawing.Point(48, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 20)
        Me.Label29.TabIndex = 161
        Me.Label29.Text = "2"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTLLoad2
        '
        Me.tbTLLoad2.BackColor = System.Drawing.Color.White
        Me.tbTLLoad2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbTLLoad2.ForeColor = System.Drawing.Color.Gray
        Me.tbTLLoad2.Location = New System.Drawing.Point(82, 85)
        Me.tbTLLoad2.Name = "tbTLLoad2"
        Me.tbTLLoad2.Size = New System.Drawing.Size(116, 27)
        Me.tbTLLoad2.TabIndex = 158
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label28.Location = New System.Drawing.Point(48, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 20)
        Me.Label28.TabIndex = 156
        Me.Label28.Text = "1"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label27.Location = New System.Drawing.Point(250, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 20)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "N/O"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label26.Location = New System.Drawing.Point(204, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 20)
        Me.Label26.TabIndex = 152
        Me.Label26.Text = "N/C"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label24.Location = New System.Drawing.Point(6, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 20)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "SetPoint"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lu1
        '
        Me.lu1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lu1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lu1.Location = New System.Drawing.Point(89, 24)
        Me.lu1.Name = "lu1"
        Me.lu1.Size = New System.Drawing.Size(109, 20)
        Me.lu1.TabIndex = 128
        Me.lu1.Text = "Load (kg)"
        '
        'tbTLLoad1
        '
        Me.tbTLLoad1.BackColor = System.Drawing.Color.White
        Me.tbTLLoad1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbTLLoad1.ForeColor = System.Drawing.Color.Gray
        Me.tbTLLoad1.Location = New System.Drawing.Point(82, 52)
        Me.tbTLLoad1.Name = "tbTLLoad1"
        Me.tbTLLoad1.Size = New System.Drawing.Size(116, 27)
        Me.tbTLLoad1.TabIndex = 136
        '
        'gbUnits
        '
        Me.gbUnits.Controls.Add(Me.rbmlb)
        Me.gbUnits.Controls.Add(Me.rbmKg)
        Me.gbUnits.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbUnits.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbUnits.Location = New System.Drawing.Point(314, 325)
        Me.gbUnits.Name = "gbUnits"
        Me.gbUnits.Size = New System.Drawing.Size(70, 85)
        Me.gbUnits.TabIndex = 165
        Me.gbUnits.TabStop = False
        Me.gbUnits.Text = "Units"
        '
        'rbmlb
        '
        Me.rbmlb.AutoSize = True
        Me.rbmlb.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbmlb.Location = New System.Drawing.Point(3, 51)
        Me.rbmlb.Name = "rbmlb"
        Me.rbmlb.Size = New System.Drawing.Size(40, 23)
        Me.rbmlb.TabIndex = 6
        Me.rbmlb.Text = "lb"
        Me.rbmlb.UseVisualStyleBackColor = True
        '
        'rbmKg
        '
        Me.rbmKg.AutoSize = True
        Me.rbmKg.Checked = True
        Me.rbmKg.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbmKg.Location = New System.Drawing.Point(3, 22)
        Me.rbmKg.Name = "rbmKg"
        Me.rbmKg.Size = New System.Drawing.Size(45, 23)
        Me.rbmKg.TabIndex = 5
        Me.rbmKg.TabStop = True
        Me.rbmKg.Text = "Kg"
        Me.rbmKg.UseVisualStyleBackColor = True
        '
        'MaxoutDX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1238, 479)
        Me.Controls.Add(Me.gbUnits)
        Me.Controls.Add(Me.gbTrafficLite)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pBaud)
        Me.Controls.Add(Me.cload)
        Me.Controls.Add(Me.cbSum)
        Me.Controls.Add(Me.cbInputType)
        Me.Controls.Add(Me.b_Cal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tlload)
        Me.Controls.Add(Me.gbvoltage)
        Me.Controls.Add(Me.b_zero)
        Me.Controls.Add(Me.gbHoistNet)
        Me.Controls.Add(Me.pbShade)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "MaxoutDX"
        Me.Text = "MaxoutDX"
        Me.gbvoltage.ResumeLayout(False)
        Me.gbvoltage.PerformLayout()
        Me.gbHoistNet.ResumeLayout(False)
        Me.gbHoistNet.PerformLayout()
        Me.pchan2.ResumeLayout(False)
        Me.pchan2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.zone6.ResumeLayout(False)
        Me.zone6.PerformLayout()
        Me.zone5.ResumeLayout(False)
        Me.zone5.PerformLayout()
        Me.zone4.ResumeLayout(False)
        Me.zone4.PerformLayout()
        Me.zone3.ResumeLayout(False)
        Me.zone3.PerformLayout()
        Me.zone2.ResumeLayout(False)
        Me.zone2.PerformLayout()
        Me.zone1.ResumeLayout(False)
        Me.zone1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCLL.ResumeLayout(False)
        Me.pCLL.PerformLayout()
        Me.pBaud.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrafficLite.ResumeLayout(False)
        Me.gbTrafficLite.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbUnits.ResumeLayout(False)
        Me.gbUnits.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
#End Region
