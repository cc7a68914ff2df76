<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Accesspack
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Accesspack))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Setup = New System.Windows.Forms.TabPage()
        Me.lBasic = New System.Windows.Forms.Label()
        Me.pbLock = New System.Windows.Forms.PictureBox()
        Me.cbPresets = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.tbClass = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tb_Site = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Usage = New System.Windows.Forms.TabPage()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bLoadAll = New System.Windows.Forms.Button()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tb_logons = New System.Windows.Forms.TextBox()
        Me.Prestart = New System.Windows.Forms.TabPage()
        Me.cbPreEnabled = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpPreDue = New System.Windows.Forms.DateTimePicker()
        Me.Motion = New System.Windows.Forms.TabPage()
        Me.pbMove = New System.Windows.Forms.PictureBox()
        Me.tb_explain1 = New System.Windows.Forms.TextBox()
        Me.lPut_down_timeout = New System.Windows.Forms.Label()
        Me.s_Put_Down_Timeout = New System.Windows.Forms.TrackBar()
        Me.lMotion_Timeout = New System.Windows.Forms.Label()
        Me.s_Motion_Timeout = New System.Windows.Forms.TrackBar()
        Me.lMotion_Threshold = New System.Windows.Forms.Label()
        Me.s_Motion_Threshold = New System.Windows.Forms.TrackBar()
        Me.Card = New System.Windows.Forms.TabPage()
        Me.lMifare = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lMifareStart = New System.Windows.Forms.Label()
        Me.nud_mf_start = New System.Windows.Forms.NumericUpDown()
        Me.nud_mf_end = New System.Windows.Forms.NumericUpDown()
        Me.rb_basic = New System.Windows.Forms.RadioButton()
        Me.tb_Explain_2 = New System.Windows.Forms.TextBox()
        Me.lRFID_Scan_Timeout = New System.Windows.Forms.Label()
        Me.s_RFID_Scan_Timeout = New System.Windows.Forms.TrackBar()
        Me.rb_enterprise = New System.Windows.Forms.RadioButton()
        Me.lAccesspack_mode = New System.Windows.Forms.Label()
        Me.Signals = New System.Windows.Forms.TabPage()
        Me.cbESIgnore = New System.Windows.Forms.CheckBox()
        Me.lESSens = New System.Windows.Forms.Label()
        Me.cbCrank = New System.Windows.Forms.CheckBox()
        Me.lStartCount = New System.Windows.Forms.Label()
        Me.cb_invert_eso = New System.Windows.Forms.CheckBox()
        Me.cbEStop_Edge = New System.Windows.Forms.CheckBox()
        Me.cbDoor = New System.Windows.Forms.CheckBox()
        Me.lPendant_Mode = New System.Windows.Forms.Label()
        Me.cbPendant = New System.Windows.Forms.CheckBox()
        Me.tbESState = New System.Windows.Forms.TextBox()
        Me.lestop = New System.Windows.Forms.Label()
        Me.cb_E_Stop = New System.Windows.Forms.CheckBox()
        Me.tb_explain_3 = New System.Windows.Forms.TextBox()
        Me.lbutton_Timeout = New System.Windows.Forms.Label()
        Me.s_Button_Timeout = New System.Windows.Forms.TrackBar()
        Me.tbStart_Pushes = New System.Windows.Forms.TrackBar()
        Me.tbESDebounce = New System.Windows.Forms.TrackBar()
        Me.RunHours = New System.Windows.Forms.TabPage()
        Me.rbMonths = New System.Windows.Forms.RadioButton()
        Me.rbDays = New System.Windows.Forms.RadioButton()
        Me.cbTaggedOut = New System.Windows.Forms.CheckBox()
        Me.cbCertLock = New System.Windows.Forms.CheckBox()
        Me.lNExtDue = New System.Windows.Forms.Label()
        Me.dtpCertDue = New System.Windows.Forms.DateTimePicker()
        Me.lCert = New System.Windows.Forms.Label()
        Me.tb_explain_5 = New System.Windows.Forms.TextBox()
        Me.cb_add2BT = New System.Windows.Forms.CheckBox()
        Me.tbRunHours = New System.Windows.Forms.TextBox()
        Me.lophours = New System.Windows.Forms.Label()
        Me.s_CertInt = New System.Windows.Forms.TrackBar()
        Me.Power = New System.Windows.Forms.TabPage()
        Me.tb_power_explain = New System.Windows.Forms.TextBox()
        Me.cbLowPower = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Advanced = New System.Windows.Forms.TabPage()
        Me.tbWhichLogger = New System.Windows.Forms.TextBox()
        Me.cbClassRequired = New System.Windows.Forms.CheckBox()
        Me.cbSiteRequired = New System.Windows.Forms.CheckBox()
        Me.cbIDRequired = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bPickLogger = New System.Windows.Forms.Button()
        Me.bSaveSettings = New System.Windows.Forms.Button()
        Me.bcheat = New System.Windows.Forms.Button()
        Me.tb_explain_4 = New System.Windows.Forms.TextBox()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.Setup.SuspendLayout()
        CType(Me.pbLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Usage.SuspendLayout()
        Me.Prestart.SuspendLayout()
        Me.Motion.SuspendLayout()
        CType(Me.pbMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s_Put_Down_Timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s_Motion_Timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s_Motion_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Card.SuspendLayout()
        CType(Me.nud_mf_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mf_end, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s_RFID_Scan_Timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Signals.SuspendLayout()
        CType(Me.s_Button_Timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStart_Pushes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbESDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RunHours.SuspendLayout()
        CType(Me.s_CertInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Power.SuspendLayout()
        Me.Advanced.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Setup)
        Me.TabControl1.Controls.Add(Me.Usage)
        Me.TabControl1.Controls.Add(Me.Prestart)
        Me.TabControl1.Controls.Add(Me.Motion)
        Me.TabControl1.Controls.Add(Me.Card)
        Me.TabControl1.Controls.Add(Me.Signals)
        Me.TabControl1.Controls.Add(Me.RunHours)
        Me.TabControl1.Controls.Add(Me.Power)
        Me.TabControl1.Controls.Add(Me.Advanced)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(473, 293)
        Me.TabControl1.TabIndex = 0
        '
        'Setup
        '
        Me.Setup.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Setup.Controls.Add(Me.lBasic)
        Me.Setup.Controls.Add(Me.pbLock)
        Me.Setup.Controls.Add(Me.cbPresets)
        Me.Setup.Controls.Add(Me.Label1)
        Me.Setup.Controls.Add(Me.pbManual)
        Me.Setup.Controls.Add(Me.pbCheckit)
        Me.Setup.Controls.Add(Me.tb_fw_ver)
        Me.Setup.Controls.Add(Me.tbClass)
        Me.Setup.Controls.Add(Me.Label9)
        Me.Setup.Controls.Add(Me.tb_Site)
        Me.Setup.Controls.Add(Me.tb_Equipment_ID)
        Me.Setup.Controls.Add(Me.Label7)
        Me.Setup.Controls.Add(Me.Label3)
        Me.Setup.Controls.Add(Me.Label8)
        Me.Setup.Location = New System.Drawing.Point(4, 22)
        Me.Setup.Name = "Setup"
        Me.Setup.Size = New System.Drawing.Size(465, 267)
        Me.Setup.TabIndex = 0
        Me.Setup.Text = "Setup"
        '
        'lBasic
        '
        Me.lBasic.AutoSize = True
        Me.lBasic.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBasic.ForeColor = System.Drawing.Color.DimGray
        Me.lBasic.Location = New System.Drawing.Point(121, 242)
        Me.lBasic.Name = "lBasic"
        Me.lBasic.Size = New System.Drawing.Size(64, 23)
        Me.lBasic.TabIndex = 64
        Me.lBasic.Text = "BASIC"
        Me.lBasic.Visible = False
        '
        'pbLock
        '
        Me.pbLock.Image = CType(resources.GetObject("pbLock.Image"), System.Drawing.Image)
        Me.pbLock.Location = New System.Drawing.Point(77, 231)
        Me.pbLock.Name = "pbLock"
        Me.pbLock.Size = New System.Drawing.Size(38, 33)
        Me.pbLock.TabIndex = 63
        Me.pbLock.TabStop = False
        Me.pbLock.Visible = False
        '
        'cbPresets
        '
        Me.cbPresets.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPresets.Location = New System.Drawing.Point(144, 178)
        Me.cbPresets.Name = "cbPresets"
        Me.cbPresets.Size = New System.Drawing.Size(269, 27)
        Me.cbPresets.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 185)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 19)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Set equipment type"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(39, 234)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 59
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(3, 234)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(35, 30)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 58
        Me.pbCheckit.TabStop = False
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_fw_ver.ForeColor = System.Drawing.Color.DimGray
        Me.tb_fw_ver.Location = New System.Drawing.Point(377, 242)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(36, 21)
        Me.tb_fw_ver.TabIndex = 51
        '
        'tbClass
        '
        Me.tbClass.BackColor = System.Drawing.Color.White
        Me.tbClass.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbClass.Location = New System.Drawing.Point(144, 115)
        Me.tbClass.Name = "tbClass"
        Me.tbClass.Size = New System.Drawing.Size(269, 27)
        Me.tbClass.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(5, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Type of Equipment"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_Site
        '
        Me.tb_Site.BackColor = System.Drawing.Color.White
        Me.tb_Site.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Site.Location = New System.Drawing.Point(144, 65)
        Me.tb_Site.Name = "tb_Site"
        Me.tb_Site.Size = New System.Drawing.Size(269, 27)
        Me.tb_Site.TabIndex = 7
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(144, 15)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(269, 27)
        Me.tb_Equipment_ID.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Equipment Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 244)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "F/W"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 20)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Equipment location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Usage
        '
        Me.Usage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Usage.Controls.Add(Me.pb1)
        Me.Usage.Controls.Add(Me.bSave)
        Me.Usage.Controls.Add(Me.bLoadAll)
        Me.Usage.Controls.Add(Me.bRefresh)
        Me.Usage.Controls.Add(Me.Label11)
        Me.Usage.Controls.Add(Me.tb_logons)
        Me.Usage.Location = New System.Drawing.Point(4, 22)
        Me.Usage.Name = "Usage"
        Me.Usage.Size = New System.Drawing.Size(465, 267)
        Me.Usage.TabIndex = 1
        Me.Usage.Text = "Usage"
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(30, 141)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(253, 21)
        Me.pb1.TabIndex = 55
        Me.pb1.Visible = False
        '
        'bSave
        '
        Me.bSave.ForeColor = System.Drawing.Color.Black
        Me.bSave.Location = New System.Drawing.Point(362, 230)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(80, 24)
        Me.bSave.TabIndex = 53
        Me.bSave.Text = "save to file"
        '
        'bLoadAll
        '
        Me.bLoadAll.ForeColor = System.Drawing.Color.Black
        Me.bLoadAll.Location = New System.Drawing.Point(362, 200)
        Me.bLoadAll.Name = "bLoadAll"
        Me.bLoadAll.Size = New System.Drawing.Size(57, 24)
        Me.bLoadAll.TabIndex = 52
        Me.bLoadAll.Text = "load all"
        '
        'bRefresh
        '
        Me.bRefresh.ForeColor = System.Drawing.Color.Black
        Me.bRefresh.Location = New System.Drawing.Point(362, 170)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(57, 24)
        Me.bRefresh.TabIndex = 50
        Me.bRefresh.Text = "refresh"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(7, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 20)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Logon History"
        '
        'tb_logons
        '
        Me.tb_logons.BackColor = System.Drawing.Color.DarkGray
        Me.tb_logons.Location = New System.Drawing.Point(7, 27)
        Me.tb_logons.Multiline = True
        Me.tb_logons.Name = "tb_logons"
        Me.tb_logons.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_logons.Size = New System.Drawing.Size(316, 227)
        Me.tb_logons.TabIndex = 15
        '
        'Prestart
        '
        Me.Prestart.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Prestart.Controls.Add(Me.cbPreEnabled)
        Me.Prestart.Controls.Add(Me.Label14)
        Me.Prestart.Controls.Add(Me.Label13)
        Me.Prestart.Controls.Add(Me.dtpPreDue)
        Me.Prestart.Location = New System.Drawing.Point(4, 22)
        Me.Prestart.Name = "Prestart"
        Me.Prestart.Size = New System.Drawing.Size(465, 267)
        Me.Prestart.TabIndex = 8
        Me.Prestart.Text = "Prestart"
        '
        'cbPreEnabled
        '
        Me.cbPreEnabled.AutoSize = True
        Me.cbPreEnabled.Location = New System.Drawing.Point(137, 16)
        Me.cbPreEnabled.Name = "cbPreEnabled"
        Me.cbPreEnabled.Size = New System.Drawing.Size(65, 17)
        Me.cbPreEnabled.TabIndex = 72
        Me.cbPreEnabled.Text = "Enabled"
        Me.cbPreEnabled.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(187, 19)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "Prestart checklists"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(68, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 19)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "Next Due"
        '
        'dtpPreDue
        '
        Me.dtpPreDue.CustomFormat = "dd/MM/yy"
        Me.dtpPreDue.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpPreDue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPreDue.Location = New System.Drawing.Point(137, 54)
        Me.dtpPreDue.Name = "dtpPreDue"
        Me.dtpPreDue.Size = New System.Drawing.Size(110, 20)
        Me.dtpPreDue.TabIndex = 68
        '
        'Motion
        '
        Me.Motion.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Motion.Controls.Add(Me.pbMove)
        Me.Motion.Controls.Add(Me.tb_explain1)
        Me.Motion.Controls.Add(Me.lPut_down_timeout)
        Me.Motion.Controls.Add(Me.s_Put_Down_Timeout)
        Me.Motion.Controls.Add(Me.lMotion_Timeout)
        Me.Motion.Controls.Add(Me.s_Motion_Timeout)
        Me.Motion.Controls.Add(Me.lMotion_Threshold)
        Me.Motion.Controls.Add(Me.s_Motion_Threshold)
        Me.Motion.Location = New System.Drawing.Point(4, 22)
        Me.Motion.Name = "Motion"
        Me.Motion.Size = New System.Drawing.Size(465, 267)
        Me.Motion.TabIndex = 3
        Me.Motion.Text = "Motion"
        '
        'pbMove
        '
        Me.pbMove.Image = CType(resources.GetObject("pbMove.Image"), System.Drawing.Image)
        Me.pbMove.Location = New System.Drawing.Point(431, 0)
        Me.pbMove.Name = "pbMove"
        Me.pbMove.Size = New System.Drawing.Size(31, 33)
        Me.pbMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbMove.TabIndex = 0
        Me.pbMove.TabStop = False
        Me.pbMove.Visible = False
        '
        'tb_explain1
        '
        Me.tb_explain1.BackColor = System.Drawing.Color.Silver
        Me.tb_explain1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_explain1.ForeColor = System.Drawing.Color.Black
        Me.tb_explain1.Location = New System.Drawing.Point(11, 202)
        Me.tb_explain1.Multiline = True
        Me.tb_explain1.Name = "tb_explain1"
        Me.tb_explain1.Size = New System.Drawing.Size(427, 62)
        Me.tb_explain1.TabIndex = 18
        '
        'lPut_down_timeout
        '
        Me.lPut_down_timeout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lPut_down_timeout.ForeColor = System.Drawing.Color.Black
        Me.lPut_down_timeout.Location = New System.Drawing.Point(24, 132)
        Me.lPut_down_timeout.Name = "lPut_down_timeout"
        Me.lPut_down_timeout.Size = New System.Drawing.Size(137, 19)
        Me.lPut_down_timeout.TabIndex = 49
        Me.lPut_down_timeout.Text = "Put Down Timeout"
        '
        's_Put_Down_Timeout
        '
        Me.s_Put_Down_Timeout.Location = New System.Drawing.Point(167, 132)
        Me.s_Put_Down_Timeout.Maximum = 254
        Me.s_Put_Down_Timeout.Name = "s_Put_Down_Timeout"
        Me.s_Put_Down_Timeout.Size = New System.Drawing.Size(271, 45)
        Me.s_Put_Down_Timeout.TabIndex = 12
        Me.s_Put_Down_Timeout.TickFrequency = 20
        '
        'lMotion_Timeout
        '
        Me.lMotion_Timeout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lMotion_Timeout.ForeColor = System.Drawing.Color.Black
        Me.lMotion_Timeout.Location = New System.Drawing.Point(24, 81)
        Me.lMotion_Timeout.Name = "lMotion_Timeout"
        Me.lMotion_Timeout.Size = New System.Drawing.Size(137, 19)
        Me.lMotion_Timeout.TabIndex = 50
        Me.lMotion_Timeout.Text = "Motion Timeout"
        '
        's_Motion_Timeout
        '
        Me.s_Motion_Timeout.Location = New System.Drawing.Point(167, 81)
        Me.s_Motion_Timeout.Maximum = 254
        Me.s_Motion_Timeout.Minimum = 1
        Me.s_Motion_Timeout.Name = "s_Motion_Timeout"
        Me.s_Motion_Timeout.Size = New System.Drawing.Size(271, 45)
        Me.s_Motion_Timeout.TabIndex = 9
        Me.s_Motion_Timeout.TickFrequency = 20
        Me.s_Motion_Timeout.Value = 1
        '
        'lMotion_Threshold
        '
        Me.lMotion_Threshold.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lMotion_Threshold.ForeColor = System.Drawing.Color.Black
        Me.lMotion_Threshold.Location = New System.Drawing.Point(24, 30)
        Me.lMotion_Threshold.Name = "lMotion_Threshold"
        Me.lMotion_Threshold.Size = New System.Drawing.Size(137, 19)
        Me.lMotion_Threshold.TabIndex = 51
        Me.lMotion_Threshold.Text = "Motion Threshold"
        '
        's_Motion_Threshold
        '
        Me.s_Motion_Threshold.Location = New System.Drawing.Point(167, 30)
        Me.s_Motion_Threshold.Maximum = 63
        Me.s_Motion_Threshold.Minimum = 1
        Me.s_Motion_Threshold.Name = "s_Motion_Threshold"
        Me.s_Motion_Threshold.Size = New System.Drawing.Size(271, 45)
        Me.s_Motion_Threshold.TabIndex = 6
        Me.s_Motion_Threshold.TickFrequency = 6
        Me.s_Motion_Threshold.Value = 1
        '
        'Card
        '
        Me.Card.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Card.Controls.Add(Me.lMifare)
        Me.Card.Controls.Add(Me.Label2)
        Me.Card.Controls.Add(Me.lMifareStart)
        Me.Card.Controls.Add(Me.nud_mf_start)
        Me.Card.Controls.Add(Me.nud_mf_end)
        Me.Card.Controls.Add(Me.rb_basic)
        Me.Card.Controls.Add(Me.tb_Explain_2)
        Me.Card.Controls.Add(Me.lRFID_Scan_Timeout)
        Me.Card.Controls.Add(Me.s_RFID_Scan_Timeout)
        Me.Card.Controls.Add(Me.rb_enterprise)
        Me.Card.Controls.Add(Me.lAccesspack_mode)
        Me.Card.Location = New System.Drawing.Point(4, 22)
        Me.Card.Name = "Card"
        Me.Card.Size = New System.Drawing.Size(465, 267)
        Me.Card.TabIndex = 4
        Me.Card.Text = "Card"
        '
        'lMifare
        '
        Me.lMifare.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lMifare.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lMifare.ForeColor = System.Drawing.Color.Black
        Me.lMifare.Location = New System.Drawing.Point(49, 134)
        Me.lMifare.Name = "lMifare"
        Me.lMifare.Size = New System.Drawing.Size(150, 19)
        Me.lMifare.TabIndex = 2
        Me.lMifare.Text = "Mifare Settings"
        Me.lMifare.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(316, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Last block"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lMifareStart
        '
        Me.lMifareStart.ForeColor = System.Drawing.Color.Black
        Me.lMifareStart.Location = New System.Drawing.Point(192, 136)
        Me.lMifareStart.Name = "lMifareStart"
        Me.lMifareStart.Size = New System.Drawing.Size(67, 20)
        Me.lMifareStart.TabIndex = 1
        Me.lMifareStart.Text = "First block"
        Me.lMifareStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_mf_start
        '
        Me.nud_mf_start.Location = New System.Drawing.Point(265, 134)
        Me.nud_mf_start.Maximum = New Decimal(New Integer() {159, 0, 0, 0})
        Me.nud_mf_start.Name = "nud_mf_start"
        Me.nud_mf_start.Size = New System.Drawing.Size(52, 20)
        Me.nud_mf_start.TabIndex = 54
        '
        'nud_mf_end
        '
        Me.nud_mf_end.Location = New System.Drawing.Point(389, 134)
        Me.nud_mf_end.Maximum = New Decimal(New Integer() {160, 0, 0, 0})
        Me.nud_mf_end.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mf_end.Name = "nud_mf_end"
        Me.nud_mf_end.Size = New System.Drawing.Size(52, 20)
        Me.nud_mf_end.TabIndex = 51
        Me.nud_mf_end.Value = New Decimal(New Integer() {160, 0, 0, 0})
        '
        'rb_basic
        '
        Me.rb_basic.ForeColor = System.Drawing.Color.Black
        Me.rb_basic.Location = New System.Drawing.Point(317, 66)
        Me.rb_basic.Name = "rb_basic"
        Me.rb_basic.Size = New System.Drawing.Size(63, 20)
        Me.rb_basic.TabIndex = 1
        Me.rb_basic.Text = "Basic"
        '
        'tb_Explain_2
        '
        Me.tb_Explain_2.BackColor = System.Drawing.Color.Silver
        Me.tb_Explain_2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_Explain_2.ForeColor = System.Drawing.Color.Black
        Me.tb_Explain_2.Location = New System.Drawing.Point(16, 176)
        Me.tb_Explain_2.Multiline = True
        Me.tb_Explain_2.Name = "tb_Explain_2"
        Me.tb_Explain_2.Size = New System.Drawing.Size(428, 88)
        Me.tb_Explain_2.TabIndex = 27
        '
        'lRFID_Scan_Timeout
        '
        Me.lRFID_Scan_Timeout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lRFID_Scan_Timeout.ForeColor = System.Drawing.Color.Black
        Me.lRFID_Scan_Timeout.Location = New System.Drawing.Point(55, 15)
        Me.lRFID_Scan_Timeout.Name = "lRFID_Scan_Timeout"
        Me.lRFID_Scan_Timeout.Size = New System.Drawing.Size(150, 19)
        Me.lRFID_Scan_Timeout.TabIndex = 56
        Me.lRFID_Scan_Timeout.Text = "Time to scan for a card"
        Me.lRFID_Scan_Timeout.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        's_RFID_Scan_Timeout
        '
        Me.s_RFID_Scan_Timeout.Location = New System.Drawing.Point(205, 15)
        Me.s_RFID_Scan_Timeout.Maximum = 254
        Me.s_RFID_Scan_Timeout.Name = "s_RFID_Scan_Timeout"
        Me.s_RFID_Scan_Timeout.Size = New System.Drawing.Size(239, 45)
        Me.s_RFID_Scan_Timeout.TabIndex = 17
        Me.s_RFID_Scan_Timeout.TickFrequency = 20
        '
        'rb_enterprise
        '
        Me.rb_enterprise.Checked = True
        Me.rb_enterprise.ForeColor = System.Drawing.Color.Black
        Me.rb_enterprise.Location = New System.Drawing.Point(211, 65)
        Me.rb_enterprise.Name = "rb_enterprise"
        Me.rb_enterprise.Size = New System.Drawing.Size(100, 20)
        Me.rb_enterprise.TabIndex = 0
        Me.rb_enterprise.TabStop = True
        Me.rb_enterprise.Text = "Enterprise"
        '
        'lAccesspack_mode
        '
        Me.lAccesspack_mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lAccesspack_mode.ForeColor = System.Drawing.Color.Black
        Me.lAccesspack_mode.Location = New System.Drawing.Point(87, 68)
        Me.lAccesspack_mode.Name = "lAccesspack_mode"
        Me.lAccesspack_mode.Size = New System.Drawing.Size(118, 19)
        Me.lAccesspack_mode.TabIndex = 55
        Me.lAccesspack_mode.Text = "Accesspack Mode"
        Me.lAccesspack_mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Signals
        '
        Me.Signals.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Signals.Controls.Add(Me.cbESIgnore)
        Me.Signals.Controls.Add(Me.lESSens)
        Me.Signals.Controls.Add(Me.cbCrank)
        Me.Signals.Controls.Add(Me.lStartCount)
        Me.Signals.Controls.Add(Me.cb_invert_eso)
        Me.Signals.Controls.Add(Me.cbEStop_Edge)
        Me.Signals.Controls.Add(Me.cbDoor)
        Me.Signals.Controls.Add(Me.lPendant_Mode)
        Me.Signals.Controls.Add(Me.cbPendant)
        Me.Signals.Controls.Add(Me.tbESState)
        Me.Signals.Controls.Add(Me.lestop)
        Me.Signals.Controls.Add(Me.cb_E_Stop)
        Me.Signals.Controls.Add(Me.tb_explain_3)
        Me.Signals.Controls.Add(Me.lbutton_Timeout)
        Me.Signals.Controls.Add(Me.s_Button_Timeout)
        Me.Signals.Controls.Add(Me.tbStart_Pushes)
        Me.Signals.Controls.Add(Me.tbESDebounce)
        Me.Signals.Location = New System.Drawing.Point(4, 22)
        Me.Signals.Name = "Signals"
        Me.Signals.Size = New System.Drawing.Size(465, 267)
        Me.Signals.TabIndex = 5
        Me.Signals.Text = "Signals"
        '
        'cbESIgnore
        '
        Me.cbESIgnore.ForeColor = System.Drawing.Color.Black
        Me.cbESIgnore.Location = New System.Drawing.Point(338, 51)
        Me.cbESIgnore.Name = "cbESIgnore"
        Me.cbESIgnore.Size = New System.Drawing.Size(88, 20)
        Me.cbESIgnore.TabIndex = 73
        Me.cbESIgnore.Text = "Ignore Input"
        '
        'lESSens
        '
        Me.lESSens.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lESSens.ForeColor = System.Drawing.Color.Black
        Me.lESSens.Location = New System.Drawing.Point(272, 81)
        Me.lESSens.Name = "lESSens"
        Me.lESSens.Size = New System.Drawing.Size(70, 19)
        Me.lESSens.TabIndex = 72
        Me.lESSens.Text = "Sensitivity"
        Me.lESSens.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbCrank
        '
        Me.cbCrank.ForeColor = System.Drawing.Color.Black
        Me.cbCrank.Location = New System.Drawing.Point(338, 116)
        Me.cbCrank.Name = "cbCrank"
        Me.cbCrank.Size = New System.Drawing.Size(107, 20)
        Me.cbCrank.TabIndex = 70
        Me.cbCrank.Text = "Crank Mode"
        '
        'lStartCount
        '
        Me.lStartCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lStartCount.ForeColor = System.Drawing.Color.Black
        Me.lStartCount.Location = New System.Drawing.Point(19, 156)
        Me.lStartCount.Name = "lStartCount"
        Me.lStartCount.Size = New System.Drawing.Size(135, 19)
        Me.lStartCount.TabIndex = 69
        Me.lStartCount.Text = "Start Pushes"
        Me.lStartCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cb_invert_eso
        '
        Me.cb_invert_eso.ForeColor = System.Drawing.Color.Black
        Me.cb_invert_eso.Location = New System.Drawing.Point(247, 52)
        Me.cb_invert_eso.Name = "cb_invert_eso"
        Me.cb_invert_eso.Size = New System.Drawing.Size(102, 20)
        Me.cb_invert_eso.TabIndex = 64
        Me.cb_invert_eso.Text = "Invert Output"
        '
        'cbEStop_Edge
        '
        Me.cbEStop_Edge.ForeColor = System.Drawing.Color.Black
        Me.cbEStop_Edge.Location = New System.Drawing.Point(163, 78)
        Me.cbEStop_Edge.Name = "cbEStop_Edge"
        Me.cbEStop_Edge.Size = New System.Drawing.Size(120, 20)
        Me.cbEStop_Edge.TabIndex = 56
        Me.cbEStop_Edge.Text = "Edge Triggered"
        '
        'cbDoor
        '
        Me.cbDoor.ForeColor = System.Drawing.Color.Black
        Me.cbDoor.Location = New System.Drawing.Point(260, 117)
        Me.cbDoor.Name = "cbDoor"
        Me.cbDoor.Size = New System.Drawing.Size(115, 20)
        Me.cbDoor.TabIndex = 52
        Me.cbDoor.Text = "Door Mode"
        '
        'lPendant_Mode
        '
        Me.lPendant_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lPendant_Mode.ForeColor = System.Drawing.Color.Black
        Me.lPendant_Mode.Location = New System.Drawing.Point(39, 117)
        Me.lPendant_Mode.Name = "lPendant_Mode"
        Me.lPendant_Mode.Size = New System.Drawing.Size(115, 19)
        Me.lPendant_Mode.TabIndex = 65
        Me.lPendant_Mode.Text = "Output Mode"
        Me.lPendant_Mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbPendant
        '
        Me.cbPendant.ForeColor = System.Drawing.Color.Black
        Me.cbPendant.Location = New System.Drawing.Point(163, 117)
        Me.cbPendant.Name = "cbPendant"
        Me.cbPendant.Size = New System.Drawing.Size(115, 20)
        Me.cbPendant.TabIndex = 29
        Me.cbPendant.Text = "Pendant Mode"
        '
        'tbESState
        '
        Me.tbESState.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbESState.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbESState.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.tbESState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbESState.Location = New System.Drawing.Point(409, 7)
        Me.tbESState.Name = "tbESState"
        Me.tbESState.Size = New System.Drawing.Size(53, 23)
        Me.tbESState.TabIndex = 25
        Me.tbESState.Text = "RUN"
        '
        'lestop
        '
        Me.lestop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lestop.ForeColor = System.Drawing.Color.Black
        Me.lestop.Location = New System.Drawing.Point(39, 53)
        Me.lestop.Name = "lestop"
        Me.lestop.Size = New System.Drawing.Size(115, 19)
        Me.lestop.TabIndex = 66
        Me.lestop.Text = "Emergency Stop"
        Me.lestop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cb_E_Stop
        '
        Me.cb_E_Stop.ForeColor = System.Drawing.Color.Black
        Me.cb_E_Stop.Location = New System.Drawing.Point(163, 51)
        Me.cb_E_Stop.Name = "cb_E_Stop"
        Me.cb_E_Stop.Size = New System.Drawing.Size(102, 20)
        Me.cb_E_Stop.TabIndex = 23
        Me.cb_E_Stop.Text = "Invert Input"
        '
        'tb_explain_3
        '
        Me.tb_explain_3.BackColor = System.Drawing.Color.Silver
        Me.tb_explain_3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_explain_3.ForeColor = System.Drawing.Color.Black
        Me.tb_explain_3.Location = New System.Drawing.Point(16, 195)
        Me.tb_explain_3.Multiline = True
        Me.tb_explain_3.Name = "tb_explain_3"
        Me.tb_explain_3.Size = New System.Drawing.Size(429, 69)
        Me.tb_explain_3.TabIndex = 21
        '
        'lbutton_Timeout
        '
        Me.lbutton_Timeout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbutton_Timeout.ForeColor = System.Drawing.Color.Black
        Me.lbutton_Timeout.Location = New System.Drawing.Point(-22, 11)
        Me.lbutton_Timeout.Name = "lbutton_Timeout"
        Me.lbutton_Timeout.Size = New System.Drawing.Size(153, 19)
        Me.lbutton_Timeout.TabIndex = 67
        Me.lbutton_Timeout.Text = "Heartbeat timeout"
        Me.lbutton_Timeout.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        's_Button_Timeout
        '
        Me.s_Button_Timeout.Location = New System.Drawing.Point(137, 11)
        Me.s_Button_Timeout.Maximum = 255
        Me.s_Button_Timeout.Name = "s_Button_Timeout"
        Me.s_Button_Timeout.Size = New System.Drawing.Size(272, 45)
        Me.s_Button_Timeout.TabIndex = 20
        Me.s_Button_Timeout.TickFrequency = 20
        '
        'tbStart_Pushes
        '
        Me.tbStart_Pushes.LargeChange = 1
        Me.tbStart_Pushes.Location = New System.Drawing.Point(160, 156)
        Me.tbStart_Pushes.Maximum = 5
        Me.tbStart_Pushes.Minimum = 1
        Me.tbStart_Pushes.Name = "tbStart_Pushes"
        Me.tbStart_Pushes.Size = New System.Drawing.Size(215, 45)
        Me.tbStart_Pushes.TabIndex = 68
        Me.tbStart_Pushes.Value = 1
        '
        'tbESDebounce
        '
        Me.tbESDebounce.Location = New System.Drawing.Point(338, 77)
        Me.tbESDebounce.Maximum = 50
        Me.tbESDebounce.Name = "tbESDebounce"
        Me.tbESDebounce.Size = New System.Drawing.Size(119, 45)
        Me.tbESDebounce.TabIndex = 71
        Me.tbESDebounce.TickFrequency = 5
        Me.tbESDebounce.Value = 1
        '
        'RunHours
        '
        Me.RunHours.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RunHours.Controls.Add(Me.rbMonths)
        Me.RunHours.Controls.Add(Me.rbDays)
        Me.RunHours.Controls.Add(Me.cbTaggedOut)
        Me.RunHours.Controls.Add(Me.cbCertLock)
        Me.RunHours.Controls.Add(Me.lNExtDue)
        Me.RunHours.Controls.Add(Me.dtpCertDue)
        Me.RunHours.Controls.Add(Me.lCert)
        Me.RunHours.Controls.Add(Me.tb_explain_5)
        Me.RunHours.Controls.Add(Me.cb_add2BT)
        Me.RunHours.Controls.Add(Me.tbRunHours)
        Me.RunHours.Controls.Add(Me.lophours)
        Me.RunHours.Controls.Add(Me.s_CertInt)
        Me.RunHours.Location = New System.Drawing.Point(4, 22)
        Me.RunHours.Name = "RunHours"
        Me.RunHours.Size = New System.Drawing.Size(465, 267)
        Me.RunHours.TabIndex = 6
        Me.RunHours.Text = "Maintenance"
        '
        'rbMonths
        '
        Me.rbMonths.AutoSize = True
        Me.rbMonths.ForeColor = System.Drawing.Color.Black
        Me.rbMonths.Location = New System.Drawing.Point(202, 80)
        Me.rbMonths.Name = "rbMonths"
        Me.rbMonths.Size = New System.Drawing.Size(60, 17)
        Me.rbMonths.TabIndex = 70
        Me.rbMonths.TabStop = True
        Me.rbMonths.Text = "Months"
        Me.rbMonths.UseVisualStyleBackColor = True
        '
        'rbDays
        '
        Me.rbDays.AutoSize = True
        Me.rbDays.ForeColor = System.Drawing.Color.Black
        Me.rbDays.Location = New System.Drawing.Point(152, 80)
        Me.rbDays.Name = "rbDays"
        Me.rbDays.Size = New System.Drawing.Size(49, 17)
        Me.rbDays.TabIndex = 69
        Me.rbDays.TabStop = True
        Me.rbDays.Text = "Days"
        Me.rbDays.UseVisualStyleBackColor = True
        '
        'cbTaggedOut
        '
        Me.cbTaggedOut.ForeColor = System.Drawing.Color.Black
        Me.cbTaggedOut.Location = New System.Drawing.Point(299, 146)
        Me.cbTaggedOut.Name = "cbTaggedOut"
        Me.cbTaggedOut.Size = New System.Drawing.Size(145, 20)
        Me.cbTaggedOut.TabIndex = 68
        Me.cbTaggedOut.Text = "Tagged Out"
        '
        'cbCertLock
        '
        Me.cbCertLock.ForeColor = System.Drawing.Color.Black
        Me.cbCertLock.Location = New System.Drawing.Point(10, 146)
        Me.cbCertLock.Name = "cbCertLock"
        Me.cbCertLock.Size = New System.Drawing.Size(145, 20)
        Me.cbCertLock.TabIndex = 66
        Me.cbCertLock.Text = "Lock when due"
        '
        'lNExtDue
        '
        Me.lNExtDue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNExtDue.ForeColor = System.Drawing.Color.Black
        Me.lNExtDue.Location = New System.Drawing.Point(265, 81)
        Me.lNExtDue.Name = "lNExtDue"
        Me.lNExtDue.Size = New System.Drawing.Size(63, 19)
        Me.lNExtDue.TabIndex = 65
        Me.lNExtDue.Text = "Next Due"
        '
        'dtpCertDue
        '
        Me.dtpCertDue.CustomFormat = "dd/MM/yy"
        Me.dtpCertDue.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpCertDue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCertDue.Location = New System.Drawing.Point(334, 80)
        Me.dtpCertDue.Name = "dtpCertDue"
        Me.dtpCertDue.Size = New System.Drawing.Size(110, 20)
        Me.dtpCertDue.TabIndex = 63
        '
        'lCert
        '
        Me.lCert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lCert.ForeColor = System.Drawing.Color.Black
        Me.lCert.Location = New System.Drawing.Point(-7, 81)
        Me.lCert.Name = "lCert"
        Me.lCert.Size = New System.Drawing.Size(148, 19)
        Me.lCert.TabIndex = 62
        Me.lCert.Text = "Maintenance interval"
        Me.lCert.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_explain_5
        '
        Me.tb_explain_5.BackColor = System.Drawing.Color.Silver
        Me.tb_explain_5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_explain_5.ForeColor = System.Drawing.Color.Black
        Me.tb_explain_5.Location = New System.Drawing.Point(7, 186)
        Me.tb_explain_5.Multiline = True
        Me.tb_explain_5.Name = "tb_explain_5"
        Me.tb_explain_5.Size = New System.Drawing.Size(455, 78)
        Me.tb_explain_5.TabIndex = 58
        '
        'cb_add2BT
        '
        Me.cb_add2BT.ForeColor = System.Drawing.Color.Black
        Me.cb_add2BT.Location = New System.Drawing.Point(243, 23)
        Me.cb_add2BT.Name = "cb_add2BT"
        Me.cb_add2BT.Size = New System.Drawing.Size(162, 20)
        Me.cb_add2BT.TabIndex = 57
        Me.cb_add2BT.Text = "Add to Bluetooth Name"
        '
        'tbRunHours
        '
        Me.tbRunHours.BackColor = System.Drawing.Color.Silver
        Me.tbRunHours.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tbRunHours.ForeColor = System.Drawing.Color.Black
        Me.tbRunHours.Location = New System.Drawing.Point(152, 23)
        Me.tbRunHours.Name = "tbRunHours"
        Me.tbRunHours.Size = New System.Drawing.Size(75, 20)
        Me.tbRunHours.TabIndex = 19
        '
        'lophours
        '
        Me.lophours.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lophours.ForeColor = System.Drawing.Color.Black
        Me.lophours.Location = New System.Drawing.Point(31, 25)
        Me.lophours.Name = "lophours"
        Me.lophours.Size = New System.Drawing.Size(110, 19)
        Me.lophours.TabIndex = 61
        Me.lophours.Text = "Operating hours"
        Me.lophours.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        's_CertInt
        '
        Me.s_CertInt.Location = New System.Drawing.Point(10, 112)
        Me.s_CertInt.Maximum = 60
        Me.s_CertInt.Name = "s_CertInt"
        Me.s_CertInt.Size = New System.Drawing.Size(434, 45)
        Me.s_CertInt.TabIndex = 67
        '
        'Power
        '
        Me.Power.Controls.Add(Me.tb_power_explain)
        Me.Power.Controls.Add(Me.cbLowPower)
        Me.Power.Controls.Add(Me.Label4)
        Me.Power.Location = New System.Drawing.Point(4, 22)
        Me.Power.Name = "Power"
        Me.Power.Size = New System.Drawing.Size(465, 267)
        Me.Power.TabIndex = 7
        Me.Power.Text = "Power"
        '
        'tb_power_explain
        '
        Me.tb_power_explain.BackColor = System.Drawing.Color.Silver
        Me.tb_power_explain.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_power_explain.ForeColor = System.Drawing.Color.Black
        Me.tb_power_explain.Location = New System.Drawing.Point(5, 174)
        Me.tb_power_explain.Multiline = True
        Me.tb_power_explain.Name = "tb_power_explain"
        Me.tb_power_explain.Size = New System.Drawing.Size(449, 78)
        Me.tb_power_explain.TabIndex = 63
        '
        'cbLowPower
        '
        Me.cbLowPower.ForeColor = System.Drawing.Color.Black
        Me.cbLowPower.Location = New System.Drawing.Point(86, 37)
        Me.cbLowPower.Name = "cbLowPower"
        Me.cbLowPower.Size = New System.Drawing.Size(162, 20)
        Me.cbLowPower.TabIndex = 62
        Me.cbLowPower.Text = "Enable Low Power Mode"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 19)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Power Options"
        '
        'Advanced
        '
        Me.Advanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Advanced.Controls.Add(Me.tbWhichLogger)
        Me.Advanced.Controls.Add(Me.cbClassRequired)
        Me.Advanced.Controls.Add(Me.cbSiteRequired)
        Me.Advanced.Controls.Add(Me.cbIDRequired)
        Me.Advanced.Controls.Add(Me.Label6)
        Me.Advanced.Controls.Add(Me.Label10)
        Me.Advanced.Controls.Add(Me.Label12)
        Me.Advanced.Controls.Add(Me.Label5)
        Me.Advanced.Controls.Add(Me.bPickLogger)
        Me.Advanced.Controls.Add(Me.bSaveSettings)
        Me.Advanced.Controls.Add(Me.bcheat)
        Me.Advanced.Controls.Add(Me.tb_explain_4)
        Me.Advanced.Location = New System.Drawing.Point(4, 22)
        Me.Advanced.Name = "Advanced"
        Me.Advanced.Size = New System.Drawing.Size(465, 267)
        Me.Advanced.TabIndex = 2
        Me.Advanced.Text = "Advanced"
        '
        'tbWhichLogger
        '
        Me.tbWhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tbWhichLogger.Location = New System.Drawing.Point(290, 19)
        Me.tbWhichLogger.Name = "tbWhichLogger"
        Me.tbWhichLogger.Size = New System.Drawing.Size(164, 20)
        Me.tbWhichLogger.TabIndex = 59
        '
        'cbClassRequired
        '
        Me.cbClassRequired.AutoSize = True
        Me.cbClassRequired.Location = New System.Drawing.Point(266, 116)
        Me.cbClassRequired.Name = "cbClassRequired"
        Me.cbClassRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbClassRequired.TabIndex = 58
        Me.cbClassRequired.UseVisualStyleBackColor = True
        '
        'cbSiteRequired
        '
        Me.cbSiteRequired.AutoSize = True
        Me.cbSiteRequired.Location = New System.Drawing.Point(180, 116)
        Me.cbSiteRequired.Name = "cbSiteRequired"
        Me.cbSiteRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbSiteRequired.TabIndex = 57
        Me.cbSiteRequired.UseVisualStyleBackColor = True
        '
        'cbIDRequired
        '
        Me.cbIDRequired.AutoSize = True
        Me.cbIDRequired.Location = New System.Drawing.Point(93, 116)
        Me.cbIDRequired.Name = "cbIDRequired"
        Me.cbIDRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbIDRequired.TabIndex = 56
        Me.cbIDRequired.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(219, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 20)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Class"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(143, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 20)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Site"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 20)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Equipment"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(187, 19)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Mandatory tokens on card"
        '
        'bPickLogger
        '
        Me.bPickLogger.ForeColor = System.Drawing.Color.Black
        Me.bPickLogger.Location = New System.Drawing.Point(168, 15)
        Me.bPickLogger.Name = "bPickLogger"
        Me.bPickLogger.Size = New System.Drawing.Size(116, 26)
        Me.bPickLogger.TabIndex = 51
        Me.bPickLogger.Text = "Bind to a Logger"
        '
        'bSaveSettings
        '
        Me.bSaveSettings.ForeColor = System.Drawing.Color.Black
        Me.bSaveSettings.Location = New System.Drawing.Point(8, 14)
        Me.bSaveSettings.Name = "bSaveSettings"
        Me.bSaveSettings.Size = New System.Drawing.Size(140, 28)
        Me.bSaveSettings.TabIndex = 50
        Me.bSaveSettings.Text = "Save Settings as Preset"
        '
        'bcheat
        '
        Me.bcheat.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bcheat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bcheat.Location = New System.Drawing.Point(146, 164)
        Me.bcheat.Name = "bcheat"
        Me.bcheat.Size = New System.Drawing.Size(184, 25)
        Me.bcheat.TabIndex = 22
        Me.bcheat.Text = "Configuration summary"
        Me.bcheat.UseVisualStyleBackColor = False
        '
        'tb_explain_4
        '
        Me.tb_explain_4.BackColor = System.Drawing.Color.Silver
        Me.tb_explain_4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_explain_4.ForeColor = System.Drawing.Color.Black
        Me.tb_explain_4.Location = New System.Drawing.Point(8, 207)
        Me.tb_explain_4.Multiline = True
        Me.tb_explain_4.Name = "tb_explain_4"
        Me.tb_explain_4.Size = New System.Drawing.Size(446, 57)
        Me.tb_explain_4.TabIndex = 19
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'Accesspack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 294)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "Accesspack"
        Me.Text = "AccessPack"
        Me.TabControl1.ResumeLayout(False)
        Me.Setup.ResumeLayout(False)
        Me.Setup.PerformLayout()
        CType(Me.pbLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Usage.ResumeLayout(False)
        Me.Usage.PerformLayout()
        Me.Prestart.ResumeLayout(False)
        Me.Prestart.PerformLayout()
        Me.Motion.ResumeLayout(False)
        Me.Motion.PerformLayout()
        CType(Me.pbMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s_Put_Down_Timeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s_Motion_Timeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s_Motion_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Card.ResumeLayout(False)
        Me.Card.PerformLayout()
        CType(Me.nud_mf_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mf_end, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s_RFID_Scan_Timeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Signals.ResumeLayout(False)
        Me.Signals.PerformLayout()
        CType(Me.s_Button_Timeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStart_Pushes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbESDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RunHours.ResumeLayout(False)
        Me.RunHours.PerformLayout()
        CType(Me.s_CertInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Power.ResumeLayout(False)
        Me.Power.PerformLayout()
        Me.Advanced.ResumeLayout(False)
        Me.Advanced.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Setup As System.Windows.Forms.TabPage
    Friend WithEvents Motion As System.Windows.Forms.TabPage
    Friend WithEvents lPut_down_timeout As System.Windows.Forms.Label
    Friend WithEvents s_Put_Down_Timeout As System.Windows.Forms.TrackBar
    Friend WithEvents lMotion_Timeout As System.Windows.Forms.Label
    Friend WithEvents s_Motion_Timeout As System.Windows.Forms.TrackBar
    Friend WithEvents lMotion_Threshold As System.Windows.Forms.Label
    Friend WithEvents s_Motion_Threshold As System.Windows.Forms.TrackBar
    Friend WithEvents Card As System.Windows.Forms.TabPage
    Friend WithEvents lRFID_Scan_Timeout As System.Windows.Forms.Label
    Friend WithEvents s_RFID_Scan_Timeout As System.Windows.Forms.TrackBar
    Friend WithEvents tb_explain1 As System.Windows.Forms.TextBox
    Friend WithEvents lAccesspack_mode As System.Windows.Forms.Label
    Friend WithEvents rb_basic As System.Windows.Forms.RadioButton
    Friend WithEvents rb_enterprise As System.Windows.Forms.RadioButton
    Friend WithEvents tb_Explain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Signals As System.Windows.Forms.TabPage
    Friend WithEvents tb_explain_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbutton_Timeout As System.Windows.Forms.Label
    Friend WithEvents s_Button_Timeout As System.Windows.Forms.TrackBar
    Friend WithEvents cb_E_Stop As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tb_Site As System.Windows.Forms.TextBox
    Friend WithEvents Advanced As System.Windows.Forms.TabPage
    Friend WithEvents tb_explain_4 As System.Windows.Forms.TextBox
    Friend WithEvents lestop As System.Windows.Forms.Label
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents tbESState As System.Windows.Forms.TextBox
    Friend WithEvents lPendant_Mode As System.Windows.Forms.Label
    Friend WithEvents cbPendant As System.Windows.Forms.CheckBox
    Friend WithEvents bcheat As System.Windows.Forms.Button
    Friend WithEvents tbClass As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tb_logons As System.Windows.Forms.TextBox
    Friend WithEvents cbDoor As System.Windows.Forms.CheckBox
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bLoadAll As System.Windows.Forms.Button
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents nud_mf_end As System.Windows.Forms.NumericUpDown
    Friend WithEvents lMifareStart As System.Windows.Forms.Label
    Friend WithEvents lMifare As System.Windows.Forms.Label
    Friend WithEvents nud_mf_start As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbEStop_Edge As System.Windows.Forms.CheckBox
    Friend WithEvents pbMove As System.Windows.Forms.PictureBox
    Friend WithEvents RunHours As System.Windows.Forms.TabPage
    Friend WithEvents tbRunHours As System.Windows.Forms.TextBox
    Friend WithEvents lophours As System.Windows.Forms.Label
    Friend WithEvents cb_add2BT As System.Windows.Forms.CheckBox
    Friend WithEvents tb_explain_5 As System.Windows.Forms.TextBox
    Friend WithEvents cb_invert_eso As System.Windows.Forms.CheckBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Protected WithEvents Usage As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents lStartCount As System.Windows.Forms.Label
    Friend WithEvents tbStart_Pushes As System.Windows.Forms.TrackBar
    Friend WithEvents dtpCertDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents lCert As System.Windows.Forms.Label
    Friend WithEvents lNExtDue As System.Windows.Forms.Label
    Friend WithEvents cbCertLock As System.Windows.Forms.CheckBox
    Friend WithEvents s_CertInt As System.Windows.Forms.TrackBar
    Friend WithEvents cbTaggedOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbCrank As System.Windows.Forms.CheckBox
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents lESSens As System.Windows.Forms.Label
    Friend WithEvents tbESDebounce As System.Windows.Forms.TrackBar
    Friend WithEvents cbESIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents Power As System.Windows.Forms.TabPage
    Friend WithEvents tb_power_explain As System.Windows.Forms.TextBox
    Friend WithEvents cbLowPower As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents rbMonths As System.Windows.Forms.RadioButton
    Friend WithEvents rbDays As System.Windows.Forms.RadioButton
    Friend WithEvents bSaveSettings As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbPresets As System.Windows.Forms.ComboBox
    Friend WithEvents cbClassRequired As System.Windows.Forms.CheckBox
    Friend WithEvents cbSiteRequired As System.Windows.Forms.CheckBox
    Friend WithEvents cbIDRequired As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bPickLogger As System.Windows.Forms.Button
    Friend WithEvents tbWhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents pbLock As System.Windows.Forms.PictureBox
    Friend WithEvents lBasic As System.Windows.Forms.Label
    Friend WithEvents Prestart As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpPreDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbPreEnabled As System.Windows.Forms.CheckBox
End Class
