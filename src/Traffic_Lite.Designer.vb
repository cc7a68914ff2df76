<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Traffic_Lite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Traffic_Lite))
        Me.tc = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.craneid = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.Hook = New System.Windows.Forms.TabPage()
        Me.tbBTStatus = New System.Windows.Forms.TextBox()
        Me.tbWhichLogger = New System.Windows.Forms.TextBox()
        Me.bPickLogger = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbOut_4 = New System.Windows.Forms.CheckBox()
        Me.rbOut_1 = New System.Windows.Forms.CheckBox()
        Me.rbOut_3 = New System.Windows.Forms.CheckBox()
        Me.rbOut_2 = New System.Windows.Forms.CheckBox()
        Me.b_ControlPro = New System.Windows.Forms.Button()
        Me.lInput = New System.Windows.Forms.Label()
        Me.pInput = New System.Windows.Forms.Panel()
        Me.rbRemote = New System.Windows.Forms.RadioButton()
        Me.rbFreq = New System.Windows.Forms.RadioButton()
        Me.rbQlink = New System.Windows.Forms.RadioButton()
        Me.rbAnalog = New System.Windows.Forms.RadioButton()
        Me.pb_raw = New System.Windows.Forms.ProgressBar()
        Me.cload = New System.Windows.Forms.TextBox()
        Me.BZero = New System.Windows.Forms.Button()
        Me.bcal = New System.Windows.Forms.Button()
        Me.pb_red = New System.Windows.Forms.PictureBox()
        Me.bReset = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Overload = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbCumulative = New System.Windows.Forms.RadioButton()
        Me.rbSingle = New System.Windows.Forms.RadioButton()
        Me.cb_invert4 = New System.Windows.Forms.CheckBox()
        Me.cb_invert3 = New System.Windows.Forms.CheckBox()
        Me.cb_invert2 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbOl2 = New System.Windows.Forms.TextBox()
        Me.tbOl3 = New System.Windows.Forms.TextBox()
        Me.tbOl4 = New System.Windows.Forms.TextBox()
        Me.cb_invert1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbOl1 = New System.Windows.Forms.TextBox()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Hook.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pInput.SuspendLayout()
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Overload.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Hook)
        Me.tc.Controls.Add(Me.Overload)
        Me.tc.Location = New System.Drawing.Point(-1, 2)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(346, 247)
        Me.tc.TabIndex = 29
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.pbCheckit)
        Me.General.Controls.Add(Me.craneid)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.tb_fw_ver)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(338, 221)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(38, 186)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 63
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(3, 195)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 40
        Me.pbCheckit.TabStop = False
        '
        'craneid
        '
        Me.craneid.BackColor = System.Drawing.Color.White
        Me.craneid.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.craneid.Location = New System.Drawing.Point(59, 15)
        Me.craneid.Name = "craneid"
        Me.craneid.Size = New System.Drawing.Size(226, 30)
        Me.craneid.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(219, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "F/W"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "ID"
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tb_fw_ver.Location = New System.Drawing.Point(261, 183)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'Hook
        '
        Me.Hook.BackColor = System.Drawing.SystemColors.Control
        Me.Hook.Controls.Add(Me.tbBTStatus)
        Me.Hook.Controls.Add(Me.tbWhichLogger)
        Me.Hook.Controls.Add(Me.bPickLogger)
        Me.Hook.Controls.Add(Me.Panel2)
        Me.Hook.Controls.Add(Me.b_ControlPro)
        Me.Hook.Controls.Add(Me.lInput)
        Me.Hook.Controls.Add(Me.pInput)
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
        Me.Hook.Size = New System.Drawing.Size(338, 221)
        Me.Hook.TabIndex = 1
        Me.Hook.Text = "Load"
        '
        'tbBTStatus
        '
        Me.tbBTStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStatus.Enabled = False
        Me.tbBTStatus.ForeColor = System.Drawing.Color.Black
        Me.tbBTStatus.Location = New System.Drawing.Point(9, 77)
        Me.tbBTStatus.Name = "tbBTStatus"
        Me.tbBTStatus.Size = New System.Drawing.Size(187, 13)
        Me.tbBTStatus.TabIndex = 51
        '
        'tbWhichLogger
        '
        Me.tbWhichLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbWhichLogger.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbWhichLogger.Enabled = False
        Me.tbWhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tbWhichLogger.Location = New System.Drawing.Point(9, 58)
        Me.tbWhichLogger.Name = "tbWhichLogger"
        Me.tbWhichLogger.Size = New System.Drawing.Size(187, 13)
        Me.tbWhichLogger.TabIndex = 50
        '
        'bPickLogger
        '
        Me.bPickLogger.Location = New System.Drawing.Point(206, 58)
        Me.bPickLogger.Name = "bPickLogger"
        Me.bPickLogger.Size = New System.Drawing.Size(116, 26)
        Me.bPickLogger.TabIndex = 49
        Me.bPickLogger.Text = "Bind"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rbOut_4)
        Me.Panel2.Controls.Add(Me.rbOut_1)
        Me.Panel2.Controls.Add(Me.rbOut_3)
        Me.Panel2.Controls.Add(Me.rbOut_2)
        Me.Panel2.Location = New System.Drawing.Point(18, 187)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(296, 26)
        Me.Panel2.TabIndex = 48
        '
        'rbOut_4
        '
        Me.rbOut_4.AutoSize = True
        Me.rbOut_4.Location = New System.Drawing.Point(214, 3)
        Me.rbOut_4.Name = "rbOut_4"
        Me.rbOut_4.Size = New System.Drawing.Size(67, 17)
        Me.rbOut_4.TabIndex = 47
        Me.rbOut_4.TabStop = False
        Me.rbOut_4.Text = "Output 4"
        Me.rbOut_4.UseVisualStyleBackColor = True
        '
        'rbOut_1
        '
        Me.rbOut_1.AutoSize = True
        Me.rbOut_1.Location = New System.Drawing.Point(7, 3)
        Me.rbOut_1.Name = "rbOut_1"
        Me.rbOut_1.Size = New System.Drawing.Size(67, 17)
        Me.rbOut_1.TabIndex = 44
        Me.rbOut_1.TabStop = False
        Me.rbOut_1.Text = "Output 1"
        Me.rbOut_1.UseVisualStyleBackColor = True
        '
        'rbOut_3
        '
        Me.rbOut_3.AutoSize = True
        Me.rbOut_3.Location = New System.Drawing.Point(145, 3)
        Me.rbOut_3.Name = "rbOut_3"
        Me.rbOut_3.Size = New System.Drawing.Size(67, 17)
        Me.rbOut_3.TabIndex = 46
        Me.rbOut_3.TabStop = False
        Me.rbOut_3.Text = "Output 3"
        Me.rbOut_3.UseVisualStyleBackColor = True
        '
        'rbOut_2
        '
        Me.rbOut_2.AutoSize = True
        Me.rbOut_2.Location = New System.Drawing.Point(76, 3)
        Me.rbOut_2.Name = "rbOut_2"
        Me.rbOut_2.Size = New System.Drawing.Size(67, 17)
        Me.rbOut_2.TabIndex = 45
        Me.rbOut_2.TabStop = False
        Me.rbOut_2.Text = "Output 2"
        Me.rbOut_2.UseVisualStyleBackColor = True
        '
        'b_ControlPro
        '
        Me.b_ControlPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_ControlPro.Location = New System.Drawing.Point(221, 152)
        Me.b_ControlPro.Name = "b_ControlPro"
        Me.b_ControlPro.Size = New System.Drawing.Size(93, 23)
        Me.b_ControlPro.TabIndex = 43
        Me.b_ControlPro.Text = "Control Pro"
        '
        'lInput
        '
        Me.lInput.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lInput.Location = New System.Drawing.Point(14, 4)
        Me.lInput.Name = "lInput"
        Me.lInput.Size = New System.Drawing.Size(79, 20)
        Me.lInput.TabIndex = 42
        Me.lInput.Text = "Input"
        '
        'pInput
        '
        Me.pInput.Controls.Add(Me.rbRemote)
        Me.pInput.Controls.Add(Me.rbFreq)
        Me.pInput.Controls.Add(Me.rbQlink)
        Me.pInput.Controls.Add(Me.rbAnalog)
        Me.pInput.Location = New System.Drawing.Point(7, 15)
        Me.pInput.Name = "pInput"
        Me.pInput.Size = New System.Drawing.Size(315, 39)
        Me.pInput.TabIndex = 21
        '
        'rbRemote
        '
        Me.rbRemote.AutoSize = True
        Me.rbRemote.Location = New System.Drawing.Point(226, 15)
        Me.rbRemote.Name = "rbRemote"
        Me.rbRemote.Size = New System.Drawing.Size(66, 17)
        Me.rbRemote.TabIndex = 3
        Me.rbRemote.TabStop = True
        Me.rbRemote.Text = "HoistNet"
        Me.rbRemote.UseVisualStyleBackColor = True
        '
        'rbFreq
        '
        Me.rbFreq.AutoSize = True
        Me.rbFreq.Location = New System.Drawing.Point(141, 15)
        Me.rbFreq.Name = "rbFreq"
        Me.rbFreq.Size = New System.Drawing.Size(75, 17)
        Me.rbFreq.TabIndex = 2
        Me.rbFreq.TabStop = True
        Me.rbFreq.Text = "Frequency"
        Me.rbFreq.UseVisualStyleBackColor = True
        '
        'rbQlink
        '
        Me.rbQlink.AutoSize = True
        Me.rbQlink.Location = New System.Drawing.Point(81, 15)
        Me.rbQlink.Name = "rbQlink"
        Me.rbQlink.Size = New System.Drawing.Size(56, 17)
        Me.rbQlink.TabIndex = 1
        Me.rbQlink.TabStop = True
        Me.rbQlink.Text = "Q-Link"
        Me.rbQlink.UseVisualStyleBackColor = True
        '
        'rbAnalog
        '
        Me.rbAnalog.AutoSize = True
        Me.rbAnalog.Location = New System.Drawing.Point(4, 15)
        Me.rbAnalog.Name = "rbAnalog"
        Me.rbAnalog.Size = New System.Drawing.Size(68, 17)
        Me.rbAnalog.TabIndex = 0
        Me.rbAnalog.TabStop = True
        Me.rbAnalog.Text = "mV,mA,V"
        Me.rbAnalog.UseVisualStyleBackColor = True
        '
        'pb_raw
        '
        Me.pb_raw.Location = New System.Drawing.Point(37, 149)
        Me.pb_raw.Maximum = 32768
        Me.pb_raw.Name = "pb_raw"
        Me.pb_raw.Size = New System.Drawing.Size(171, 9)
        Me.pb_raw.TabIndex = 0
        '
        'cload
        '
        Me.cload.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.cload.Location = New System.Drawing.Point(34, 94)
        Me.cload.Name = "cload"
        Me.cload.Size = New System.Drawing.Size(177, 49)
        Me.cload.TabIndex = 1
        '
        'BZero
        '
        Me.BZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BZero.Location = New System.Drawing.Point(221, 94)
        Me.BZero.Name = "BZero"
        Me.BZero.Size = New System.Drawing.Size(49, 23)
        Me.BZero.TabIndex = 6
        Me.BZero.Text = "Zero"
        '
        'bcal
        '
        Me.bcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bcal.Location = New System.Drawing.Point(221, 123)
        Me.bcal.Name = "bcal"
        Me.bcal.Size = New System.Drawing.Size(49, 23)
        Me.bcal.TabIndex = 7
        Me.bcal.Text = "Cal"
        '
        'pb_red
        '
        Me.pb_red.BackColor = System.Drawing.Color.Red
        Me.pb_red.Location = New System.Drawing.Point(34, 147)
        Me.pb_red.Name = "pb_red"
        Me.pb_red.Size = New System.Drawing.Size(177, 13)
        Me.pb_red.TabIndex = 1
        Me.pb_red.TabStop = False
        Me.pb_red.Visible = False
        '
        'bReset
        '
        Me.bReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bReset.Location = New System.Drawing.Point(297, 106)
        Me.bReset.Name = "bReset"
        Me.bReset.Size = New System.Drawing.Size(17, 23)
        Me.bReset.TabIndex = 20
        Me.bReset.Text = "!"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(32, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Overload
        '
        Me.Overload.BackColor = System.Drawing.SystemColors.Control
        Me.Overload.Controls.Add(Me.Panel1)
        Me.Overload.Controls.Add(Me.cb_invert4)
        Me.Overload.Controls.Add(Me.cb_invert3)
        Me.Overload.Controls.Add(Me.cb_invert2)
        Me.Overload.Controls.Add(Me.Label8)
        Me.Overload.Controls.Add(Me.Label3)
        Me.Overload.Controls.Add(Me.Label2)
        Me.Overload.Controls.Add(Me.tbOl2)
        Me.Overload.Controls.Add(Me.tbOl3)
        Me.Overload.Controls.Add(Me.tbOl4)
        Me.Overload.Controls.Add(Me.cb_invert1)
        Me.Overload.Controls.Add(Me.Label6)
        Me.Overload.Controls.Add(Me.tbOl1)
        Me.Overload.Location = New System.Drawing.Point(4, 22)
        Me.Overload.Name = "Overload"
        Me.Overload.Size = New System.Drawing.Size(338, 221)
        Me.Overload.TabIndex = 2
        Me.Overload.Text = "Outputs"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.rbCumulative)
        Me.Panel1.Controls.Add(Me.rbSingle)
        Me.Panel1.Location = New System.Drawing.Point(13, 188)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(298, 25)
        Me.Panel1.TabIndex = 73
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(-20, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 20)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Output mode"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbCumulative
        '
        Me.rbCumulative.AutoSize = True
        Me.rbCumulative.Location = New System.Drawing.Point(210, 8)
        Me.rbCumulative.Name = "rbCumulative"
        Me.rbCumulative.Size = New System.Drawing.Size(77, 17)
        Me.rbCumulative.TabIndex = 1
        Me.rbCumulative.TabStop = True
        Me.rbCumulative.Text = "Cumulative"
        Me.rbCumulative.UseVisualStyleBackColor = True
        '
        'rbSingle
        '
        Me.rbSingle.AutoSize = True
        Me.rbSingle.Location = New System.Drawing.Point(138, 8)
        Me.rbSingle.Name = "rbSingle"
        Me.rbSingle.Size = New System.Drawing.Size(54, 17)
        Me.rbSingle.TabIndex = 0
        Me.rbSingle.TabStop = True
        Me.rbSingle.Text = "Single"
        Me.rbSingle.UseVisualStyleBackColor = True
        '
        'cb_invert4
        '
        Me.cb_invert4.Location = New System.Drawing.Point(211, 106)
        Me.cb_invert4.Name = "cb_invert4"
        Me.cb_invert4.Size = New System.Drawing.Size(100, 20)
        Me.cb_invert4.TabIndex = 33
        Me.cb_invert4.Text = "Output N/O"
        '
        'cb_invert3
        '
        Me.cb_invert3.Location = New System.Drawing.Point(211, 78)
        Me.cb_invert3.Name = "cb_invert3"
        Me.cb_invert3.Size = New System.Drawing.Size(100, 20)
        Me.cb_invert3.TabIndex = 31
        Me.cb_invert3.Text = "Output N/O"
        '
        'cb_invert2
        '
        Me.cb_invert2.Location = New System.Drawing.Point(211, 50)
        Me.cb_invert2.Name = "cb_invert2"
        Me.cb_invert2.Size = New System.Drawing.Size(100, 20)
        Me.cb_invert2.TabIndex = 29
        Me.cb_invert2.Text = "Output N/O"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 20)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Output 2 activates at "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Output 4 activates at "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 20)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Output 3 activates at "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl2
        '
        Me.tbOl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOl2.Location = New System.Drawing.Point(151, 47)
        Me.tbOl2.Name = "tbOl2"
        Me.tbOl2.Size = New System.Drawing.Size(54, 23)
        Me.tbOl2.TabIndex = 28
        '
        'tbOl3
        '
        Me.tbOl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOl3.Location = New System.Drawing.Point(151, 75)
        Me.tbOl3.Name = "tbOl3"
        Me.tbOl3.Size = New System.Drawing.Size(54, 23)
        Me.tbOl3.TabIndex = 30
        '
        'tbOl4
        '
        Me.tbOl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOl4.Location = New System.Drawing.Point(151, 103)
        Me.tbOl4.Name = "tbOl4"
        Me.tbOl4.Size = New System.Drawing.Size(54, 23)
        Me.tbOl4.TabIndex = 32
        '
        'cb_invert1
        '
        Me.cb_invert1.Location = New System.Drawing.Point(211, 22)
        Me.cb_invert1.Name = "cb_invert1"
        Me.cb_invert1.Size = New System.Drawing.Size(100, 20)
        Me.cb_invert1.TabIndex = 27
        Me.cb_invert1.Text = "Output N/O"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Output 1 activates at "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbOl1
        '
        Me.tbOl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOl1.Location = New System.Drawing.Point(151, 19)
        Me.tbOl1.Name = "tbOl1"
        Me.tbOl1.Size = New System.Drawing.Size(54, 23)
        Me.tbOl1.TabIndex = 26
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Traffic_Lite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 249)
        Me.Controls.Add(Me.tc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "TrafficLite"
        Me.Text = "Traffic_Lite"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Hook.ResumeLayout(False)
        Me.Hook.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pInput.ResumeLayout(False)
        Me.pInput.PerformLayout()
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Overload.ResumeLayout(False)
        Me.Overload.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents craneid As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Hook As System.Windows.Forms.TabPage
    Friend WithEvents b_ControlPro As System.Windows.Forms.Button
    Friend WithEvents lInput As System.Windows.Forms.Label
    Friend WithEvents pInput As System.Windows.Forms.Panel
    Friend WithEvents rbQlink As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents pb_raw As System.Windows.Forms.ProgressBar
    Friend WithEvents cload As System.Windows.Forms.TextBox
    Friend WithEvents BZero As System.Windows.Forms.Button
    Friend WithEvents bcal As System.Windows.Forms.Button
    Friend WithEvents pb_red As System.Windows.Forms.PictureBox
    Friend WithEvents bReset As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Overload As System.Windows.Forms.TabPage
    Friend WithEvents tbOl2 As System.Windows.Forms.TextBox
    Friend WithEvents tbOl3 As System.Windows.Forms.TextBox
    Friend WithEvents tbOl4 As System.Windows.Forms.TextBox
    Friend WithEvents cb_invert1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbOl1 As System.Windows.Forms.TextBox
    Friend WithEvents cb_invert4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_invert3 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_invert2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents rbOut_4 As System.Windows.Forms.CheckBox
    Friend WithEvents rbOut_3 As System.Windows.Forms.CheckBox
    Friend WithEvents rbOut_2 As System.Windows.Forms.CheckBox
    Friend WithEvents rbOut_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbCumulative As System.Windows.Forms.RadioButton
    Friend WithEvents rbSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rbFreq As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tbBTStatus As System.Windows.Forms.TextBox
    Friend WithEvents tbWhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents bPickLogger As System.Windows.Forms.Button
    Friend WithEvents rbRemote As System.Windows.Forms.RadioButton
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
End Class
