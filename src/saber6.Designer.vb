<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Saber6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Saber6))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Setup = New System.Windows.Forms.TabPage()
        Me.lBasic = New System.Windows.Forms.Label()
        Me.pbManual = New System.Windows.Forms.PictureBox()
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
        Me.Card = New System.Windows.Forms.TabPage()
        Me.lMifare = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lMifareStart = New System.Windows.Forms.Label()
        Me.nud_mf_start = New System.Windows.Forms.NumericUpDown()
        Me.nud_mf_end = New System.Windows.Forms.NumericUpDown()
        Me.rb_basic = New System.Windows.Forms.RadioButton()
        Me.tb_Explain_2 = New System.Windows.Forms.TextBox()
        Me.rb_enterprise = New System.Windows.Forms.RadioButton()
        Me.lAccesspack_mode = New System.Windows.Forms.Label()
        Me.Maintenance = New System.Windows.Forms.TabPage()
        Me.tb_explain_5 = New System.Windows.Forms.TextBox()
        Me.rbMonths = New System.Windows.Forms.RadioButton()
        Me.rbDays = New System.Windows.Forms.RadioButton()
        Me.cbTaggedOut = New System.Windows.Forms.CheckBox()
        Me.cbCertLock = New System.Windows.Forms.CheckBox()
        Me.lNExtDue = New System.Windows.Forms.Label()
        Me.dtpCertDue = New System.Windows.Forms.DateTimePicker()
        Me.lCert = New System.Windows.Forms.Label()
        Me.s_CertInt = New System.Windows.Forms.TrackBar()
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
        Me.tb_explain_4 = New System.Windows.Forms.TextBox()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.tbStartPushes = New System.Windows.Forms.TrackBar()
        Me.lStartPushes = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Setup.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Usage.SuspendLayout()
        Me.Card.SuspendLayout()
        CType(Me.nud_mf_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_mf_end, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Maintenance.SuspendLayout()
        CType(Me.s_CertInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Advanced.SuspendLayout()
        CType(Me.tbStartPushes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Setup)
        Me.TabControl1.Controls.Add(Me.Usage)
        Me.TabControl1.Controls.Add(Me.Card)
        Me.TabControl1.Controls.Add(Me.Maintenance)
        Me.TabControl1.Controls.Add(Me.Advanced)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(473, 293)
        Me.TabControl1.TabIndex = 1
        '
        'Setup
        '
        Me.Setup.BackColor = System.Drawing.Color.White
        Me.Setup.Controls.Add(Me.lBasic)
        Me.Setup.Controls.Add(Me.pbManual)
        Me.Setup.Controls.Add(Me.tb_fw_ver)
        Me.Setup.Controls.Add(Me.tbClass)
        Me.Setup.Controls.Add(Me.Label9)
        Me.Setup.Controls.Add(Me.tb_Site)
        Me.Setup.Controls.Add(Me.tb_Equipment_ID)
        Me.Setup.Controls.Add(Me.Label7)
        Me.Setup.Controls.Add(Me.Label3)
        Me.Setup.Controls.Add(Me.Label8)
        Me.Setup.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Setup.Location = New System.Drawing.Point(4, 25)
        Me.Setup.Name = "Setup"
        Me.Setup.Size = New System.Drawing.Size(465, 264)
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
        Me.tbClass.Location = New System.Drawing.Point(184, 115)
        Me.tbClass.Name = "tbClass"
        Me.tbClass.Size = New System.Drawing.Size(269, 27)
        Me.tbClass.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(5, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(173, 20)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Type of Equipment"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_Site
        '
        Me.tb_Site.BackColor = System.Drawing.Color.White
        Me.tb_Site.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Site.Location = New System.Drawing.Point(184, 65)
        Me.tb_Site.Name = "tb_Site"
        Me.tb_Site.Size = New System.Drawing.Size(269, 27)
        Me.tb_Site.TabIndex = 7
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(184, 15)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(269, 27)
        Me.tb_Equipment_ID.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(15, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 20)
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
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(6, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 20)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Equipment location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Usage
        '
        Me.Usage.BackColor = System.Drawing.Color.White
        Me.Usage.Controls.Add(Me.pb1)
        Me.Usage.Controls.Add(Me.bSave)
        Me.Usage.Controls.Add(Me.bLoadAll)
        Me.Usage.Controls.Add(Me.bRefresh)
        Me.Usage.Controls.Add(Me.Label11)
        Me.Usage.Controls.Add(Me.tb_logons)
        Me.Usage.Location = New System.Drawing.Point(4, 25)
        Me.Usage.Name = "Usage"
        Me.Usage.Size = New System.Drawing.Size(465, 264)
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
        Me.bSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSave.ForeColor = System.Drawing.Color.DodgerBlue
        Me.bSave.Location = New System.Drawing.Point(329, 217)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(124, 27)
        Me.bSave.TabIndex = 53
        Me.bSave.Text = "save to file"
        '
        'bLoadAll
        '
        Me.bLoadAll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bLoadAll.ForeColor = System.Drawing.Color.DodgerBlue
        Me.bLoadAll.Location = New System.Drawing.Point(329, 184)
        Me.bLoadAll.Name = "bLoadAll"
        Me.bLoadAll.Size = New System.Drawing.Size(124, 27)
        Me.bLoadAll.TabIndex = 52
        Me.bLoadAll.Text = "load all"
        '
        'bRefresh
        '
        Me.bRefresh.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bRefresh.ForeColor = System.Drawing.Color.DodgerBlue
        Me.bRefresh.Location = New System.Drawing.Point(329, 151)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(124, 27)
        Me.bRefresh.TabIndex = 50
        Me.bRefresh.Text = "refresh"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label11.Location = New System.Drawing.Point(7, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 20)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Logon History"
        '
        'tb_logons
        '
        Me.tb_logons.BackColor = System.Drawing.Color.White
        Me.tb_logons.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_logons.ForeColor = System.Drawing.Color.DarkGray
        Me.tb_logons.Location = New System.Drawing.Point(7, 27)
        Me.tb_logons.Multiline = True
        Me.tb_logons.Name = "tb_logons"
        Me.tb_logons.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_logons.Size = New System.Drawing.Size(316, 227)
        Me.tb_logons.TabIndex = 15
        '
        'Card
        '
        Me.Card.BackColor = System.Drawing.Color.White
        Me.Card.Controls.Add(Me.lMifare)
        Me.Card.Controls.Add(Me.Label2)
        Me.Card.Controls.Add(Me.lMifareStart)
        Me.Card.Controls.Add(Me.nud_mf_start)
        Me.Card.Controls.Add(Me.nud_mf_end)
        Me.Card.Controls.Add(Me.rb_basic)
        Me.Card.Controls.Add(Me.tb_Explain_2)
        Me.Card.Controls.Add(Me.rb_enterprise)
        Me.Card.Controls.Add(Me.lAccesspack_mode)
        Me.Card.Location = New System.Drawing.Point(4, 25)
        Me.Card.Name = "Card"
        Me.Card.Size = New System.Drawing.Size(465, 264)
        Me.Card.TabIndex = 4
        Me.Card.Text = "Card"
        '
        'lMifare
        '
        Me.lMifare.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lMifare.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMifare.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lMifare.Location = New System.Drawing.Point(34, 67)
        Me.lMifare.Name = "lMifare"
        Me.lMifare.Size = New System.Drawing.Size(150, 19)
        Me.lMifare.TabIndex = 2
        Me.lMifare.Text = "Mifare Settings"
        Me.lMifare.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(319, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Last block"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lMifareStart
        '
        Me.lMifareStart.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMifareStart.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lMifareStart.Location = New System.Drawing.Point(174, 67)
        Me.lMifareStart.Name = "lMifareStart"
        Me.lMifareStart.Size = New System.Drawing.Size(67, 20)
        Me.lMifareStart.TabIndex = 1
        Me.lMifareStart.Text = "First block"
        Me.lMifareStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nud_mf_start
        '
        Me.nud_mf_start.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_mf_start.ForeColor = System.Drawing.Color.DodgerBlue
        Me.nud_mf_start.Location = New System.Drawing.Point(247, 65)
        Me.nud_mf_start.Maximum = New Decimal(New Integer() {159, 0, 0, 0})
        Me.nud_mf_start.Name = "nud_mf_start"
        Me.nud_mf_start.Size = New System.Drawing.Size(52, 27)
        Me.nud_mf_start.TabIndex = 54
        '
        'nud_mf_end
        '
        Me.nud_mf_end.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_mf_end.ForeColor = System.Drawing.Color.DodgerBlue
        Me.nud_mf_end.Location = New System.Drawing.Point(392, 65)
        Me.nud_mf_end.Maximum = New Decimal(New Integer() {160, 0, 0, 0})
        Me.nud_mf_end.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_mf_end.Name = "nud_mf_end"
        Me.nud_mf_end.Size = New System.Drawing.Size(52, 27)
        Me.nud_mf_end.TabIndex = 51
        Me.nud_mf_end.Value = New Decimal(New Integer() {160, 0, 0, 0})
        '
        'rb_basic
        '
        Me.rb_basic.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_basic.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rb_basic.Location = New System.Drawing.Point(320, 26)
        Me.rb_basic.Name = "rb_basic"
        Me.rb_basic.Size = New System.Drawing.Size(92, 20)
        Me.rb_basic.TabIndex = 1
        Me.rb_basic.Text = "Basic"
        '
        'tb_Explain_2
        '
        Me.tb_Explain_2.BackColor = System.Drawing.Color.White
        Me.tb_Explain_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Explain_2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_Explain_2.Location = New System.Drawing.Point(16, 163)
        Me.tb_Explain_2.Multiline = True
        Me.tb_Explain_2.Name = "tb_Explain_2"
        Me.tb_Explain_2.Size = New System.Drawing.Size(428, 88)
        Me.tb_Explain_2.TabIndex = 27
        '
        'rb_enterprise
        '
        Me.rb_enterprise.Checked = True
        Me.rb_enterprise.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_enterprise.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rb_enterprise.Location = New System.Drawing.Point(199, 26)
        Me.rb_enterprise.Name = "rb_enterprise"
        Me.rb_enterprise.Size = New System.Drawing.Size(115, 20)
        Me.rb_enterprise.TabIndex = 0
        Me.rb_enterprise.TabStop = True
        Me.rb_enterprise.Text = "Enterprise"
        '
        'lAccesspack_mode
        '
        Me.lAccesspack_mode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAccesspack_mode.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lAccesspack_mode.Location = New System.Drawing.Point(12, 26)
        Me.lAccesspack_mode.Name = "lAccesspack_mode"
        Me.lAccesspack_mode.Size = New System.Drawing.Size(172, 19)
        Me.lAccesspack_mode.TabIndex = 55
        Me.lAccesspack_mode.Text = "Accesspack Mode"
        Me.lAccesspack_mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Maintenance
        '
        Me.Maintenance.Controls.Add(Me.tb_explain_5)
        Me.Maintenance.Controls.Add(Me.rbMonths)
        Me.Maintenance.Controls.Add(Me.rbDays)
        Me.Maintenance.Controls.Add(Me.cbTaggedOut)
        Me.Maintenance.Controls.Add(Me.cbCertLock)
        Me.Maintenance.Controls.Add(Me.lNExtDue)
        Me.Maintenance.Controls.Add(Me.dtpCertDue)
        Me.Maintenance.Controls.Add(Me.lCert)
        Me.Maintenance.Controls.Add(Me.s_CertInt)
        Me.Maintenance.Location = New System.Drawing.Point(4, 25)
        Me.Maintenance.Name = "Maintenance"
        Me.Maintenance.Size = New System.Drawing.Size(465, 264)
        Me.Maintenance.TabIndex = 5
        Me.Maintenance.Text = "Maintenance"
        Me.Maintenance.UseVisualStyleBackColor = True
        '
        'tb_explain_5
        '
        Me.tb_explain_5.BackColor = System.Drawing.Color.Silver
        Me.tb_explain_5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_explain_5.ForeColor = System.Drawing.Color.Black
        Me.tb_explain_5.Location = New System.Drawing.Point(7, 183)
        Me.tb_explain_5.Multiline = True
        Me.tb_explain_5.Name = "tb_explain_5"
        Me.tb_explain_5.Size = New System.Drawing.Size(455, 78)
        Me.tb_explain_5.TabIndex = 79
        '
        'rbMonths
        '
        Me.rbMonths.AutoSize = True
        Me.rbMonths.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbMonths.Location = New System.Drawing.Point(100, 34)
        Me.rbMonths.Name = "rbMonths"
        Me.rbMonths.Size = New System.Drawing.Size(74, 20)
        Me.rbMonths.TabIndex = 78
        Me.rbMonths.TabStop = True
        Me.rbMonths.Text = "Months"
        Me.rbMonths.UseVisualStyleBackColor = True
        '
        'rbDays
        '
        Me.rbDays.AutoSize = True
        Me.rbDays.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbDays.Location = New System.Drawing.Point(36, 34)
        Me.rbDays.Name = "rbDays"
        Me.rbDays.Size = New System.Drawing.Size(58, 20)
        Me.rbDays.TabIndex = 77
        Me.rbDays.TabStop = True
        Me.rbDays.Text = "Days"
        Me.rbDays.UseVisualStyleBackColor = True
        '
        'cbTaggedOut
        '
        Me.cbTaggedOut.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbTaggedOut.Location = New System.Drawing.Point(308, 120)
        Me.cbTaggedOut.Name = "cbTaggedOut"
        Me.cbTaggedOut.Size = New System.Drawing.Size(145, 20)
        Me.cbTaggedOut.TabIndex = 76
        Me.cbTaggedOut.Text = "Tagged Out"
        '
        'cbCertLock
        '
        Me.cbCertLock.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbCertLock.Location = New System.Drawing.Point(29, 120)
        Me.cbCertLock.Name = "cbCertLock"
        Me.cbCertLock.Size = New System.Drawing.Size(145, 20)
        Me.cbCertLock.TabIndex = 74
        Me.cbCertLock.Text = "Lock when due"
        '
        'lNExtDue
        '
        Me.lNExtDue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNExtDue.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lNExtDue.Location = New System.Drawing.Point(269, 38)
        Me.lNExtDue.Name = "lNExtDue"
        Me.lNExtDue.Size = New System.Drawing.Size(63, 19)
        Me.lNExtDue.TabIndex = 73
        Me.lNExtDue.Text = "Next Due"
        '
        'dtpCertDue
        '
        Me.dtpCertDue.CustomFormat = "dd/MM/yy"
        Me.dtpCertDue.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpCertDue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCertDue.Location = New System.Drawing.Point(338, 35)
        Me.dtpCertDue.Name = "dtpCertDue"
        Me.dtpCertDue.Size = New System.Drawing.Size(110, 23)
        Me.dtpCertDue.TabIndex = 72
        '
        'lCert
        '
        Me.lCert.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lCert.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lCert.Location = New System.Drawing.Point(-8, 0)
        Me.lCert.Name = "lCert"
        Me.lCert.Size = New System.Drawing.Size(148, 19)
        Me.lCert.TabIndex = 71
        Me.lCert.Text = "Maintenance interval"
        Me.lCert.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        's_CertInt
        '
        Me.s_CertInt.BackColor = System.Drawing.Color.White
        Me.s_CertInt.Location = New System.Drawing.Point(24, 69)
        Me.s_CertInt.Maximum = 60
        Me.s_CertInt.Name = "s_CertInt"
        Me.s_CertInt.Size = New System.Drawing.Size(434, 45)
        Me.s_CertInt.TabIndex = 75
        '
        'Advanced
        '
        Me.Advanced.BackColor = System.Drawing.Color.White
        Me.Advanced.Controls.Add(Me.lStartPushes)
        Me.Advanced.Controls.Add(Me.tbStartPushes)
        Me.Advanced.Controls.Add(Me.tbWhichLogger)
        Me.Advanced.Controls.Add(Me.cbClassRequired)
        Me.Advanced.Controls.Add(Me.cbSiteRequired)
        Me.Advanced.Controls.Add(Me.cbIDRequired)
        Me.Advanced.Controls.Add(Me.Label6)
        Me.Advanced.Controls.Add(Me.Label10)
        Me.Advanced.Controls.Add(Me.Label12)
        Me.Advanced.Controls.Add(Me.Label5)
        Me.Advanced.Controls.Add(Me.bPickLogger)
        Me.Advanced.Controls.Add(Me.tb_explain_4)
        Me.Advanced.Location = New System.Drawing.Point(4, 25)
        Me.Advanced.Name = "Advanced"
        Me.Advanced.Size = New System.Drawing.Size(465, 264)
        Me.Advanced.TabIndex = 2
        Me.Advanced.Text = "Advanced"
        '
        'tbWhichLogger
        '
        Me.tbWhichLogger.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.tbWhichLogger.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbWhichLogger.Location = New System.Drawing.Point(189, 20)
        Me.tbWhichLogger.Name = "tbWhichLogger"
        Me.tbWhichLogger.Size = New System.Drawing.Size(264, 23)
        Me.tbWhichLogger.TabIndex = 59
        '
        'cbClassRequired
        '
        Me.cbClassRequired.AutoSize = True
        Me.cbClassRequired.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClassRequired.Location = New System.Drawing.Point(382, 89)
        Me.cbClassRequired.Name = "cbClassRequired"
        Me.cbClassRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbClassRequired.TabIndex = 58
        Me.cbClassRequired.UseVisualStyleBackColor = True
        '
        'cbSiteRequired
        '
        Me.cbSiteRequired.AutoSize = True
        Me.cbSiteRequired.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSiteRequired.Location = New System.Drawing.Point(269, 89)
        Me.cbSiteRequired.Name = "cbSiteRequired"
        Me.cbSiteRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbSiteRequired.TabIndex = 57
        Me.cbSiteRequired.UseVisualStyleBackColor = True
        '
        'cbIDRequired
        '
        Me.cbIDRequired.AutoSize = True
        Me.cbIDRequired.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIDRequired.Location = New System.Drawing.Point(168, 89)
        Me.cbIDRequired.Name = "cbIDRequired"
        Me.cbIDRequired.Size = New System.Drawing.Size(15, 14)
        Me.cbIDRequired.TabIndex = 56
        Me.cbIDRequired.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.Location = New System.Drawing.Point(315, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Class"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(214, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Site"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.Location = New System.Drawing.Point(63, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 20)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Equipment"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(8, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(187, 19)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Mandatory tokens on card"
        '
        'bPickLogger
        '
        Me.bPickLogger.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPickLogger.ForeColor = System.Drawing.Color.DodgerBlue
        Me.bPickLogger.Location = New System.Drawing.Point(12, 16)
        Me.bPickLogger.Name = "bPickLogger"
        Me.bPickLogger.Size = New System.Drawing.Size(171, 26)
        Me.bPickLogger.TabIndex = 51
        Me.bPickLogger.Text = "Bind to a Logger"
        '
        'tb_explain_4
        '
        Me.tb_explain_4.BackColor = System.Drawing.Color.White
        Me.tb_explain_4.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.tb_explain_4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_explain_4.Location = New System.Drawing.Point(8, 179)
        Me.tb_explain_4.Multiline = True
        Me.tb_explain_4.Name = "tb_explain_4"
        Me.tb_explain_4.Size = New System.Drawing.Size(446, 57)
        Me.tb_explain_4.TabIndex = 19
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'tbStartPushes
        '
        Me.tbStartPushes.Location = New System.Drawing.Point(168, 121)
        Me.tbStartPushes.Minimum = 1
        Me.tbStartPushes.Name = "tbStartPushes"
        Me.tbStartPushes.Size = New System.Drawing.Size(228, 45)
        Me.tbStartPushes.TabIndex = 60
        Me.tbStartPushes.Value = 1
        '
        'lStartPushes
        '
        Me.lStartPushes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStartPushes.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lStartPushes.Location = New System.Drawing.Point(25, 121)
        Me.lStartPushes.Name = "lStartPushes"
        Me.lStartPushes.Size = New System.Drawing.Size(137, 19)
        Me.lStartPushes.TabIndex = 61
        Me.lStartPushes.Text = "Start pushes"
        Me.lStartPushes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Saber6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(472, 298)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "Saber6"
        Me.Text = "Saber6"
        Me.TabControl1.ResumeLayout(False)
        Me.Setup.ResumeLayout(False)
        Me.Setup.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Usage.ResumeLayout(False)
        Me.Usage.PerformLayout()
        Me.Card.ResumeLayout(False)
        Me.Card.PerformLayout()
        CType(Me.nud_mf_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_mf_end, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Maintenance.ResumeLayout(False)
        Me.Maintenance.PerformLayout()
        CType(Me.s_CertInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Advanced.ResumeLayout(False)
        Me.Advanced.PerformLayout()
        CType(Me.tbStartPushes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Setup As System.Windows.Forms.TabPage
    Friend WithEvents lBasic As System.Windows.Forms.Label
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents tbClass As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb_Site As System.Windows.Forms.TextBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Protected WithEvents Usage As System.Windows.Forms.TabPage
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bLoadAll As System.Windows.Forms.Button
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tb_logons As System.Windows.Forms.TextBox
    Friend WithEvents Card As System.Windows.Forms.TabPage
    Friend WithEvents lMifare As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lMifareStart As System.Windows.Forms.Label
    Friend WithEvents nud_mf_start As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_mf_end As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_basic As System.Windows.Forms.RadioButton
    Friend WithEvents tb_Explain_2 As System.Windows.Forms.TextBox
    Friend WithEvents rb_enterprise As System.Windows.Forms.RadioButton
    Friend WithEvents lAccesspack_mode As System.Windows.Forms.Label
    Friend WithEvents Advanced As System.Windows.Forms.TabPage
    Friend WithEvents tbWhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents cbClassRequired As System.Windows.Forms.CheckBox
    Friend WithEvents cbSiteRequired As System.Windows.Forms.CheckBox
    Friend WithEvents cbIDRequired As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bPickLogger As System.Windows.Forms.Button
    Friend WithEvents tb_explain_4 As System.Windows.Forms.TextBox
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Protected Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Maintenance As System.Windows.Forms.TabPage
    Friend WithEvents rbMonths As System.Windows.Forms.RadioButton
    Friend WithEvents rbDays As System.Windows.Forms.RadioButton
    Friend WithEvents cbTaggedOut As System.Windows.Forms.CheckBox
    Friend WithEvents cbCertLock As System.Windows.Forms.CheckBox
    Friend WithEvents lNExtDue As System.Windows.Forms.Label
    Friend WithEvents dtpCertDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents lCert As System.Windows.Forms.Label
    Friend WithEvents s_CertInt As System.Windows.Forms.TrackBar
    Friend WithEvents tb_explain_5 As System.Windows.Forms.TextBox
    Friend WithEvents lStartPushes As System.Windows.Forms.Label
    Friend WithEvents tbStartPushes As System.Windows.Forms.TrackBar
End Class
