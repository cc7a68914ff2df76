<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maxout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Maxout))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cload = New System.Windows.Forms.TextBox()
        Me.BZero = New System.Windows.Forms.Button()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.bcal = New System.Windows.Forms.Button()
        Me.bReset = New System.Windows.Forms.Button()
        Me.pb_raw = New System.Windows.Forms.ProgressBar()
        Me.pb_red = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.craneid = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.Hook = New System.Windows.Forms.TabPage()
        Me.cbSumming = New System.Windows.Forms.CheckBox()
        Me.lsm2 = New System.Windows.Forms.Label()
        Me.lsm1 = New System.Windows.Forms.Label()
        Me.tbCombinedLoad = New System.Windows.Forms.TextBox()
        Me.tbBTStatus = New System.Windows.Forms.TextBox()
        Me.tbWhichLogger = New System.Windows.Forms.TextBox()
        Me.bPickLogger = New System.Windows.Forms.Button()
        Me.rbremote = New System.Windows.Forms.RadioButton()
        Me.rbAnalog = New System.Windows.Forms.RadioButton()
        Me.rbQlink = New System.Windows.Forms.RadioButton()
        Me.rbFreq = New System.Windows.Forms.RadioButton()
        Me.b_ControlPro = New System.Windows.Forms.Button()
        Me.lInput = New System.Windows.Forms.Label()
        Me.Overload = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lcombined = New System.Windows.Forms.Label()
        Me.tbCombinedLimit = New System.Windows.Forms.TextBox()
        Me.limlab1 = New System.Windows.Forms.Label()
        Me.tbOl1 = New System.Windows.Forms.TextBox()
        Me.limlab2 = New System.Windows.Forms.Label()
        Me.tbOl2 = New System.Windows.Forms.TextBox()
        Me.limlab3 = New System.Windows.Forms.Label()
        Me.tbOl3 = New System.Windows.Forms.TextBox()
        Me.limlab4 = New System.Windows.Forms.Label()
        Me.tbOl4 = New System.Windows.Forms.TextBox()
        Me.limlab5 = New System.Windows.Forms.Label()
        Me.tbOl5 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tbSensitivity = New System.Windows.Forms.TrackBar()
        Me.cb_fault_invert = New System.Windows.Forms.CheckBox()
        Me.limlab0 = New System.Windows.Forms.Label()
        Me.tbOl0 = New System.Windows.Forms.TextBox()
        Me.Logging = New System.Windows.Forms.TabPage()
        Me.lEmail = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.lH7 = New System.Windows.Forms.Label()
        Me.lH6 = New System.Windows.Forms.Label()
        Me.tbOLLast = New System.Windows.Forms.TextBox()
        Me.lH1 = New System.Windows.Forms.Label()
        Me.bRstOl = New System.Windows.Forms.Button()
        Me.lH5 = New System.Windows.Forms.Label()
        Me.lH3 = New System.Windows.Forms.Label()
        Me.tbOlSize = New System.Windows.Forms.TextBox()
        Me.lH4 = New System.Windows.Forms.Label()
        Me.lH2 = New System.Windows.Forms.Label()
        Me.tbOlCount = New System.Windows.Forms.TextBox()
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Hook.SuspendLayout()
        Me.Overload.SuspendLayout()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Logging.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'cload
        '
        Me.cload.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.cload.Location = New System.Drawing.Point(97, 82)
        Me.cload.Name = "cload"
        Me.cload.Size = New System.Drawing.Size(177, 49)
        Me.cload.TabIndex = 1
        '
        'BZero
        '
        Me.BZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BZero.Location = New System.Drawing.Point(289, 83)
        Me.BZero.Name = "BZero"
        Me.BZero.Size = New System.Drawing.Size(49, 23)
        Me.BZero.TabIndex = 6
        Me.BZero.Text = "Zero"
        '
        'bcal
        '
        Me.bcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bcal.Location = New System.Drawing.Point(289, 112)
        Me.bcal.Name = "bcal"
        Me.bcal.Size = New System.Drawing.Size(49, 23)
        Me.bcal.TabIndex = 7
        Me.bcal.Text = "Cal"
        '
        'bReset
        '
        Me.bReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bReset.Location = New System.Drawing.Point(365, 95)
        Me.bReset.Name = "bReset"
        Me.bReset.Size = New System.Drawing.Size(17, 23)
        Me.bReset.TabIndex = 20
        Me.bReset.Text = "!"
        '
        'pb_raw
        '
        Me.pb_raw.Location = New System.Drawing.Point(100, 137)
        Me.pb_raw.Maximum = 32768
        Me.pb_raw.Name = "pb_raw"
        Me.pb_raw.Size = New System.Drawing.Size(171, 9)
        Me.pb_raw.TabIndex = 0
        '
        'pb_red
        '
        Me.pb_red.BackColor = System.Drawing.Color.Red
        Me.pb_red.Location = New System.Drawing.Point(97, 135)
        Me.pb_red.Name = "pb_red"
        Me.pb_red.Size = New System.Drawing.Size(177, 13)
        Me.pb_red.TabIndex = 1
        Me.pb_red.TabStop = False
        Me.pb_red.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(78, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Hook)
        Me.tc.Controls.Add(Me.Overload)
        Me.tc.Controls.Add(Me.Logging)
        Me.tc.Location = New System.Drawing.Point(2, 3)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(416, 232)
        Me.tc.TabIndex = 28
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.pbManual)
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
        Me.General.Size = New System.Drawing.Size(408, 206)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(38, 172)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 62
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(3, 181)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 46
        Me.pbCheckit.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(208, 179)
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
        Me.craneid.Size = New System.Drawing.Size(356, 30)
        Me.craneid.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(292, 146)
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
        Me.tb_fw_ver.Location = New System.Drawing.Point(334, 172)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'Hook
        '
        Me.Hook.BackColor = System.Drawing.SystemColors.Control
        Me.Hook.Controls.Add(Me.cbSumming)
        Me.Hook.Controls.Add(Me.lsm2)
        Me.Hook.Controls.Add(Me.lsm1)
        Me.Hook.Controls.Add(Me.tbCombinedLoad)
        Me.Hook.Controls.Add(Me.tbBTStatus)
        Me.Hook.Controls.Add(Me.tbWhichLogger)
        Me.Hook.Controls.Add(Me.bPickLogger)
        Me.Hook.Controls.Add(Me.rbremote)
        Me.Hook.Controls.Add(Me.rbAnalog)
        Me.Hook.Controls.Add(Me.rbQlink)
        Me.Hook.Controls.Add(Me.rbFreq)
        Me.Hook.Controls.Add(Me.b_ControlPro)
        Me.Hook.Controls.Add(Me.lInput)
        Me.Hook.Controls.Add(Me.pb_raw)
        Me.Hook.Controls.Add(Me.cload)
        Me.Hook.Controls.Add(Me.BZero)
        Me.Hook.Controls.Add(Me.bcal)
        Me.Hook.Controls.Add(Me.pb_red)
        Me.Hook.Controls.Add(Me.bReset)
        Me.Hook.Controls.Add(Me.Label10)
        Me.Hook.Location = New System.Drawing.Point(4, 22)
        Me.Hook.Name = "Hook"
        Me.Hook.Padding = New System.Windows.Forms.Padding(3)
        Me.Hook.Size = New System.Drawing.Size(408, 206)
        Me.Hook.TabIndex = 1
        Me.Hook.Text = "Load"
        '
        'cbSumming
        '
        Me.cbSumming.AutoSize = True
        Me.cbSumming.Location = New System.Drawing.Point(307, 22)
        Me.cbSumming.Name = "cbSumming"
        Me.cbSumming.Size = New System.Drawing.Size(96, 17)
        Me.cbSumming.TabIndex = 52
        Me.cbSumming.Text = "Load Summing"
        Me.cbSumming.UseVisualStyleBackColor = True
        '
        'lsm2
        '
        Me.lsm2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lsm2.Location = New System.Drawing.Point(-15, 156)
        Me.lsm2.Name = "lsm2"
        Me.lsm2.Size = New System.Drawing.Size(113, 20)
        Me.lsm2.TabIndex = 51
        Me.lsm2.Text = "Combined load"
        Me.lsm2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lsm1
        '
        Me.lsm1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lsm1.Location = New System.Drawing.Point(23, 83)
        Me.lsm1.Name = "lsm1"
        Me.lsm1.Size = New System.Drawing.Size(68, 20)
        Me.lsm1.TabIndex = 50
        Me.lsm1.Text = "This hoist"
        Me.lsm1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbCombinedLoad
        '
        Me.tbCombinedLoad.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.tbCombinedLoad.Location = New System.Drawing.Point(99, 154)
        Me.tbCombinedLoad.Name = "tbCombinedLoad"
        Me.tbCombinedLoad.Size = New System.Drawing.Size(174, 49)
        Me.tbCombinedLoad.TabIndex = 49
        '
        'tbBTStatus
        '
        Me.tbBTStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStatus.Enabled = False
        Me.tbBTStatus.ForeColor = System.Drawing.Color.Black
        Me.tbBTStatus.Location = New System.Drawing.Point(17, 63)
        Me.tbBTStatus.Name = "tbBTStatus"
        Me.tbBTStatus.Size = New System.Drawing.Size(281, 13)
        Me.tbBTStatus.TabIndex = 47
        '
        'tbWhichLogger
        '
        Me.tbWhichLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbWhichLogger.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbWhichLogger.Enabled = False
        Me.tbWhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tbWhichLogger.Location = New System.Drawing.Point(17, 45)
        Me.tbWhichLogger.Name = "tbWhichLogger"
        Me.tbWhichLogger.Size = New System.Drawing.Size(281, 13)
        Me.tbWhichLogger.TabIndex = 46
        '
        'bPickLogger
        '
        Me.bPickLogger.Location = New System.Drawing.Point(323, 42)
        Me.bPickLogger.Name = "bPickLogger"
        Me.bPickLogger.Size = New System.Drawing.Size(68, 26)
        Me.bPickLogger.TabIndex = 45
        Me.bPickLogger.Text = "Bind"
        '
        'rbremote
        '
        Me.rbremote.AutoSize = True
        Me.rbremote.Location = New System.Drawing.Point(234, 21)
        Me.rbremote.Name = "rbremote"
        Me.rbremote.Size = New System.Drawing.Size(66, 17)
        Me.rbremote.TabIndex = 44
        Me.rbremote.Text = "HoistNet"
        Me.rbremote.UseVisualStyleBackColor = True
        '
        'rbAnalog
        '
        Me.rbAnalog.AutoSize = True
        Me.rbAnalog.Checked = True
        Me.rbAnalog.Location = New System.Drawing.Point(16, 21)
        Me.rbAnalog.Name = "rbAnalog"
        Me.rbAnalog.Size = New System.Drawing.Size(68, 17)
        Me.rbAnalog.TabIndex = 0
        Me.rbAnalog.TabStop = True
        Me.rbAnalog.Text = "mV,mA,V"
        Me.rbAnalog.UseVisualStyleBackColor = True
        '
        'rbQlink
        '
        Me.rbQlink.AutoSize = True
        Me.rbQlink.Location = New System.Drawing.Point(90, 21)
        Me.rbQlink.Name = "rbQlink"
        Me.rbQlink.Size = New System.Drawing.Size(56, 17)
        Me.rbQlink.TabIndex = 1
        Me.rbQlink.Text = "Q-Link"
        Me.rbQlink.UseVisualStyleBackColor = True
        '
        'rbFreq
        '
        Me.rbFreq.AutoSize = True
        Me.rbFreq.Location = New System.Drawing.Point(152, 21)
        Me.rbFreq.Name = "rbFreq"
        Me.rbFreq.Size = New System.Drawing.Size(75, 17)
        Me.rbFreq.TabIndex = 2
        Me.rbFreq.Text = "Frequency"
        Me.rbFreq.UseVisualStyleBackColor = True
        '
        'b_ControlPro
        '
        Me.b_ControlPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_ControlPro.Location = New System.Drawing.Point(289, 141)
        Me.b_ControlPro.Name = "b_ControlPro"
        Me.b_ControlPro.Size = New System.Drawing.Size(93, 23)
        Me.b_ControlPro.TabIndex = 43
        Me.b_ControlPro.Text = "Control Pro"
        '
        'lInput
        '
        Me.lInput.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lInput.Location = New System.Drawing.Point(8, 2)
        Me.lInput.Name = "lInput"
        Me.lInput.Size = New System.Drawing.Size(79, 20)
        Me.lInput.TabIndex = 42
        Me.lInput.Text = "Input"
        '
        'Overload
        '
        Me.Overload.BackColor = System.Drawing.SystemColors.Control
        Me.Overload.Controls.Add(Me.Label12)
        Me.Overload.Controls.Add(Me.Label11)
        Me.Overload.Controls.Add(Me.Label9)
        Me.Overload.Controls.Add(Me.Label8)
        Me.Overload.Controls.Add(Me.Label7)
        Me.Overload.Controls.Add(Me.Label6)
        Me.Overload.Controls.Add(Me.Label4)
        Me.Overload.Controls.Add(Me.lcombined)
        Me.Overload.Controls.Add(Me.tbCombinedLimit)
        Me.Overload.Controls.Add(Me.limlab1)
        Me.Overload.Controls.Add(Me.tbOl1)
        Me.Overload.Controls.Add(Me.limlab2)
        Me.Overload.Controls.Add(Me.tbOl2)
        Me.Overload.Controls.Add(Me.limlab3)
        Me.Overload.Controls.Add(Me.tbOl3)
        Me.Overload.Controls.Add(Me.limlab4)
        Me.Overload.Controls.Add(Me.tbOl4)
        Me.Overload.Controls.Add(Me.limlab5)
        Me.Overload.Controls.Add(Me.tbOl5)
        Me.Overload.Controls.Add(Me.Label37)
        Me.Overload.Controls.Add(Me.tbSensitivity)
        Me.Overload.Controls.Add(Me.cb_fault_invert)
        Me.Overload.Controls.Add(Me.limlab0)
        Me.Overload.Controls.Add(Me.tbOl0)
        Me.Overload.Location = New System.Drawing.Point(4, 22)
        Me.Overload.Name = "Overload"
        Me.Overload.Size = New System.Drawing.Size(408, 206)
        Me.Overload.TabIndex = 2
        Me.Overload.Text = "Overload"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(330, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 20)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "t"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(330, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 20)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "t"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(330, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 20)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "t"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(137, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 20)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "t"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(137, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 20)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "t"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(137, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 20)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "t"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(326, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 20)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "t"
        '
        'lcombined
        '
        Me.lcombined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcombined.Location = New System.Drawing.Point(139, 179)
        Me.lcombined.Name = "lcombined"
        Me.lcombined.Size = New System.Drawing.Size(129, 20)
        Me.lcombined.TabIndex = 72
        Me.lcombined.Text = "Combined Limit"
        Me.lcombined.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbCombinedLimit
        '
        Me.tbCombinedLimit.Location = New System.Drawing.Point(274, 179)
        Me.tbCombinedLimit.Name = "tbCombinedLimit"
        Me.tbCombinedLimit.Size = New System.Drawing.Size(54, 20)
        Me.tbCombinedLimit.TabIndex = 71
        '
        'limlab1
        '
        Me.limlab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab1.Location = New System.Drawing.Point(16, 41)
        Me.limlab1.Name = "limlab1"
        Me.limlab1.Size = New System.Drawing.Size(59, 20)
        Me.limlab1.TabIndex = 70
        Me.limlab1.Text = "Limit 2"
        Me.limlab1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl1
        '
        Me.tbOl1.Location = New System.Drawing.Point(81, 41)
        Me.tbOl1.Name = "tbOl1"
        Me.tbOl1.Size = New System.Drawing.Size(54, 20)
        Me.tbOl1.TabIndex = 69
        '
        'limlab2
        '
        Me.limlab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab2.Location = New System.Drawing.Point(16, 67)
        Me.limlab2.Name = "limlab2"
        Me.limlab2.Size = New System.Drawing.Size(59, 20)
        Me.limlab2.TabIndex = 68
        Me.limlab2.Text = "Limit 3"
        Me.limlab2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl2
        '
        Me.tbOl2.Location = New System.Drawing.Point(81, 67)
        Me.tbOl2.Name = "tbOl2"
        Me.tbOl2.Size = New System.Drawing.Size(54, 20)
        Me.tbOl2.TabIndex = 67
        '
        'limlab3
        '
        Me.limlab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab3.Location = New System.Drawing.Point(209, 14)
        Me.limlab3.Name = "limlab3"
        Me.limlab3.Size = New System.Drawing.Size(59, 20)
        Me.limlab3.TabIndex = 66
        Me.limlab3.Text = "Limit 4"
        Me.limlab3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl3
        '
        Me.tbOl3.Location = New System.Drawing.Point(274, 14)
        Me.tbOl3.Name = "tbOl3"
        Me.tbOl3.Size = New System.Drawing.Size(54, 20)
        Me.tbOl3.TabIndex = 65
        '
        'limlab4
        '
        Me.limlab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab4.Location = New System.Drawing.Point(209, 40)
        Me.limlab4.Name = "limlab4"
        Me.limlab4.Size = New System.Drawing.Size(59, 20)
        Me.limlab4.TabIndex = 64
        Me.limlab4.Text = "Limit 5"
        Me.limlab4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl4
        '
        Me.tbOl4.Location = New System.Drawing.Point(274, 40)
        Me.tbOl4.Name = "tbOl4"
        Me.tbOl4.Size = New System.Drawing.Size(54, 20)
        Me.tbOl4.TabIndex = 63
        '
        'limlab5
        '
        Me.limlab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab5.Location = New System.Drawing.Point(209, 67)
        Me.limlab5.Name = "limlab5"
        Me.limlab5.Size = New System.Drawing.Size(59, 20)
        Me.limlab5.TabIndex = 62
        Me.limlab5.Text = "Limit 6"
        Me.limlab5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl5
        '
        Me.tbOl5.Location = New System.Drawing.Point(274, 67)
        Me.tbOl5.Name = "tbOl5"
        Me.tbOl5.Size = New System.Drawing.Size(54, 20)
        Me.tbOl5.TabIndex = 61
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(33, 117)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 20)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "Sensitivity"
        '
        'tbSensitivity
        '
        Me.tbSensitivity.Location = New System.Drawing.Point(56, 140)
        Me.tbSensitivity.Maximum = 3000
        Me.tbSensitivity.Name = "tbSensitivity"
        Me.tbSensitivity.Size = New System.Drawing.Size(304, 45)
        Me.tbSensitivity.TabIndex = 29
        Me.tbSensitivity.TickFrequency = 100
        Me.tbSensitivity.Value = 1
        '
        'cb_fault_invert
        '
        Me.cb_fault_invert.Location = New System.Drawing.Point(260, 115)
        Me.cb_fault_invert.Name = "cb_fault_invert"
        Me.cb_fault_invert.Size = New System.Drawing.Size(100, 20)
        Me.cb_fault_invert.TabIndex = 27
        Me.cb_fault_invert.Text = "Output N/O"
        '
        'limlab0
        '
        Me.limlab0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limlab0.Location = New System.Drawing.Point(16, 15)
        Me.limlab0.Name = "limlab0"
        Me.limlab0.Size = New System.Drawing.Size(59, 20)
        Me.limlab0.TabIndex = 28
        Me.limlab0.Text = "Limit 1"
        Me.limlab0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl0
        '
        Me.tbOl0.Location = New System.Drawing.Point(81, 15)
        Me.tbOl0.Name = "tbOl0"
        Me.tbOl0.Size = New System.Drawing.Size(54, 20)
        Me.tbOl0.TabIndex = 26
        '
        'Logging
        '
        Me.Logging.Controls.Add(Me.lEmail)
        Me.Logging.Controls.Add(Me.tbEmail)
        Me.Logging.Controls.Add(Me.lH7)
        Me.Logging.Controls.Add(Me.lH6)
        Me.Logging.Controls.Add(Me.tbOLLast)
        Me.Logging.Controls.Add(Me.lH1)
        Me.Logging.Controls.Add(Me.bRstOl)
        Me.Logging.Controls.Add(Me.lH5)
        Me.Logging.Controls.Add(Me.lH3)
        Me.Logging.Controls.Add(Me.tbOlSize)
        Me.Logging.Controls.Add(Me.lH4)
        Me.Logging.Controls.Add(Me.lH2)
        Me.Logging.Controls.Add(Me.tbOlCount)
        Me.Logging.Location = New System.Drawing.Point(4, 22)
        Me.Logging.Name = "Logging"
        Me.Logging.Size = New System.Drawing.Size(408, 206)
        Me.Logging.TabIndex = 3
        Me.Logging.Text = "Logging"
        '
        'lEmail
        '
        Me.lEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lEmail.Location = New System.Drawing.Point(6, 183)
        Me.lEmail.Name = "lEmail"
        Me.lEmail.Size = New System.Drawing.Size(60, 20)
        Me.lEmail.TabIndex = 103
        Me.lEmail.Text = "Notify"
        Me.lEmail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbEmail
        '
        Me.tbEmail.BackColor = System.Drawing.Color.White
        Me.tbEmail.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbEmail.Location = New System.Drawing.Point(72, 173)
        Me.tbEmail.MaxLength = 59
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(332, 27)
        Me.tbEmail.TabIndex = 102
        '
        'lH7
        '
        Me.lH7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH7.Location = New System.Drawing.Point(305, 100)
        Me.lH7.Name = "lH7"
        Me.lH7.Size = New System.Drawing.Size(43, 20)
        Me.lH7.TabIndex = 101
        Me.lH7.Text = "Kg"
        '
        'lH6
        '
        Me.lH6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH6.Location = New System.Drawing.Point(6, 100)
        Me.lH6.Name = "lH6"
        Me.lH6.Size = New System.Drawing.Size(221, 20)
        Me.lH6.TabIndex = 100
        Me.lH6.Text = "The last overload was"
        Me.lH6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOLLast
        '
        Me.tbOLLast.BackColor = System.Drawing.Color.White
        Me.tbOLLast.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLLast.Location = New System.Drawing.Point(233, 93)
        Me.tbOLLast.Name = "tbOLLast"
        Me.tbOLLast.Size = New System.Drawing.Size(66, 27)
        Me.tbOLLast.TabIndex = 99
        '
        'lH1
        '
        Me.lH1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH1.Location = New System.Drawing.Point(-4, 7)
        Me.lH1.Name = "lH1"
        Me.lH1.Size = New System.Drawing.Size(72, 20)
        Me.lH1.TabIndex = 98
        Me.lH1.Text = "History"
        '
        'bRstOl
        '
        Me.bRstOl.Location = New System.Drawing.Point(233, 126)
        Me.bRstOl.Name = "bRstOl"
        Me.bRstOl.Size = New System.Drawing.Size(97, 28)
        Me.bRstOl.TabIndex = 97
        Me.bRstOl.Text = "Reset counters"
        Me.bRstOl.UseVisualStyleBackColor = True
        '
        'lH5
        '
        Me.lH5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH5.Location = New System.Drawing.Point(305, 67)
        Me.lH5.Name = "lH5"
        Me.lH5.Size = New System.Drawing.Size(43, 20)
        Me.lH5.TabIndex = 96
        Me.lH5.Text = "Kg"
        '
        'lH3
        '
        Me.lH3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH3.Location = New System.Drawing.Point(6, 67)
        Me.lH3.Name = "lH3"
        Me.lH3.Size = New System.Drawing.Size(221, 20)
        Me.lH3.TabIndex = 95
        Me.lH3.Text = "The biggest overload was"
        Me.lH3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOlSize
        '
        Me.tbOlSize.BackColor = System.Drawing.Color.White
        Me.tbOlSize.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlSize.Location = New System.Drawing.Point(233, 60)
        Me.tbOlSize.Name = "tbOlSize"
        Me.tbOlSize.Size = New System.Drawing.Size(66, 27)
        Me.tbOlSize.TabIndex = 94
        '
        'lH4
        '
        Me.lH4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH4.Location = New System.Drawing.Point(295, 34)
        Me.lH4.Name = "lH4"
        Me.lH4.Size = New System.Drawing.Size(43, 20)
        Me.lH4.TabIndex = 93
        Me.lH4.Text = "times"
        '
        'lH2
        '
        Me.lH2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lH2.Location = New System.Drawing.Point(6, 34)
        Me.lH2.Name = "lH2"
        Me.lH2.Size = New System.Drawing.Size(221, 20)
        Me.lH2.TabIndex = 92
        Me.lH2.Text = "The load limit has been activated"
        Me.lH2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOlCount
        '
        Me.tbOlCount.BackColor = System.Drawing.Color.White
        Me.tbOlCount.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlCount.Location = New System.Drawing.Point(233, 27)
        Me.tbOlCount.Name = "tbOlCount"
        Me.tbOlCount.Size = New System.Drawing.Size(56, 27)
        Me.tbOlCount.TabIndex = 91
        '
        'Maxout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(422, 237)
        Me.Controls.Add(Me.tc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "Maxout"
        Me.Text = "MaxOut"
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Hook.ResumeLayout(False)
        Me.Hook.PerformLayout()
        Me.Overload.ResumeLayout(False)
        Me.Overload.PerformLayout()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Logging.ResumeLayout(False)
        Me.Logging.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cload As System.Windows.Forms.TextBox
    Friend WithEvents BZero As System.Windows.Forms.Button
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bcal As System.Windows.Forms.Button
    Friend WithEvents bReset As System.Windows.Forms.Button
    Friend WithEvents pb_raw As System.Windows.Forms.ProgressBar
    Friend WithEvents pb_red As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents Hook As System.Windows.Forms.TabPage
    Friend WithEvents lInput As System.Windows.Forms.Label
    Friend WithEvents rbQlink As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents b_ControlPro As System.Windows.Forms.Button
    Friend WithEvents rbFreq As System.Windows.Forms.RadioButton
    Friend WithEvents rbremote As System.Windows.Forms.RadioButton
    Friend WithEvents tbWhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents bPickLogger As System.Windows.Forms.Button
    Friend WithEvents tbBTStatus As System.Windows.Forms.TextBox
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents craneid As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Overload As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tbSensitivity As System.Windows.Forms.TrackBar
    Friend WithEvents cb_fault_invert As System.Windows.Forms.CheckBox
    Friend WithEvents limlab0 As System.Windows.Forms.Label
    Friend WithEvents tbOl0 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents limlab1 As System.Windows.Forms.Label
    Friend WithEvents tbOl1 As System.Windows.Forms.TextBox
    Friend WithEvents limlab2 As System.Windows.Forms.Label
    Friend WithEvents tbOl2 As System.Windows.Forms.TextBox
    Friend WithEvents limlab3 As System.Windows.Forms.Label
    Friend WithEvents tbOl3 As System.Windows.Forms.TextBox
    Friend WithEvents limlab4 As System.Windows.Forms.Label
    Friend WithEvents tbOl4 As System.Windows.Forms.TextBox
    Friend WithEvents limlab5 As System.Windows.Forms.Label
    Friend WithEvents tbOl5 As System.Windows.Forms.TextBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents Logging As System.Windows.Forms.TabPage
    Friend WithEvents lEmail As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents lH7 As System.Windows.Forms.Label
    Friend WithEvents lH6 As System.Windows.Forms.Label
    Friend WithEvents tbOLLast As System.Windows.Forms.TextBox
    Friend WithEvents lH1 As System.Windows.Forms.Label
    Friend WithEvents bRstOl As System.Windows.Forms.Button
    Friend WithEvents lH5 As System.Windows.Forms.Label
    Friend WithEvents lH3 As System.Windows.Forms.Label
    Friend WithEvents tbOlSize As System.Windows.Forms.TextBox
    Friend WithEvents lH4 As System.Windows.Forms.Label
    Friend WithEvents lH2 As System.Windows.Forms.Label
    Friend WithEvents tbOlCount As System.Windows.Forms.TextBox
    Friend WithEvents lsm2 As System.Windows.Forms.Label
    Friend WithEvents lsm1 As System.Windows.Forms.Label
    Friend WithEvents tbCombinedLoad As System.Windows.Forms.TextBox
    Friend WithEvents cbSumming As System.Windows.Forms.CheckBox
    Friend WithEvents lcombined As System.Windows.Forms.Label
    Friend WithEvents tbCombinedLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
