Partial Class XL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XL))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.pbManual = New System.Windows.Forms.PictureBox
        Me.pbCheckit = New System.Windows.Forms.PictureBox
        Me.pbar = New System.Windows.Forms.ProgressBar
        Me.tb_fw = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tb_Lifts = New System.Windows.Forms.TextBox
        Me.b_upload = New System.Windows.Forms.Button
        Me.tb_SN = New System.Windows.Forms.TextBox
        Me.tb_Date = New System.Windows.Forms.TextBox
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Main = New System.Windows.Forms.TabPage
        Me.tb_H1_BTStatus = New System.Windows.Forms.TextBox
        Me.tb_H1_WhichLogger = New System.Windows.Forms.TextBox
        Me.b_H1_PickLogger = New System.Windows.Forms.Button
        Me.bControlPro = New System.Windows.Forms.Button
        Me.pb_h1_raw = New System.Windows.Forms.ProgressBar
        Me.pb_h1_red = New System.Windows.Forms.PictureBox
        Me.tb_h1_gain = New System.Windows.Forms.TrackBar
        Me.b_h1_reset = New System.Windows.Forms.Button
        Me.b_h1_cal = New System.Windows.Forms.Button
        Me.b_h1_zero = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tb_h1_load = New System.Windows.Forms.TextBox
        Me.h1_mode = New System.Windows.Forms.Panel
        Me.rb_h1_Remote = New System.Windows.Forms.RadioButton
        Me.rb_h1_FLink = New System.Windows.Forms.RadioButton
        Me.rb_h1_Qlink = New System.Windows.Forms.RadioButton
        Me.rb_h1_strain = New System.Windows.Forms.RadioButton
        Me.rb_h1_010 = New System.Windows.Forms.RadioButton
        Me.rb_h1_420 = New System.Windows.Forms.RadioButton
        Me.lH1Gain = New System.Windows.Forms.Label
        Me.Aux = New System.Windows.Forms.TabPage
        Me.tb_h2_btStatus = New System.Windows.Forms.TextBox
        Me.tb_h2_WhichLogger = New System.Windows.Forms.TextBox
        Me.b_h2_picklogger = New System.Windows.Forms.Button
        Me.b_h2_ControlPro = New System.Windows.Forms.Button
        Me.pb_h2_raw = New System.Windows.Forms.ProgressBar
        Me.pb_h2_red = New System.Windows.Forms.PictureBox
        Me.tb_h2_gain = New System.Windows.Forms.TrackBar
        Me.b_h2_reset = New System.Windows.Forms.Button
        Me.b_h2_cal = New System.Windows.Forms.Button
        Me.b_h2_zero = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb_h2_load = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.h2_mode = New System.Windows.Forms.Panel
        Me.rb_h2_remote = New System.Windows.Forms.RadioButton
        Me.rb_h2_FLink = New System.Windows.Forms.RadioButton
        Me.rb_h2_QLink = New System.Windows.Forms.RadioButton
        Me.rb_h2_strain = New System.Windows.Forms.RadioButton
        Me.rb_h2_010 = New System.Windows.Forms.RadioButton
        Me.rb_h2_420 = New System.Windows.Forms.RadioButton
        Me.lH2Gain = New System.Windows.Forms.Label
        Me.Comms = New System.Windows.Forms.TabPage
        Me.pbWiFi = New System.Windows.Forms.PictureBox
        Me.pbConnect6 = New System.Windows.Forms.PictureBox
        Me.pbConnect5 = New System.Windows.Forms.PictureBox
        Me.pbConnect4 = New System.Windows.Forms.PictureBox
        Me.pbConnect3 = New System.Windows.Forms.PictureBox
        Me.pbConnect2 = New System.Windows.Forms.PictureBox
        Me.tb_WAN_Satus = New System.Windows.Forms.TextBox
        Me.pbConnect1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.sig0 = New System.Windows.Forms.PictureBox
        Me.tb_password = New System.Windows.Forms.TextBox
        Me.lPasswd = New System.Windows.Forms.Label
        Me.tb_userID = New System.Windows.Forms.TextBox
        Me.lUser = New System.Windows.Forms.Label
        Me.tb_APN = New System.Windows.Forms.TextBox
        Me.lAPN = New System.Windows.Forms.Label
        Me.sig5 = New System.Windows.Forms.PictureBox
        Me.sig4 = New System.Windows.Forms.PictureBox
        Me.sig3 = New System.Windows.Forms.PictureBox
        Me.sig2 = New System.Windows.Forms.PictureBox
        Me.sig1 = New System.Windows.Forms.PictureBox
        Me.Inputs = New System.Windows.Forms.TabPage
        Me.cbHVDC = New System.Windows.Forms.CheckBox
        Me.bmodbus = New System.Windows.Forms.Button
        Me.cmbDebounce = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cb_movefast = New System.Windows.Forms.CheckBox
        Me.cbToggleAux = New System.Windows.Forms.CheckBox
        Me.cbAux = New System.Windows.Forms.CheckBox
        Me.cbOR = New System.Windows.Forms.CheckBox
        Me.cbMagnet = New System.Windows.Forms.CheckBox
        Me.cbnsfast = New System.Windows.Forms.CheckBox
        Me.cbewfast = New System.Windows.Forms.CheckBox
        Me.cbnorth = New System.Windows.Forms.CheckBox
        Me.cbeast = New System.Windows.Forms.CheckBox
        Me.cbsouth = New System.Windows.Forms.CheckBox
        Me.cbh2dn = New System.Windows.Forms.CheckBox
        Me.cbh2fast = New System.Windows.Forms.CheckBox
        Me.cbh2up = New System.Windows.Forms.CheckBox
        Me.cbh1dn = New System.Windows.Forms.CheckBox
        Me.cbh1fast = New System.Windows.Forms.CheckBox
        Me.cbwest = New System.Windows.Forms.CheckBox
        Me.cbh1up = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Limits = New System.Windows.Forms.TabPage
        Me.cb_h2_SidePull = New System.Windows.Forms.CheckBox
        Me.cb_h1_sidepull = New System.Windows.Forms.CheckBox
        Me.cbauxlim2 = New System.Windows.Forms.CheckBox
        Me.cbauxlim = New System.Windows.Forms.CheckBox
        Me.cbnorthlim = New System.Windows.Forms.CheckBox
        Me.cbeastlim = New System.Windows.Forms.CheckBox
        Me.cbsouthlim = New System.Windows.Forms.CheckBox
        Me.cbbl2 = New System.Windows.Forms.CheckBox
        Me.cbtl2 = New System.Windows.Forms.CheckBox
        Me.cbbl1 = New System.Windows.Forms.CheckBox
        Me.cbwestlim = New System.Windows.Forms.CheckBox
        Me.cbtl1 = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lTravel = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.oloads = New System.Windows.Forms.TabPage
        Me.Label39 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbNC = New System.Windows.Forms.RadioButton
        Me.rbNO = New System.Windows.Forms.RadioButton
        Me.tb_lo_explain = New System.Windows.Forms.TextBox
        Me.tb_ol_sens = New System.Windows.Forms.TrackBar
        Me.Label37 = New System.Windows.Forms.Label
        Me.cbLocked = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.tb_lo_pct = New System.Windows.Forms.TrackBar
        Me.tb_cb_ol = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb_h2_ol = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tb_h1_ol = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Reset = New System.Windows.Forms.TabPage
        Me.Label40 = New System.Windows.Forms.Label
        Me.bTestCard = New System.Windows.Forms.Button
        Me.lFormatting = New System.Windows.Forms.Label
        Me.pberase = New System.Windows.Forms.ProgressBar
        Me.Label38 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bRecordService = New System.Windows.Forms.Button
        Me.tbServiceRef = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lSSID = New System.Windows.Forms.Label
        Me.lPassPhrase = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main.SuspendLayout()
        CType(Me.pb_h1_red, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_h1_gain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.h1_mode.SuspendLayout()
        Me.Aux.SuspendLayout()
        CType(Me.pb_h2_red, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_h2_gain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.h2_mode.SuspendLayout()
        Me.Comms.SuspendLayout()
        CType(Me.pbWiFi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConnect1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sig1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Inputs.SuspendLayout()
        Me.Limits.SuspendLayout()
        Me.oloads.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tb_ol_sens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_lo_pct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Reset.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.General)
        Me.TabControl1.Controls.Add(Me.Main)
        Me.TabControl1.Controls.Add(Me.Aux)
        Me.TabControl1.Controls.Add(Me.Comms)
        Me.TabControl1.Controls.Add(Me.Inputs)
        Me.TabControl1.Controls.Add(Me.Limits)
        Me.TabControl1.Controls.Add(Me.oloads)
        Me.TabControl1.Controls.Add(Me.Reset)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(383, 268)
        Me.TabControl1.TabIndex = 0
        '
        'General
        '
        Me.General.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.pbCheckit)
        Me.General.Controls.Add(Me.pbar)
        Me.General.Controls.Add(Me.tb_fw)
        Me.General.Controls.Add(Me.Label14)
        Me.General.Controls.Add(Me.tb_Lifts)
        Me.General.Controls.Add(Me.b_upload)
        Me.General.Controls.Add(Me.tb_SN)
        Me.General.Controls.Add(Me.tb_Date)
        Me.General.Controls.Add(Me.tb_Equipment_ID)
        Me.General.Controls.Add(Me.Label7)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.Label2)
        Me.General.Controls.Add(Me.Label3)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(375, 242)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(48, 202)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 64
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(8, 211)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 39
        Me.pbCheckit.TabStop = False
        '
        'pbar
        '
        Me.pbar.Location = New System.Drawing.Point(131, 160)
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(231, 20)
        Me.pbar.TabIndex = 33
        Me.pbar.Visible = False
        '
        'tb_fw
        '
        Me.tb_fw.BackColor = System.Drawing.Color.Silver
        Me.tb_fw.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_fw.Location = New System.Drawing.Point(19, 153)
        Me.tb_fw.Name = "tb_fw"
        Me.tb_fw.Size = New System.Drawing.Size(87, 27)
        Me.tb_fw.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(16, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Firmware"
        '
        'tb_Lifts
        '
        Me.tb_Lifts.BackColor = System.Drawing.Color.Silver
        Me.tb_Lifts.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Lifts.Location = New System.Drawing.Point(230, 28)
        Me.tb_Lifts.Name = "tb_Lifts"
        Me.tb_Lifts.Size = New System.Drawing.Size(87, 27)
        Me.tb_Lifts.TabIndex = 20
        '
        'b_upload
        '
        Me.b_upload.Location = New System.Drawing.Point(301, 211)
        Me.b_upload.Name = "b_upload"
        Me.b_upload.Size = New System.Drawing.Size(71, 28)
        Me.b_upload.TabIndex = 18
        Me.b_upload.Text = "Upload"
        '
        'tb_SN
        '
        Me.tb_SN.BackColor = System.Drawing.Color.White
        Me.tb_SN.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_SN.Location = New System.Drawing.Point(232, 91)
        Me.tb_SN.Name = "tb_SN"
        Me.tb_SN.Size = New System.Drawing.Size(87, 27)
        Me.tb_SN.TabIndex = 14
        '
        'tb_Date
        '
        Me.tb_Date.BackColor = System.Drawing.Color.Silver
        Me.tb_Date.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Date.Location = New System.Drawing.Point(19, 91)
        Me.tb_Date.Name = "tb_Date"
        Me.tb_Date.Size = New System.Drawing.Size(187, 27)
        Me.tb_Date.TabIndex = 11
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(19, 28)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(187, 27)
        Me.tb_Equipment_ID.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(0, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Equipment"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Date/Time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(213, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Serial Number"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(229, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Logged moves"
        '
        'Main
        '
        Me.Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Main.Controls.Add(Me.tb_H1_BTStatus)
        Me.Main.Controls.Add(Me.tb_H1_WhichLogger)
        Me.Main.Controls.Add(Me.b_H1_PickLogger)
        Me.Main.Controls.Add(Me.bControlPro)
        Me.Main.Controls.Add(Me.pb_h1_raw)
        Me.Main.Controls.Add(Me.pb_h1_red)
        Me.Main.Controls.Add(Me.tb_h1_gain)
        Me.Main.Controls.Add(Me.b_h1_reset)
        Me.Main.Controls.Add(Me.b_h1_cal)
        Me.Main.Controls.Add(Me.b_h1_zero)
        Me.Main.Controls.Add(Me.Label5)
        Me.Main.Controls.Add(Me.tb_h1_load)
        Me.Main.Controls.Add(Me.h1_mode)
        Me.Main.Controls.Add(Me.lH1Gain)
        Me.Main.Location = New System.Drawing.Point(4, 22)
        Me.Main.Name = "Main"
        Me.Main.Size = New System.Drawing.Size(375, 242)
        Me.Main.TabIndex = 1
        Me.Main.Text = "Main"
        '
        'tb_H1_BTStatus
        '
        Me.tb_H1_BTStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tb_H1_BTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_H1_BTStatus.Enabled = False
        Me.tb_H1_BTStatus.ForeColor = System.Drawing.Color.Black
        Me.tb_H1_BTStatus.Location = New System.Drawing.Point(42, 109)
        Me.tb_H1_BTStatus.Name = "tb_H1_BTStatus"
        Me.tb_H1_BTStatus.Size = New System.Drawing.Size(187, 13)
        Me.tb_H1_BTStatus.TabIndex = 50
        '
        'tb_H1_WhichLogger
        '
        Me.tb_H1_WhichLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_H1_WhichLogger.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_H1_WhichLogger.Enabled = False
        Me.tb_H1_WhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tb_H1_WhichLogger.Location = New System.Drawing.Point(42, 90)
        Me.tb_H1_WhichLogger.Name = "tb_H1_WhichLogger"
        Me.tb_H1_WhichLogger.Size = New System.Drawing.Size(187, 13)
        Me.tb_H1_WhichLogger.TabIndex = 49
        '
        'b_H1_PickLogger
        '
        Me.b_H1_PickLogger.Location = New System.Drawing.Point(239, 90)
        Me.b_H1_PickLogger.Name = "b_H1_PickLogger"
        Me.b_H1_PickLogger.Size = New System.Drawing.Size(79, 26)
        Me.b_H1_PickLogger.TabIndex = 48
        Me.b_H1_PickLogger.Text = "Bind"
        '
        'bControlPro
        '
        Me.bControlPro.Location = New System.Drawing.Point(285, 211)
        Me.bControlPro.Name = "bControlPro"
        Me.bControlPro.Size = New System.Drawing.Size(87, 25)
        Me.bControlPro.TabIndex = 44
        Me.bControlPro.Text = "Control Pro"
        '
        'pb_h1_raw
        '
        Me.pb_h1_raw.Location = New System.Drawing.Point(63, 208)
        Me.pb_h1_raw.Maximum = 32768
        Me.pb_h1_raw.Name = "pb_h1_raw"
        Me.pb_h1_raw.Size = New System.Drawing.Size(165, 9)
        Me.pb_h1_raw.TabIndex = 0
        '
        'pb_h1_red
        '
        Me.pb_h1_red.BackColor = System.Drawing.Color.Red
        Me.pb_h1_red.Location = New System.Drawing.Point(60, 206)
        Me.pb_h1_red.Name = "pb_h1_red"
        Me.pb_h1_red.Size = New System.Drawing.Size(171, 13)
        Me.pb_h1_red.TabIndex = 1
        Me.pb_h1_red.TabStop = False
        Me.pb_h1_red.Visible = False
        '
        'tb_h1_gain
        '
        Me.tb_h1_gain.LargeChange = 1
        Me.tb_h1_gain.Location = New System.Drawing.Point(60, 96)
        Me.tb_h1_gain.Maximum = 4
        Me.tb_h1_gain.Name = "tb_h1_gain"
        Me.tb_h1_gain.Size = New System.Drawing.Size(258, 45)
        Me.tb_h1_gain.TabIndex = 34
        Me.tb_h1_gain.Value = 1
        '
        'b_h1_reset
        '
        Me.b_h1_reset.Location = New System.Drawing.Point(332, 180)
        Me.b_h1_reset.Name = "b_h1_reset"
        Me.b_h1_reset.Size = New System.Drawing.Size(21, 25)
        Me.b_h1_reset.TabIndex = 16
        Me.b_h1_reset.Text = "!"
        '
        'b_h1_cal
        '
        Me.b_h1_cal.Location = New System.Drawing.Point(285, 180)
        Me.b_h1_cal.Name = "b_h1_cal"
        Me.b_h1_cal.Size = New System.Drawing.Size(33, 25)
        Me.b_h1_cal.TabIndex = 15
        Me.b_h1_cal.Text = "Cal"
        '
        'b_h1_zero
        '
        Me.b_h1_zero.Location = New System.Drawing.Point(285, 147)
        Me.b_h1_zero.Name = "b_h1_zero"
        Me.b_h1_zero.Size = New System.Drawing.Size(50, 25)
        Me.b_h1_zero.TabIndex = 14
        Me.b_h1_zero.Text = "Zero"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(7, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 20)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Input"
        '
        'tb_h1_load
        '
        Me.tb_h1_load.BackColor = System.Drawing.Color.White
        Me.tb_h1_load.Font = New System.Drawing.Font("Tahoma", 28.0!, System.Drawing.FontStyle.Bold)
        Me.tb_h1_load.Location = New System.Drawing.Point(60, 147)
        Me.tb_h1_load.Name = "tb_h1_load"
        Me.tb_h1_load.Size = New System.Drawing.Size(171, 53)
        Me.tb_h1_load.TabIndex = 10
        '
        'h1_mode
        '
        Me.h1_mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.h1_mode.Controls.Add(Me.rb_h1_Remote)
        Me.h1_mode.Controls.Add(Me.rb_h1_FLink)
        Me.h1_mode.Controls.Add(Me.rb_h1_Qlink)
        Me.h1_mode.Controls.Add(Me.rb_h1_strain)
        Me.h1_mode.Controls.Add(Me.rb_h1_010)
        Me.h1_mode.Controls.Add(Me.rb_h1_420)
        Me.h1_mode.Location = New System.Drawing.Point(7, 24)
        Me.h1_mode.Name = "h1_mode"
        Me.h1_mode.Size = New System.Drawing.Size(365, 45)
        Me.h1_mode.TabIndex = 42
        '
        'rb_h1_Remote
        '
        Me.rb_h1_Remote.Location = New System.Drawing.Point(278, 14)
        Me.rb_h1_Remote.Name = "rb_h1_Remote"
        Me.rb_h1_Remote.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_Remote.TabIndex = 5
        Me.rb_h1_Remote.Text = "HoistNet"
        '
        'rb_h1_FLink
        '
        Me.rb_h1_FLink.Location = New System.Drawing.Point(220, 14)
        Me.rb_h1_FLink.Name = "rb_h1_FLink"
        Me.rb_h1_FLink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_FLink.TabIndex = 4
        Me.rb_h1_FLink.Text = "Abus F"
        '
        'rb_h1_Qlink
        '
        Me.rb_h1_Qlink.Location = New System.Drawing.Point(159, 14)
        Me.rb_h1_Qlink.Name = "rb_h1_Qlink"
        Me.rb_h1_Qlink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_Qlink.TabIndex = 3
        Me.rb_h1_Qlink.Text = "Abus Q"
        '
        'rb_h1_strain
        '
        Me.rb_h1_strain.Location = New System.Drawing.Point(121, 14)
        Me.rb_h1_strain.Name = "rb_h1_strain"
        Me.rb_h1_strain.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_strain.TabIndex = 2
        Me.rb_h1_strain.Text = "mV"
        '
        'rb_h1_010
        '
        Me.rb_h1_010.Location = New System.Drawing.Point(68, 14)
        Me.rb_h1_010.Name = "rb_h1_010"
        Me.rb_h1_010.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_010.TabIndex = 1
        Me.rb_h1_010.Text = "0-10V"
        '
        'rb_h1_420
        '
        Me.rb_h1_420.Location = New System.Drawing.Point(7, 14)
        Me.rb_h1_420.Name = "rb_h1_420"
        Me.rb_h1_420.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_420.TabIndex = 0
        Me.rb_h1_420.Text = "4-20mA"
        '
        'lH1Gain
        '
        Me.lH1Gain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH1Gain.Location = New System.Drawing.Point(10, 96)
        Me.lH1Gain.Name = "lH1Gain"
        Me.lH1Gain.Size = New System.Drawing.Size(44, 20)
        Me.lH1Gain.TabIndex = 43
        Me.lH1Gain.Text = "Gain"
        '
        'Aux
        '
        Me.Aux.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Aux.Controls.Add(Me.tb_h2_btStatus)
        Me.Aux.Controls.Add(Me.tb_h2_WhichLogger)
        Me.Aux.Controls.Add(Me.b_h2_picklogger)
        Me.Aux.Controls.Add(Me.b_h2_ControlPro)
        Me.Aux.Controls.Add(Me.pb_h2_raw)
        Me.Aux.Controls.Add(Me.pb_h2_red)
        Me.Aux.Controls.Add(Me.tb_h2_gain)
        Me.Aux.Controls.Add(Me.b_h2_reset)
        Me.Aux.Controls.Add(Me.b_h2_cal)
        Me.Aux.Controls.Add(Me.b_h2_zero)
        Me.Aux.Controls.Add(Me.Label9)
        Me.Aux.Controls.Add(Me.tb_h2_load)
        Me.Aux.Controls.Add(Me.Label10)
        Me.Aux.Controls.Add(Me.h2_mode)
        Me.Aux.Controls.Add(Me.lH2Gain)
        Me.Aux.Location = New System.Drawing.Point(4, 22)
        Me.Aux.Name = "Aux"
        Me.Aux.Size = New System.Drawing.Size(375, 242)
        Me.Aux.TabIndex = 2
        Me.Aux.Text = "Aux"
        '
        'tb_h2_btStatus
        '
        Me.tb_h2_btStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tb_h2_btStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_h2_btStatus.Enabled = False
        Me.tb_h2_btStatus.ForeColor = System.Drawing.Color.Black
        Me.tb_h2_btStatus.Location = New System.Drawing.Point(42, 109)
        Me.tb_h2_btStatus.Name = "tb_h2_btStatus"
        Me.tb_h2_btStatus.Size = New System.Drawing.Size(187, 13)
        Me.tb_h2_btStatus.TabIndex = 53
        '
        'tb_h2_WhichLogger
        '
        Me.tb_h2_WhichLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_h2_WhichLogger.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_h2_WhichLogger.Enabled = False
        Me.tb_h2_WhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tb_h2_WhichLogger.Location = New System.Drawing.Point(42, 90)
        Me.tb_h2_WhichLogger.Name = "tb_h2_WhichLogger"
        Me.tb_h2_WhichLogger.Size = New System.Drawing.Size(187, 13)
        Me.tb_h2_WhichLogger.TabIndex = 52
        '
        'b_h2_picklogger
        '
        Me.b_h2_picklogger.Location = New System.Drawing.Point(239, 90)
        Me.b_h2_picklogger.Name = "b_h2_picklogger"
        Me.b_h2_picklogger.Size = New System.Drawing.Size(79, 26)
        Me.b_h2_picklogger.TabIndex = 51
        Me.b_h2_picklogger.Text = "Bind"
        '
        'b_h2_ControlPro
        '
        Me.b_h2_ControlPro.Location = New System.Drawing.Point(285, 211)
        Me.b_h2_ControlPro.Name = "b_h2_ControlPro"
        Me.b_h2_ControlPro.Size = New System.Drawing.Size(87, 25)
        Me.b_h2_ControlPro.TabIndex = 45
        Me.b_h2_ControlPro.Text = "Control Pro"
        '
        'pb_h2_raw
        '
        Me.pb_h2_raw.Location = New System.Drawing.Point(63, 208)
        Me.pb_h2_raw.Maximum = 32768
        Me.pb_h2_raw.Name = "pb_h2_raw"
        Me.pb_h2_raw.Size = New System.Drawing.Size(165, 9)
        Me.pb_h2_raw.TabIndex = 0
        '
        'pb_h2_red
        '
        Me.pb_h2_red.BackColor = System.Drawing.Color.Red
        Me.pb_h2_red.Location = New System.Drawing.Point(60, 206)
        Me.pb_h2_red.Name = "pb_h2_red"
        Me.pb_h2_red.Size = New System.Drawing.Size(171, 13)
        Me.pb_h2_red.TabIndex = 1
        Me.pb_h2_red.TabStop = False
        Me.pb_h2_red.Visible = False
        '
        'tb_h2_gain
        '
        Me.tb_h2_gain.LargeChange = 1
        Me.tb_h2_gain.Location = New System.Drawing.Point(60, 96)
        Me.tb_h2_gain.Maximum = 4
        Me.tb_h2_gain.Name = "tb_h2_gain"
        Me.tb_h2_gain.Size = New System.Drawing.Size(258, 45)
        Me.tb_h2_gain.TabIndex = 32
        Me.tb_h2_gain.Value = 1
        '
        'b_h2_reset
        '
        Me.b_h2_reset.Location = New System.Drawing.Point(332, 180)
        Me.b_h2_reset.Name = "b_h2_reset"
        Me.b_h2_reset.Size = New System.Drawing.Size(21, 25)
        Me.b_h2_reset.TabIndex = 26
        Me.b_h2_reset.Text = "!"
        '
        'b_h2_cal
        '
        Me.b_h2_cal.Location = New System.Drawing.Point(285, 180)
        Me.b_h2_cal.Name = "b_h2_cal"
        Me.b_h2_cal.Size = New System.Drawing.Size(33, 25)
        Me.b_h2_cal.TabIndex = 25
        Me.b_h2_cal.Text = "Cal"
        '
        'b_h2_zero
        '
        Me.b_h2_zero.Location = New System.Drawing.Point(285, 147)
        Me.b_h2_zero.Name = "b_h2_zero"
        Me.b_h2_zero.Size = New System.Drawing.Size(50, 25)
        Me.b_h2_zero.TabIndex = 24
        Me.b_h2_zero.Text = "Zero"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(7, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 20)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Input"
        '
        'tb_h2_load
        '
        Me.tb_h2_load.BackColor = System.Drawing.Color.White
        Me.tb_h2_load.Font = New System.Drawing.Font("Tahoma", 28.0!, System.Drawing.FontStyle.Bold)
        Me.tb_h2_load.Location = New System.Drawing.Point(60, 147)
        Me.tb_h2_load.Name = "tb_h2_load"
        Me.tb_h2_load.Size = New System.Drawing.Size(171, 53)
        Me.tb_h2_load.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(2, 234)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 20)
        Me.Label10.TabIndex = 40
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'h2_mode
        '
        Me.h2_mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.h2_mode.Controls.Add(Me.rb_h2_remote)
        Me.h2_mode.Controls.Add(Me.rb_h2_FLink)
        Me.h2_mode.Controls.Add(Me.rb_h2_QLink)
        Me.h2_mode.Controls.Add(Me.rb_h2_strain)
        Me.h2_mode.Controls.Add(Me.rb_h2_010)
        Me.h2_mode.Controls.Add(Me.rb_h2_420)
        Me.h2_mode.Location = New System.Drawing.Point(7, 24)
        Me.h2_mode.Name = "h2_mode"
        Me.h2_mode.Size = New System.Drawing.Size(365, 45)
        Me.h2_mode.TabIndex = 41
        '
        'rb_h2_remote
        '
        Me.rb_h2_remote.Location = New System.Drawing.Point(278, 14)
        Me.rb_h2_remote.Name = "rb_h2_remote"
        Me.rb_h2_remote.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_remote.TabIndex = 7
        Me.rb_h2_remote.Text = "HoistNet"
        '
        'rb_h2_FLink
        '
        Me.rb_h2_FLink.Location = New System.Drawing.Point(220, 14)
        Me.rb_h2_FLink.Name = "rb_h2_FLink"
        Me.rb_h2_FLink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_FLink.TabIndex = 6
        Me.rb_h2_FLink.Text = "Abus F"
        '
        'rb_h2_QLink
        '
        Me.rb_h2_QLink.Location = New System.Drawing.Point(159, 14)
        Me.rb_h2_QLink.Name = "rb_h2_QLink"
        Me.rb_h2_QLink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_QLink.TabIndex = 5
        Me.rb_h2_QLink.Text = "Abus Q"
        '
        'rb_h2_strain
        '
        Me.rb_h2_strain.Location = New System.Drawing.Point(121, 14)
        Me.rb_h2_strain.Name = "rb_h2_strain"
        Me.rb_h2_strain.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_strain.TabIndex = 2
        Me.rb_h2_strain.Text = "mV"
        '
        'rb_h2_010
        '
        Me.rb_h2_010.Location = New System.Drawing.Point(68, 14)
        Me.rb_h2_010.Name = "rb_h2_010"
        Me.rb_h2_010.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_010.TabIndex = 1
        Me.rb_h2_010.Text = "0-10V"
        '
        'rb_h2_420
        '
        Me.rb_h2_420.Location = New System.Drawing.Point(7, 14)
        Me.rb_h2_420.Name = "rb_h2_420"
        Me.rb_h2_420.Size = New System.Drawing.Size(70, 20)
        Me.rb_h2_420.TabIndex = 0
        Me.rb_h2_420.Text = "4-20mA"
        '
        'lH2Gain
        '
        Me.lH2Gain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH2Gain.Location = New System.Drawing.Point(10, 96)
        Me.lH2Gain.Name = "lH2Gain"
        Me.lH2Gain.Size = New System.Drawing.Size(44, 20)
        Me.lH2Gain.TabIndex = 42
        Me.lH2Gain.Text = "Gain"
        '
        'Comms
        '
        Me.Comms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Comms.Controls.Add(Me.tb_password)
        Me.Comms.Controls.Add(Me.tb_APN)
        Me.Comms.Controls.Add(Me.lPassPhrase)
        Me.Comms.Controls.Add(Me.lSSID)
        Me.Comms.Controls.Add(Me.pbWiFi)
        Me.Comms.Controls.Add(Me.pbConnect6)
        Me.Comms.Controls.Add(Me.pbConnect5)
        Me.Comms.Controls.Add(Me.pbConnect4)
        Me.Comms.Controls.Add(Me.pbConnect3)
        Me.Comms.Controls.Add(Me.pbConnect2)
        Me.Comms.Controls.Add(Me.tb_WAN_Satus)
        Me.Comms.Controls.Add(Me.pbConnect1)
        Me.Comms.Controls.Add(Me.Button1)
        Me.Comms.Controls.Add(Me.sig0)
        Me.Comms.Controls.Add(Me.lPasswd)
        Me.Comms.Controls.Add(Me.tb_userID)
        Me.Comms.Controls.Add(Me.lUser)
        Me.Comms.Controls.Add(Me.lAPN)
        Me.Comms.Controls.Add(Me.sig5)
        Me.Comms.Controls.Add(Me.sig4)
        Me.Comms.Controls.Add(Me.sig3)
        Me.Comms.Controls.Add(Me.sig2)
        Me.Comms.Controls.Add(Me.sig1)
        Me.Comms.Location = New System.Drawing.Point(4, 22)
        Me.Comms.Name = "Comms"
        Me.Comms.Size = New System.Drawing.Size(375, 242)
        Me.Comms.TabIndex = 3
        Me.Comms.Text = "Comms"
        '
        'pbWiFi
        '
        Me.pbWiFi.Image = CType(resources.GetObject("pbWiFi.Image"), System.Drawing.Image)
        Me.pbWiFi.Location = New System.Drawing.Point(242, 98)
        Me.pbWiFi.Name = "pbWiFi"
        Me.pbWiFi.Size = New System.Drawing.Size(81, 50)
        Me.pbWiFi.TabIndex = 54
        Me.pbWiFi.TabStop = False
        '
        'pbConnect6
        '
        Me.pbConnect6.Image = CType(resources.GetObject("pbConnect6.Image"), System.Drawing.Image)
        Me.pbConnect6.Location = New System.Drawing.Point(22, 180)
        Me.pbConnect6.Name = "pbConnect6"
        Me.pbConnect6.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect6.TabIndex = 53
        Me.pbConnect6.TabStop = False
        '
        'pbConnect5
        '
        Me.pbConnect5.Image = CType(resources.GetObject("pbConnect5.Image"), System.Drawing.Image)
        Me.pbConnect5.Location = New System.Drawing.Point(21, 180)
        Me.pbConnect5.Name = "pbConnect5"
        Me.pbConnect5.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect5.TabIndex = 52
        Me.pbConnect5.TabStop = False
        '
        'pbConnect4
        '
        Me.pbConnect4.Image = CType(resources.GetObject("pbConnect4.Image"), System.Drawing.Image)
        Me.pbConnect4.Location = New System.Drawing.Point(22, 180)
        Me.pbConnect4.Name = "pbConnect4"
        Me.pbConnect4.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect4.TabIndex = 51
        Me.pbConnect4.TabStop = False
        '
        'pbConnect3
        '
        Me.pbConnect3.Image = CType(resources.GetObject("pbConnect3.Image"), System.Drawing.Image)
        Me.pbConnect3.Location = New System.Drawing.Point(21, 180)
        Me.pbConnect3.Name = "pbConnect3"
        Me.pbConnect3.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect3.TabIndex = 50
        Me.pbConnect3.TabStop = False
        '
        'pbConnect2
        '
        Me.pbConnect2.Image = CType(resources.GetObject("pbConnect2.Image"), System.Drawing.Image)
        Me.pbConnect2.Location = New System.Drawing.Point(22, 180)
        Me.pbConnect2.Name = "pbConnect2"
        Me.pbConnect2.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect2.TabIndex = 49
        Me.pbConnect2.TabStop = False
        '
        'tb_WAN_Satus
        '
        Me.tb_WAN_Satus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_WAN_Satus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_WAN_Satus.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tb_WAN_Satus.Location = New System.Drawing.Point(112, 205)
        Me.tb_WAN_Satus.Name = "tb_WAN_Satus"
        Me.tb_WAN_Satus.Size = New System.Drawing.Size(154, 20)
        Me.tb_WAN_Satus.TabIndex = 37
        '
        'pbConnect1
        '
        Me.pbConnect1.Image = CType(resources.GetObject("pbConnect1.Image"), System.Drawing.Image)
        Me.pbConnect1.Location = New System.Drawing.Point(22, 180)
        Me.pbConnect1.Name = "pbConnect1"
        Me.pbConnect1.Size = New System.Drawing.Size(332, 28)
        Me.pbConnect1.TabIndex = 48
        Me.pbConnect1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(344, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 24)
        Me.Button1.TabIndex = 47
        Me.Button1.UseVisualStyleBackColor = True
        '
        'sig0
        '
        Me.sig0.Image = CType(resources.GetObject("sig0.Image"), System.Drawing.Image)
        Me.sig0.Location = New System.Drawing.Point(262, 103)
        Me.sig0.Name = "sig0"
        Me.sig0.Size = New System.Drawing.Size(61, 38)
        Me.sig0.TabIndex = 38
        Me.sig0.TabStop = False
        '
        'tb_password
        '
        Me.tb_password.BackColor = System.Drawing.Color.White
        Me.tb_password.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_password.Location = New System.Drawing.Point(22, 121)
        Me.tb_password.Name = "tb_password"
        Me.tb_password.Size = New System.Drawing.Size(144, 27)
        Me.tb_password.TabIndex = 16
        '
        'lPasswd
        '
        Me.lPasswd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lPasswd.Location = New System.Drawing.Point(18, 103)
        Me.lPasswd.Name = "lPasswd"
        Me.lPasswd.Size = New System.Drawing.Size(76, 20)
        Me.lPasswd.TabIndex = 39
        Me.lPasswd.Text = "Password"
        '
        'tb_userID
        '
        Me.tb_userID.BackColor = System.Drawing.Color.White
        Me.tb_userID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_userID.Location = New System.Drawing.Point(22, 74)
        Me.tb_userID.Name = "tb_userID"
        Me.tb_userID.Size = New System.Drawing.Size(144, 27)
        Me.tb_userID.TabIndex = 13
        '
        'lUser
        '
        Me.lUser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lUser.Location = New System.Drawing.Point(18, 56)
        Me.lUser.Name = "lUser"
        Me.lUser.Size = New System.Drawing.Size(76, 20)
        Me.lUser.TabIndex = 40
        Me.lUser.Text = "UserID"
        '
        'tb_APN
        '
        Me.tb_APN.BackColor = System.Drawing.Color.White
        Me.tb_APN.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_APN.Location = New System.Drawing.Point(22, 27)
        Me.tb_APN.Name = "tb_APN"
        Me.tb_APN.Size = New System.Drawing.Size(187, 27)
        Me.tb_APN.TabIndex = 10
        '
        'lAPN
        '
        Me.lAPN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lAPN.Location = New System.Drawing.Point(18, 9)
        Me.lAPN.Name = "lAPN"
        Me.lAPN.Size = New System.Drawing.Size(127, 20)
        Me.lAPN.TabIndex = 41
        Me.lAPN.Text = "Accesspoint (APN)"
        '
        'sig5
        '
        Me.sig5.Image = CType(resources.GetObject("sig5.Image"), System.Drawing.Image)
        Me.sig5.Location = New System.Drawing.Point(262, 103)
        Me.sig5.Name = "sig5"
        Me.sig5.Size = New System.Drawing.Size(61, 38)
        Me.sig5.TabIndex = 42
        Me.sig5.TabStop = False
        Me.sig5.Visible = False
        '
        'sig4
        '
        Me.sig4.Image = CType(resources.GetObject("sig4.Image"), System.Drawing.Image)
        Me.sig4.Location = New System.Drawing.Point(262, 103)
        Me.sig4.Name = "sig4"
        Me.sig4.Size = New System.Drawing.Size(61, 38)
        Me.sig4.TabIndex = 43
        Me.sig4.TabStop = False
        Me.sig4.Visible = False
        '
        'sig3
        '
        Me.sig3.Image = CType(resources.GetObject("sig3.Image"), System.Drawing.Image)
        Me.sig3.Location = New System.Drawing.Point(262, 103)
        Me.sig3.Name = "sig3"
        Me.sig3.Size = New System.Drawing.Size(61, 38)
        Me.sig3.TabIndex = 44
        Me.sig3.TabStop = False
        Me.sig3.Visible = False
        '
        'sig2
        '
        Me.sig2.Image = CType(resources.GetObject("sig2.Image"), System.Drawing.Image)
        Me.sig2.Location = New System.Drawing.Point(262, 103)
        Me.sig2.Name = "sig2"
        Me.sig2.Size = New System.Drawing.Size(61, 38)
        Me.sig2.TabIndex = 45
        Me.sig2.TabStop = False
        Me.sig2.Visible = False
        '
        'sig1
        '
        Me.sig1.Image = CType(resources.GetObject("sig1.Image"), System.Drawing.Image)
        Me.sig1.Location = New System.Drawing.Point(262, 103)
        Me.sig1.Name = "sig1"
        Me.sig1.Size = New System.Drawing.Size(61, 38)
        Me.sig1.TabIndex = 46
        Me.sig1.TabStop = False
        Me.sig1.Visible = False
        '
        'Inputs
        '
        Me.Inputs.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Inputs.Controls.Add(Me.cbHVDC)
        Me.Inputs.Controls.Add(Me.bmodbus)
        Me.Inputs.Controls.Add(Me.cmbDebounce)
        Me.Inputs.Controls.Add(Me.Label41)
        Me.Inputs.Controls.Add(Me.cb_movefast)
        Me.Inputs.Controls.Add(Me.cbToggleAux)
        Me.Inputs.Controls.Add(Me.cbAux)
        Me.Inputs.Controls.Add(Me.cbOR)
        Me.Inputs.Controls.Add(Me.cbMagnet)
        Me.Inputs.Controls.Add(Me.cbnsfast)
        Me.Inputs.Controls.Add(Me.cbewfast)
        Me.Inputs.Controls.Add(Me.cbnorth)
        Me.Inputs.Controls.Add(Me.cbeast)
        Me.Inputs.Controls.Add(Me.cbsouth)
        Me.Inputs.Controls.Add(Me.cbh2dn)
        Me.Inputs.Controls.Add(Me.cbh2fast)
        Me.Inputs.Controls.Add(Me.cbh2up)
        Me.Inputs.Controls.Add(Me.cbh1dn)
        Me.Inputs.Controls.Add(Me.cbh1fast)
        Me.Inputs.Controls.Add(Me.cbwest)
        Me.Inputs.Controls.Add(Me.cbh1up)
        Me.Inputs.Controls.Add(Me.Label20)
        Me.Inputs.Controls.Add(Me.Label19)
        Me.Inputs.Controls.Add(Me.Label18)
        Me.Inputs.Controls.Add(Me.Label17)
        Me.Inputs.Location = New System.Drawing.Point(4, 22)
        Me.Inputs.Name = "Inputs"
        Me.Inputs.Size = New System.Drawing.Size(375, 242)
        Me.Inputs.TabIndex = 4
        Me.Inputs.Text = "Inputs"
        '
        'cbHVDC
        '
        Me.cbHVDC.Location = New System.Drawing.Point(10, 184)
        Me.cbHVDC.Name = "cbHVDC"
        Me.cbHVDC.Size = New System.Drawing.Size(140, 20)
        Me.cbHVDC.TabIndex = 61
        Me.cbHVDC.Text = "Use HVDC IO Expander"
        '
        'bmodbus
        '
        Me.bmodbus.Location = New System.Drawing.Point(292, 210)
        Me.bmodbus.Name = "bmodbus"
        Me.bmodbus.Size = New System.Drawing.Size(69, 20)
        Me.bmodbus.TabIndex = 60
        Me.bmodbus.Text = "Modbus"
        Me.bmodbus.UseVisualStyleBackColor = True
        '
        'cmbDebounce
        '
        Me.cmbDebounce.FormattingEnabled = True
        Me.cmbDebounce.Items.AddRange(New Object() {"100mS", "200mS", "300mS", "400mS", "500mS", "600mS", "700mS", "800mS", "900mS", "1000mS", "1100mS", "1200mS", "1300mS", "1400mS", "1500mS", "1600mS", "1700mS", "1800mS", "1900mS", "2000mS"})
        Me.cmbDebounce.Location = New System.Drawing.Point(163, 209)
        Me.cmbDebounce.Name = "cmbDebounce"
        Me.cmbDebounce.Size = New System.Drawing.Size(71, 21)
        Me.cmbDebounce.TabIndex = 58
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 211)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(161, 20)
        Me.Label41.TabIndex = 59
        Me.Label41.Text = "Ignore inputs shorter than"
        '
        'cb_movefast
        '
        Me.cb_movefast.Location = New System.Drawing.Point(140, 91)
        Me.cb_movefast.Name = "cb_movefast"
        Me.cb_movefast.Size = New System.Drawing.Size(51, 20)
        Me.cb_movefast.TabIndex = 56
        Me.cb_movefast.Text = "fast"
        '
        'cbToggleAux
        '
        Me.cbToggleAux.Location = New System.Drawing.Point(183, 161)
        Me.cbToggleAux.Name = "cbToggleAux"
        Me.cbToggleAux.Size = New System.Drawing.Size(119, 20)
        Me.cbToggleAux.TabIndex = 51
        Me.cbToggleAux.Text = "log Aux on change"
        '
        'cbAux
        '
        Me.cbAux.Location = New System.Drawing.Point(133, 161)
        Me.cbAux.Name = "cbAux"
        Me.cbAux.Size = New System.Drawing.Size(87, 20)
        Me.cbAux.TabIndex = 41
        Me.cbAux.Text = "aux"
        '
        'cbOR
        '
        Me.cbOR.Location = New System.Drawing.Point(77, 161)
        Me.cbOR.Name = "cbOR"
        Me.cbOR.Size = New System.Drawing.Size(90, 20)
        Me.cbOR.TabIndex = 40
        Me.cbOR.Text = "O/R"
        '
        'cbMagnet
        '
        Me.cbMagnet.Location = New System.Drawing.Point(10, 161)
        Me.cbMagnet.Name = "cbMagnet"
        Me.cbMagnet.Size = New System.Drawing.Size(90, 20)
        Me.cbMagnet.TabIndex = 39
        Me.cbMagnet.Text = "Magnet"
        '
        'cbnsfast
        '
        Me.cbnsfast.Location = New System.Drawing.Point(261, 124)
        Me.cbnsfast.Name = "cbnsfast"
        Me.cbnsfast.Size = New System.Drawing.Size(90, 20)
        Me.cbnsfast.TabIndex = 38
        Me.cbnsfast.Text = "N/S fast"
        '
        'cbewfast
        '
        Me.cbewfast.Location = New System.Drawing.Point(261, 91)
        Me.cbewfast.Name = "cbewfast"
        Me.cbewfast.Size = New System.Drawing.Size(90, 20)
        Me.cbewfast.TabIndex = 37
        Me.cbewfast.Text = "E/W fast"
        '
        'cbnorth
        '
        Me.cbnorth.Location = New System.Drawing.Point(134, 55)
        Me.cbnorth.Name = "cbnorth"
        Me.cbnorth.Size = New System.Drawing.Size(100, 20)
        Me.cbnorth.TabIndex = 36
        Me.cbnorth.Text = "north"
        '
        'cbeast
        '
        Me.cbeast.Location = New System.Drawing.Point(201, 91)
        Me.cbeast.Name = "cbeast"
        Me.cbeast.Size = New System.Drawing.Size(62, 20)
        Me.cbeast.TabIndex = 35
        Me.cbeast.Text = "east"
        '
        'cbsouth
        '
        Me.cbsouth.Location = New System.Drawing.Point(134, 124)
        Me.cbsouth.Name = "cbsouth"
        Me.cbsouth.Size = New System.Drawing.Size(100, 20)
        Me.cbsouth.TabIndex = 34
        Me.cbsouth.Text = "south"
        '
        'cbh2dn
        '
        Me.cbh2dn.Location = New System.Drawing.Point(91, 25)
        Me.cbh2dn.Name = "cbh2dn"
        Me.cbh2dn.Size = New System.Drawing.Size(64, 20)
        Me.cbh2dn.TabIndex = 33
        Me.cbh2dn.Text = "down"
        '
        'cbh2fast
        '
        Me.cbh2fast.Location = New System.Drawing.Point(159, 25)
        Me.cbh2fast.Name = "cbh2fast"
        Me.cbh2fast.Size = New System.Drawing.Size(52, 20)
        Me.cbh2fast.TabIndex = 32
        Me.cbh2fast.Text = "fast"
        '
        'cbh2up
        '
        Me.cbh2up.Location = New System.Drawing.Point(46, 25)
        Me.cbh2up.Name = "cbh2up"
        Me.cbh2up.Size = New System.Drawing.Size(100, 20)
        Me.cbh2up.TabIndex = 31
        Me.cbh2up.Text = "up"
        '
        'cbh1dn
        '
        Me.cbh1dn.Location = New System.Drawing.Point(91, 7)
        Me.cbh1dn.Name = "cbh1dn"
        Me.cbh1dn.Size = New System.Drawing.Size(64, 20)
        Me.cbh1dn.TabIndex = 30
        Me.cbh1dn.Text = "down"
        '
        'cbh1fast
        '
        Me.cbh1fast.Location = New System.Drawing.Point(159, 7)
        Me.cbh1fast.Name = "cbh1fast"
        Me.cbh1fast.Size = New System.Drawing.Size(52, 20)
        Me.cbh1fast.TabIndex = 29
        Me.cbh1fast.Text = "fast"
        '
        'cbwest
        '
        Me.cbwest.Location = New System.Drawing.Point(91, 91)
        Me.cbwest.Name = "cbwest"
        Me.cbwest.Size = New System.Drawing.Size(100, 20)
        Me.cbwest.TabIndex = 28
        Me.cbwest.Text = "west"
        '
        'cbh1up
        '
        Me.cbh1up.Location = New System.Drawing.Point(46, 7)
        Me.cbh1up.Name = "cbh1up"
        Me.cbh1up.Size = New System.Drawing.Size(100, 20)
        Me.cbh1up.TabIndex = 27
        Me.cbh1up.Text = "up"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(6, 138)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 20)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "Misc"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(7, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Motion"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(7, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 20)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Aux"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(7, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 20)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Main"
        '
        'Limits
        '
        Me.Limits.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Limits.Controls.Add(Me.cb_h2_SidePull)
        Me.Limits.Controls.Add(Me.cb_h1_sidepull)
        Me.Limits.Controls.Add(Me.cbauxlim2)
        Me.Limits.Controls.Add(Me.cbauxlim)
        Me.Limits.Controls.Add(Me.cbnorthlim)
        Me.Limits.Controls.Add(Me.cbeastlim)
        Me.Limits.Controls.Add(Me.cbsouthlim)
        Me.Limits.Controls.Add(Me.cbbl2)
        Me.Limits.Controls.Add(Me.cbtl2)
        Me.Limits.Controls.Add(Me.cbbl1)
        Me.Limits.Controls.Add(Me.cbwestlim)
        Me.Limits.Controls.Add(Me.cbtl1)
        Me.Limits.Controls.Add(Me.Label29)
        Me.Limits.Controls.Add(Me.lTravel)
        Me.Limits.Controls.Add(Me.Label31)
        Me.Limits.Controls.Add(Me.Label32)
        Me.Limits.Location = New System.Drawing.Point(4, 22)
        Me.Limits.Name = "Limits"
        Me.Limits.Size = New System.Drawing.Size(375, 242)
        Me.Limits.TabIndex = 5
        Me.Limits.Text = "Limits"
        '
        'cb_h2_SidePull
        '
        Me.cb_h2_SidePull.Location = New System.Drawing.Point(173, 23)
        Me.cb_h2_SidePull.Name = "cb_h2_SidePull"
        Me.cb_h2_SidePull.Size = New System.Drawing.Size(90, 20)
        Me.cb_h2_SidePull.TabIndex = 70
        Me.cb_h2_SidePull.Text = "SidePull"
        '
        'cb_h1_sidepull
        '
        Me.cb_h1_sidepull.Location = New System.Drawing.Point(173, 5)
        Me.cb_h1_sidepull.Name = "cb_h1_sidepull"
        Me.cb_h1_sidepull.Size = New System.Drawing.Size(90, 20)
        Me.cb_h1_sidepull.TabIndex = 69
        Me.cb_h1_sidepull.Text = "SidePull"
        '
        'cbauxlim2
        '
        Me.cbauxlim2.Location = New System.Drawing.Point(60, 220)
        Me.cbauxlim2.Name = "cbauxlim2"
        Me.cbauxlim2.Size = New System.Drawing.Size(90, 20)
        Me.cbauxlim2.TabIndex = 67
        Me.cbauxlim2.Text = "Aux2"
        '
        'cbauxlim
        '
        Me.cbauxlim.Location = New System.Drawing.Point(7, 220)
        Me.cbauxlim.Name = "cbauxlim"
        Me.cbauxlim.Size = New System.Drawing.Size(90, 20)
        Me.cbauxlim.TabIndex = 57
        Me.cbauxlim.Text = "Aux1"
        '
        'cbnorthlim
        '
        Me.cbnorthlim.Location = New System.Drawing.Point(155, 86)
        Me.cbnorthlim.Name = "cbnorthlim"
        Me.cbnorthlim.Size = New System.Drawing.Size(100, 20)
        Me.cbnorthlim.TabIndex = 53
        Me.cbnorthlim.Text = "north"
        '
        'cbeastlim
        '
        Me.cbeastlim.Location = New System.Drawing.Point(201, 122)
        Me.cbeastlim.Name = "cbeastlim"
        Me.cbeastlim.Size = New System.Drawing.Size(62, 20)
        Me.cbeastlim.TabIndex = 52
        Me.cbeastlim.Text = "east"
        '
        'cbsouthlim
        '
        Me.cbsouthlim.Location = New System.Drawing.Point(155, 155)
        Me.cbsouthlim.Name = "cbsouthlim"
        Me.cbsouthlim.Size = New System.Drawing.Size(100, 20)
        Me.cbsouthlim.TabIndex = 51
        Me.cbsouthlim.Text = "south"
        '
        'cbbl2
        '
        Me.cbbl2.Location = New System.Drawing.Point(105, 23)
        Me.cbbl2.Name = "cbbl2"
        Me.cbbl2.Size = New System.Drawing.Size(80, 20)
        Me.cbbl2.TabIndex = 50
        Me.cbbl2.Text = "bottom"
        '
        'cbtl2
        '
        Me.cbtl2.Location = New System.Drawing.Point(60, 23)
        Me.cbtl2.Name = "cbtl2"
        Me.cbtl2.Size = New System.Drawing.Size(100, 20)
        Me.cbtl2.TabIndex = 49
        Me.cbtl2.Text = "top"
        '
        'cbbl1
        '
        Me.cbbl1.Location = New System.Drawing.Point(105, 5)
        Me.cbbl1.Name = "cbbl1"
        Me.cbbl1.Size = New System.Drawing.Size(80, 20)
        Me.cbbl1.TabIndex = 48
        Me.cbbl1.Text = "bottom"
        '
        'cbwestlim
        '
        Me.cbwestlim.Location = New System.Drawing.Point(112, 122)
        Me.cbwestlim.Name = "cbwestlim"
        Me.cbwestlim.Size = New System.Drawing.Size(100, 20)
        Me.cbwestlim.TabIndex = 47
        Me.cbwestlim.Text = "west"
        '
        'cbtl1
        '
        Me.cbtl1.Location = New System.Drawing.Point(60, 5)
        Me.cbtl1.Name = "cbtl1"
        Me.cbtl1.Size = New System.Drawing.Size(100, 20)
        Me.cbtl1.TabIndex = 46
        Me.cbtl1.Text = "top"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.Point(2, 197)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 20)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Misc"
        '
        'lTravel
        '
        Me.lTravel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lTravel.Location = New System.Drawing.Point(63, 65)
        Me.lTravel.Name = "lTravel"
        Me.lTravel.Size = New System.Drawing.Size(56, 20)
        Me.lTravel.TabIndex = 64
        Me.lTravel.Text = "Travel"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label31.Location = New System.Drawing.Point(6, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 20)
        Me.Label31.TabIndex = 65
        Me.Label31.Text = "Aux"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label32.Location = New System.Drawing.Point(6, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 20)
        Me.Label32.TabIndex = 66
        Me.Label32.Text = "Main"
        '
        'oloads
        '
        Me.oloads.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.oloads.Controls.Add(Me.Label39)
        Me.oloads.Controls.Add(Me.Panel1)
        Me.oloads.Controls.Add(Me.tb_lo_explain)
        Me.oloads.Controls.Add(Me.tb_ol_sens)
        Me.oloads.Controls.Add(Me.Label37)
        Me.oloads.Controls.Add(Me.cbLocked)
        Me.oloads.Controls.Add(Me.Label36)
        Me.oloads.Controls.Add(Me.Label35)
        Me.oloads.Controls.Add(Me.Label34)
        Me.oloads.Controls.Add(Me.tb_lo_pct)
        Me.oloads.Controls.Add(Me.tb_cb_ol)
        Me.oloads.Controls.Add(Me.Label6)
        Me.oloads.Controls.Add(Me.tb_h2_ol)
        Me.oloads.Controls.Add(Me.Label8)
        Me.oloads.Controls.Add(Me.tb_h1_ol)
        Me.oloads.Controls.Add(Me.Label4)
        Me.oloads.Controls.Add(Me.Label33)
        Me.oloads.Location = New System.Drawing.Point(4, 22)
        Me.oloads.Name = "oloads"
        Me.oloads.Size = New System.Drawing.Size(375, 242)
        Me.oloads.TabIndex = 6
        Me.oloads.Text = "Overloads"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(3, 61)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 20)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "Fault Contacts"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.rbNC)
        Me.Panel1.Controls.Add(Me.rbNO)
        Me.Panel1.Location = New System.Drawing.Point(108, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 31)
        Me.Panel1.TabIndex = 0
        '
        'rbNC
        '
        Me.rbNC.Checked = True
        Me.rbNC.Location = New System.Drawing.Point(60, 4)
        Me.rbNC.Name = "rbNC"
        Me.rbNC.Size = New System.Drawing.Size(56, 20)
        Me.rbNC.TabIndex = 1
        Me.rbNC.TabStop = True
        Me.rbNC.Text = "N/C"
        '
        'rbNO
        '
        Me.rbNO.Location = New System.Drawing.Point(4, 4)
        Me.rbNO.Name = "rbNO"
        Me.rbNO.Size = New System.Drawing.Size(56, 20)
        Me.rbNO.TabIndex = 0
        Me.rbNO.Text = "N/O"
        '
        'tb_lo_explain
        '
        Me.tb_lo_explain.BackColor = System.Drawing.Color.Silver
        Me.tb_lo_explain.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_lo_explain.ForeColor = System.Drawing.Color.Black
        Me.tb_lo_explain.Location = New System.Drawing.Point(12, 208)
        Me.tb_lo_explain.Multiline = True
        Me.tb_lo_explain.Name = "tb_lo_explain"
        Me.tb_lo_explain.Size = New System.Drawing.Size(347, 34)
        Me.tb_lo_explain.TabIndex = 37
        '
        'tb_ol_sens
        '
        Me.tb_ol_sens.LargeChange = 10
        Me.tb_ol_sens.Location = New System.Drawing.Point(9, 166)
        Me.tb_ol_sens.Maximum = 2000
        Me.tb_ol_sens.Name = "tb_ol_sens"
        Me.tb_ol_sens.Size = New System.Drawing.Size(352, 45)
        Me.tb_ol_sens.SmallChange = 5
        Me.tb_ol_sens.TabIndex = 58
        Me.tb_ol_sens.TickFrequency = 200
        Me.tb_ol_sens.Value = 1
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(14, 153)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 20)
        Me.Label37.TabIndex = 59
        Me.Label37.Text = "Overload sensitivity"
        '
        'cbLocked
        '
        Me.cbLocked.BackColor = System.Drawing.Color.Red
        Me.cbLocked.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cbLocked.Location = New System.Drawing.Point(245, 59)
        Me.cbLocked.Name = "cbLocked"
        Me.cbLocked.Size = New System.Drawing.Size(116, 20)
        Me.cbLocked.TabIndex = 48
        Me.cbLocked.Text = "Crane locked"
        Me.cbLocked.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(191, 27)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(18, 20)
        Me.Label36.TabIndex = 60
        Me.Label36.Text = "t"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label35.Location = New System.Drawing.Point(86, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 20)
        Me.Label35.TabIndex = 61
        Me.Label35.Text = "t"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.Point(294, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 20)
        Me.Label34.TabIndex = 62
        Me.Label34.Text = "t"
        '
        'tb_lo_pct
        '
        Me.tb_lo_pct.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_lo_pct.LargeChange = 10
        Me.tb_lo_pct.Location = New System.Drawing.Point(7, 118)
        Me.tb_lo_pct.Maximum = 50
        Me.tb_lo_pct.Name = "tb_lo_pct"
        Me.tb_lo_pct.Size = New System.Drawing.Size(352, 45)
        Me.tb_lo_pct.SmallChange = 5
        Me.tb_lo_pct.TabIndex = 34
        Me.tb_lo_pct.TickFrequency = 5
        '
        'tb_cb_ol
        '
        Me.tb_cb_ol.BackColor = System.Drawing.Color.White
        Me.tb_cb_ol.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_cb_ol.Location = New System.Drawing.Point(215, 21)
        Me.tb_cb_ol.Name = "tb_cb_ol"
        Me.tb_cb_ol.Size = New System.Drawing.Size(77, 27)
        Me.tb_cb_ol.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(12, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 20)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Lockout %"
        '
        'tb_h2_ol
        '
        Me.tb_h2_ol.BackColor = System.Drawing.Color.White
        Me.tb_h2_ol.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_h2_ol.Location = New System.Drawing.Point(108, 22)
        Me.tb_h2_ol.Name = "tb_h2_ol"
        Me.tb_h2_ol.Size = New System.Drawing.Size(77, 27)
        Me.tb_h2_ol.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(108, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 20)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Aux"
        '
        'tb_h1_ol
        '
        Me.tb_h1_ol.BackColor = System.Drawing.Color.White
        Me.tb_h1_ol.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_h1_ol.Location = New System.Drawing.Point(7, 22)
        Me.tb_h1_ol.Name = "tb_h1_ol"
        Me.tb_h1_ol.Size = New System.Drawing.Size(77, 27)
        Me.tb_h1_ol.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(7, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Main"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.Point(215, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 20)
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "Combined"
        '
        'Reset
        '
        Me.Reset.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Reset.Controls.Add(Me.Label40)
        Me.Reset.Controls.Add(Me.bTestCard)
        Me.Reset.Controls.Add(Me.lFormatting)
        Me.Reset.Controls.Add(Me.pberase)
        Me.Reset.Controls.Add(Me.Label38)
        Me.Reset.Controls.Add(Me.Button8)
        Me.Reset.Location = New System.Drawing.Point(4, 22)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(375, 242)
        Me.Reset.TabIndex = 7
        Me.Reset.Text = "SD Card"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(133, 64)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(239, 32)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "Write a small file to the card and read it back to check for errors."
        '
        'bTestCard
        '
        Me.bTestCard.Location = New System.Drawing.Point(8, 64)
        Me.bTestCard.Name = "bTestCard"
        Me.bTestCard.Size = New System.Drawing.Size(106, 32)
        Me.bTestCard.TabIndex = 61
        Me.bTestCard.Text = "Test Card"
        '
        'lFormatting
        '
        Me.lFormatting.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lFormatting.ForeColor = System.Drawing.Color.Tomato
        Me.lFormatting.Location = New System.Drawing.Point(121, 171)
        Me.lFormatting.Name = "lFormatting"
        Me.lFormatting.Size = New System.Drawing.Size(119, 27)
        Me.lFormatting.TabIndex = 58
        Me.lFormatting.Text = "Formatting"
        Me.lFormatting.Visible = False
        '
        'pberase
        '
        Me.pberase.Location = New System.Drawing.Point(33, 148)
        Me.pberase.Maximum = 15
        Me.pberase.Name = "pberase"
        Me.pberase.Size = New System.Drawing.Size(296, 20)
        Me.pberase.TabIndex = 59
        Me.pberase.Visible = False
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(133, 7)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(239, 44)
        Me.Label38.TabIndex = 60
        Me.Label38.Text = "Erase the onboard memory card, deleting all lift data. Configuration and load cal" & _
            "ibration will not be affected."
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(106, 32)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "Reformat Card"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.bRecordService)
        Me.TabPage1.Controls.Add(Me.tbServiceRef)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(375, 242)
        Me.TabPage1.TabIndex = 8
        Me.TabPage1.Text = "Service"
        '
        'bRecordService
        '
        Me.bRecordService.Location = New System.Drawing.Point(96, 93)
        Me.bRecordService.Name = "bRecordService"
        Me.bRecordService.Size = New System.Drawing.Size(125, 35)
        Me.bRecordService.TabIndex = 25
        Me.bRecordService.Text = "Record Service"
        Me.bRecordService.UseVisualStyleBackColor = True
        '
        'tbServiceRef
        '
        Me.tbServiceRef.BackColor = System.Drawing.Color.White
        Me.tbServiceRef.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tbServiceRef.Location = New System.Drawing.Point(147, 18)
        Me.tbServiceRef.MaxLength = 20
        Me.tbServiceRef.Name = "tbServiceRef"
        Me.tbServiceRef.Size = New System.Drawing.Size(178, 30)
        Me.tbServiceRef.TabIndex = 23
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 27)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(135, 16)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "Reference/Job No"
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(150, 222)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox1.TabIndex = 41
        Me.CheckBox1.Text = "aux"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(80, 222)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox2.TabIndex = 40
        Me.CheckBox2.Text = "O/R"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(7, 222)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox3.TabIndex = 39
        Me.CheckBox3.Text = "Magnet"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(57, 172)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox4.TabIndex = 38
        Me.CheckBox4.Text = "N/S fast"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(160, 113)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox5.TabIndex = 37
        Me.CheckBox5.Text = "E/W fast"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(57, 77)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox6.TabIndex = 36
        Me.CheckBox6.Text = "north"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(103, 113)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(62, 20)
        Me.CheckBox7.TabIndex = 35
        Me.CheckBox7.Text = "east"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(57, 146)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox8.TabIndex = 34
        Me.CheckBox8.Text = "south"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(106, 25)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox9.TabIndex = 33
        Me.CheckBox9.Text = "down"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(167, 25)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox10.TabIndex = 32
        Me.CheckBox10.Text = "fast"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(61, 25)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox11.TabIndex = 31
        Me.CheckBox11.Text = "up"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(106, 7)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox12.TabIndex = 30
        Me.CheckBox12.Text = "down"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(167, 7)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox13.TabIndex = 29
        Me.CheckBox13.Text = "fast"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(14, 113)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox14.TabIndex = 28
        Me.CheckBox14.Text = "west"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(61, 7)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox15.TabIndex = 27
        Me.CheckBox15.Text = "up"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(3, 199)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 20)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Misc"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(7, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 20)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Motion"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(7, 26)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Aux"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(7, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Main"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(150, 222)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox16.TabIndex = 41
        Me.CheckBox16.Text = "aux"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(80, 222)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox17.TabIndex = 40
        Me.CheckBox17.Text = "O/R"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(7, 222)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox18.TabIndex = 39
        Me.CheckBox18.Text = "Magnet"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(57, 172)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox19.TabIndex = 38
        Me.CheckBox19.Text = "N/S fast"
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(160, 113)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox20.TabIndex = 37
        Me.CheckBox20.Text = "E/W fast"
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(57, 77)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox21.TabIndex = 36
        Me.CheckBox21.Text = "north"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(103, 113)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(62, 20)
        Me.CheckBox22.TabIndex = 35
        Me.CheckBox22.Text = "east"
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(57, 146)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox23.TabIndex = 34
        Me.CheckBox23.Text = "south"
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(106, 25)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox24.TabIndex = 33
        Me.CheckBox24.Text = "down"
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(167, 25)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox25.TabIndex = 32
        Me.CheckBox25.Text = "fast"
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(61, 25)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox26.TabIndex = 31
        Me.CheckBox26.Text = "up"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(106, 7)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox27.TabIndex = 30
        Me.CheckBox27.Text = "down"
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(167, 7)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox28.TabIndex = 29
        Me.CheckBox28.Text = "fast"
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(14, 113)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox29.TabIndex = 28
        Me.CheckBox29.Text = "west"
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(61, 7)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox30.TabIndex = 27
        Me.CheckBox30.Text = "up"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(3, 199)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 20)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Misc"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(7, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Motion"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(7, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 20)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Aux"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(7, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 20)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Main"
        '
        'lSSID
        '
        Me.lSSID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lSSID.Location = New System.Drawing.Point(19, 9)
        Me.lSSID.Name = "lSSID"
        Me.lSSID.Size = New System.Drawing.Size(51, 20)
        Me.lSSID.TabIndex = 55
        Me.lSSID.Text = "SSID"
        '
        'lPassPhrase
        '
        Me.lPassPhrase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lPassPhrase.Location = New System.Drawing.Point(19, 103)
        Me.lPassPhrase.Name = "lPassPhrase"
        Me.lPassPhrase.Size = New System.Drawing.Size(91, 20)
        Me.lPassPhrase.TabIndex = 56
        Me.lPassPhrase.Text = "Pass phrase"
        '
        'XL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 268)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "XL"
        Me.Text = "XL"
        Me.TabControl1.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main.ResumeLayout(False)
        Me.Main.PerformLayout()
        CType(Me.pb_h1_red, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_h1_gain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.h1_mode.ResumeLayout(False)
        Me.Aux.ResumeLayout(False)
        Me.Aux.PerformLayout()
        CType(Me.pb_h2_red, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_h2_gain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.h2_mode.ResumeLayout(False)
        Me.Comms.ResumeLayout(False)
        Me.Comms.PerformLayout()
        CType(Me.pbWiFi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConnect1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sig1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Inputs.ResumeLayout(False)
        Me.Limits.ResumeLayout(False)
        Me.oloads.ResumeLayout(False)
        Me.oloads.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.tb_ol_sens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_lo_pct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Reset.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
