<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HB200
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HB200))
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.bTest = New System.Windows.Forms.Button()
        Me.tb_fw = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tb_BTStatus2 = New System.Windows.Forms.TextBox()
        Me.tbBound2 = New System.Windows.Forms.TextBox()
        Me.bBind2 = New System.Windows.Forms.Button()
        Me.tb_BTStatus = New System.Windows.Forms.TextBox()
        Me.tbBound = New System.Windows.Forms.TextBox()
        Me.bBind = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbSense = New System.Windows.Forms.TrackBar()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbNC1 = New System.Windows.Forms.RadioButton()
        Me.rbNO1 = New System.Windows.Forms.RadioButton()
        Me.tb_ol1 = New System.Windows.Forms.TextBox()
        Me.ll1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnot2 = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.lh7 = New System.Windows.Forms.Label()
        Me.lH6 = New System.Windows.Forms.Label()
        Me.tbOLLast = New System.Windows.Forms.TextBox()
        Me.lH1 = New System.Windows.Forms.Label()
        Me.lH5 = New System.Windows.Forms.Label()
        Me.lH3 = New System.Windows.Forms.Label()
        Me.tbOlSize = New System.Windows.Forms.TextBox()
        Me.lH4 = New System.Windows.Forms.Label()
        Me.lH2 = New System.Windows.Forms.Label()
        Me.tbOlCount = New System.Windows.Forms.TextBox()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.bReset_Settings = New System.Windows.Forms.Button()
        Me.lload = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.reset_count = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbSum = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lBind2 = New System.Windows.Forms.Label()
        Me.lBind = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.tbcload = New System.Windows.Forms.TextBox()
        Me.lload2 = New System.Windows.Forms.Label()
        Me.ll2 = New System.Windows.Forms.Label()
        Me.tbHyst = New System.Windows.Forms.TrackBar()
        Me.gbTons = New System.Windows.Forms.GroupBox()
        Me.rbTons = New System.Windows.Forms.RadioButton()
        Me.rbKg = New System.Windows.Forms.RadioButton()
        Me.b_zero = New System.Windows.Forms.PictureBox()
        Me.tb_h1_load = New System.Windows.Forms.TextBox()
        Me.cbBaud = New System.Windows.Forms.ComboBox()
        Me.b_Cal = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbpersistTare = New System.Windows.Forms.CheckBox()
        Me.tbCombinedLoad = New System.Windows.Forms.TextBox()
        Me.cbInput = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gbUnits = New System.Windows.Forms.GroupBox()
        Me.rbmlb = New System.Windows.Forms.RadioButton()
        Me.rbmKg = New System.Windows.Forms.RadioButton()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.tbHyst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTons.SuspendLayout()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.gbUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(12, 486)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(72, 32)
        Me.pbManual.TabIndex = 61
        Me.pbManual.TabStop = False
        '
        'bTest
        '
        Me.bTest.Location = New System.Drawing.Point(450, 486)
        Me.bTest.Name = "bTest"
        Me.bTest.Size = New System.Drawing.Size(115, 23)
        Me.bTest.TabIndex = 42
        Me.bTest.Text = "Test display"
        Me.bTest.UseVisualStyleBackColor = True
        '
        'tb_fw
        '
        Me.tb_fw.BackColor = System.Drawing.Color.White
        Me.tb_fw.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_fw.Location = New System.Drawing.Point(812, 486)
        Me.tb_fw.Name = "tb_fw"
        Me.tb_fw.Size = New System.Drawing.Size(58, 27)
        Me.tb_fw.TabIndex = 26
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(133, 10)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(227, 27)
        Me.tb_Equipment_ID.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label14.Location = New System.Drawing.Point(646, 493)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Firmware version"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(-4, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Display ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_BTStatus2
        '
        Me.tb_BTStatus2.BackColor = System.Drawing.Color.White
        Me.tb_BTStatus2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_BTStatus2.Enabled = False
        Me.tb_BTStatus2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_BTStatus2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_BTStatus2.Location = New System.Drawing.Point(119, 98)
        Me.tb_BTStatus2.Name = "tb_BTStatus2"
        Me.tb_BTStatus2.Size = New System.Drawing.Size(227, 15)
        Me.tb_BTStatus2.TabIndex = 56
        '
        'tbBound2
        '
        Me.tbBound2.BackColor = System.Drawing.Color.White
        Me.tbBound2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBound2.Enabled = False
        Me.tbBound2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBound2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbBound2.Location = New System.Drawing.Point(119, 77)
        Me.tbBound2.Name = "tbBound2"
        Me.tbBound2.Size = New System.Drawing.Size(227, 15)
        Me.tbBound2.TabIndex = 55
        '
        'bBind2
        '
        Me.bBind2.Location = New System.Drawing.Point(352, 71)
        Me.bBind2.Name = "bBind2"
        Me.bBind2.Size = New System.Drawing.Size(33, 26)
        Me.bBind2.TabIndex = 54
        Me.bBind2.Text = "..."
        '
        'tb_BTStatus
        '
        Me.tb_BTStatus.BackColor = System.Drawing.Color.White
        Me.tb_BTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_BTStatus.Enabled = False
        Me.tb_BTStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_BTStatus.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_BTStatus.Location = New System.Drawing.Point(120, 51)
        Me.tb_BTStatus.Name = "tb_BTStatus"
        Me.tb_BTStatus.Size = New System.Drawing.Size(227, 15)
        Me.tb_BTStatus.TabIndex = 53
        '
        'tbBound
        '
        Me.tbBound.BackColor = System.Drawing.Color.White
        Me.tbBound.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBound.Enabled = False
        Me.tbBound.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBound.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tbBound.Location = New System.Drawing.Point(120, 29)
        Me.tbBound.Name = "tbBound"
        Me.tbBound.Size = New System.Drawing.Size(227, 15)
        Me.tbBound.TabIndex = 52
        '
        'bBind
        '
        Me.bBind.Location = New System.Drawing.Point(353, 26)
        Me.bBind.Name = "bBind"
        Me.bBind.Size = New System.Drawing.Size(32, 26)
        Me.bBind.TabIndex = 51
        Me.bBind.Text = "..."
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(6, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 20)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "Sensitivity"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSense
        '
        Me.tbSense.Location = New System.Drawing.Point(99, 126)
        Me.tbSense.Maximum = 30
        Me.tbSense.Name = "tbSense"
        Me.tbSense.Size = New System.Drawing.Size(263, 45)
        Me.tbSense.TabIndex = 70
        Me.tbSense.TickFrequency = 10
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label39.Location = New System.Drawing.Point(15, 77)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(71, 22)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "Contacts"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.rbNC1)
        Me.Panel1.Controls.Add(Me.rbNO1)
        Me.Panel1.Location = New System.Drawing.Point(88, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 33)
        Me.Panel1.TabIndex = 0
        '
        'rbNC1
        '
        Me.rbNC1.Checked = True
        Me.rbNC1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbNC1.Location = New System.Drawing.Point(60, 4)
        Me.rbNC1.Name = "rbNC1"
        Me.rbNC1.Size = New System.Drawing.Size(56, 20)
        Me.rbNC1.TabIndex = 1
        Me.rbNC1.TabStop = True
        Me.rbNC1.Text = "N/C"
        '
        'rbNO1
        '
        Me.rbNO1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbNO1.Location = New System.Drawing.Point(7, 4)
        Me.rbNO1.Name = "rbNO1"
        Me.rbNO1.Size = New System.Drawing.Size(56, 20)
        Me.rbNO1.TabIndex = 0
        Me.rbNO1.Text = "N/O"
        '
        'tb_ol1
        '
        Me.tb_ol1.BackColor = System.Drawing.Color.White
        Me.tb_ol1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_ol1.Location = New System.Drawing.Point(89, 27)
        Me.tb_ol1.Name = "tb_ol1"
        Me.tb_ol1.Size = New System.Drawing.Size(82, 27)
        Me.tb_ol1.TabIndex = 20
        '
        'll1
        '
        Me.ll1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ll1.Location = New System.Drawing.Point(177, 32)
        Me.ll1.Name = "ll1"
        Me.ll1.Size = New System.Drawing.Size(27, 22)
        Me.ll1.TabIndex = 61
        Me.ll1.Text = "kg"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(2, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 22)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Load limit"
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
        'tbOlSize
        '
        Me.tbOlSize.BackColor = System.Drawing.Color.White
        Me.tbOlSize.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlSize.Location = New System.Drawing.Point(236, 72)
        Me.tbOlSize.Name = "tbOlSize"
        Me.tbOlSize.Size = New System.Drawing.Size(122, 27)
        Me.tbOlSize.TabIndex = 86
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
        'tbOlCount
        '
        Me.tbOlCount.BackColor = System.Drawing.Color.White
        Me.tbOlCount.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOlCount.Location = New System.Drawing.Point(236, 35)
        Me.tbOlCount.Name = "tbOlCount"
        Me.tbOlCount.Size = New System.Drawing.Size(95, 27)
        Me.tbOlCount.TabIndex = 83
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'bReset_Settings
        '
        Me.bReset_Settings.Image = CType(resources.GetObject("bReset_Settings.Image"), System.Drawing.Image)
        Me.bReset_Settings.Location = New System.Drawing.Point(631, 482)
        Me.bReset_Settings.Name = "bReset_Settings"
        Me.bReset_Settings.Size = New System.Drawing.Size(52, 37)
        Me.bReset_Settings.TabIndex = 131
        Me.tt.SetToolTip(Me.bReset_Settings, "Reset to factory default")
        Me.bReset_Settings.UseVisualStyleBackColor = True
        '
        'lload
        '
        Me.lload.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lload.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lload.Location = New System.Drawing.Point(9, 32)
        Me.lload.Name = "lload"
        Me.lload.Size = New System.Drawing.Size(80, 22)
        Me.lload.TabIndex = 64
        Me.lload.Text = "This hoist"
        Me.lload.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(4, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 20)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "HoistNet"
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
        Me.Panel2.Location = New System.Drawing.Point(12, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(406, 229)
        Me.Panel2.TabIndex = 128
        '
        'cbSum
        '
        Me.cbSum.AutoSize = True
        Me.cbSum.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbSum.Location = New System.Drawing.Point(86, 5)
        Me.cbSum.Name = "cbSum"
        Me.cbSum.Size = New System.Drawing.Size(96, 17)
        Me.cbSum.TabIndex = 128
        Me.cbSum.Text = "Load Summing"
        Me.cbSum.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lBind2)
        Me.Panel4.Controls.Add(Me.lBind)
        Me.Panel4.Controls.Add(Me.tbBound2)
        Me.Panel4.Controls.Add(Me.bBind)
        Me.Panel4.Controls.Add(Me.cbSum)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.tbBound)
        Me.Panel4.Controls.Add(Me.tb_BTStatus)
        Me.Panel4.Controls.Add(Me.bBind2)
        Me.Panel4.Controls.Add(Me.tb_BTStatus2)
        Me.Panel4.Location = New System.Drawing.Point(450, 317)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(403, 122)
        Me.Panel4.TabIndex = 126
        '
        'lBind2
        '
        Me.lBind2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBind2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lBind2.Location = New System.Drawing.Point(72, 73)
        Me.lBind2.Name = "lBind2"
        Me.lBind2.Size = New System.Drawing.Size(49, 20)
        Me.lBind2.TabIndex = 142
        Me.lBind2.Text = "link 2"
        Me.lBind2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lBind
        '
        Me.lBind.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBind.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lBind.Location = New System.Drawing.Point(68, 25)
        Me.lBind.Name = "lBind"
        Me.lBind.Size = New System.Drawing.Size(53, 20)
        Me.lBind.TabIndex = 141
        Me.lBind.Text = "link 1"
        Me.lBind.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.tbcload)
        Me.Panel5.Controls.Add(Me.lload2)
        Me.Panel5.Controls.Add(Me.ll2)
        Me.Panel5.Controls.Add(Me.tb_ol1)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.lload)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.ll1)
        Me.Panel5.Controls.Add(Me.tbSense)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Location = New System.Drawing.Point(12, 317)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(406, 163)
        Me.Panel5.TabIndex = 130
        '
        'tbcload
        '
        Me.tbcload.BackColor = System.Drawing.Color.White
        Me.tbcload.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbcload.Location = New System.Drawing.Point(287, 26)
        Me.tbcload.Name = "tbcload"
        Me.tbcload.Size = New System.Drawing.Size(87, 27)
        Me.tbcload.TabIndex = 72
        '
        'lload2
        '
        Me.lload2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lload2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lload2.Location = New System.Drawing.Point(213, 31)
        Me.lload2.Name = "lload2"
        Me.lload2.Size = New System.Drawing.Size(73, 22)
        Me.lload2.TabIndex = 74
        Me.lload2.Text = "Combined"
        Me.lload2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'll2
        '
        Me.ll2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ll2.Location = New System.Drawing.Point(380, 31)
        Me.ll2.Name = "ll2"
        Me.ll2.Size = New System.Drawing.Size(58, 22)
        Me.ll2.TabIndex = 73
        Me.ll2.Text = "kg"
        '
        'tbHyst
        '
        Me.tbHyst.LargeChange = 1
        Me.tbHyst.Location = New System.Drawing.Point(5, 213)
        Me.tbHyst.Maximum = 250
        Me.tbHyst.Name = "tbHyst"
        Me.tbHyst.Size = New System.Drawing.Size(407, 45)
        Me.tbHyst.SmallChange = 5
        Me.tbHyst.TabIndex = 46
        Me.tbHyst.TickFrequency = 25
        '
        'gbTons
        '
        Me.gbTons.Controls.Add(Me.rbTons)
        Me.gbTons.Controls.Add(Me.rbKg)
        Me.gbTons.Location = New System.Drawing.Point(3, 138)
        Me.gbTons.Name = "gbTons"
        Me.gbTons.Size = New System.Drawing.Size(163, 30)
        Me.gbTons.TabIndex = 59
        Me.gbTons.TabStop = False
        Me.gbTons.Visible = False
        '
        'rbTons
        '
        Me.rbTons.AutoSize = True
        Me.rbTons.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbTons.Location = New System.Drawing.Point(75, 9)
        Me.rbTons.Name = "rbTons"
        Me.rbTons.Size = New System.Drawing.Size(79, 17)
        Me.rbTons.TabIndex = 1
        Me.rbTons.Text = "Show Tons"
        Me.rbTons.UseVisualStyleBackColor = True
        '
        'rbKg
        '
        Me.rbKg.AutoSize = True
        Me.rbKg.Checked = True
        Me.rbKg.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbKg.Location = New System.Drawing.Point(0, 9)
        Me.rbKg.Name = "rbKg"
        Me.rbKg.Size = New System.Drawing.Size(68, 17)
        Me.rbKg.TabIndex = 0
        Me.rbKg.TabStop = True
        Me.rbKg.Text = "Show Kg"
        Me.rbKg.UseVisualStyleBackColor = True
        '
        'b_zero
        '
        Me.b_zero.Image = CType(resources.GetObject("b_zero.Image"), System.Drawing.Image)
        Me.b_zero.Location = New System.Drawing.Point(8, 241)
        Me.b_zero.Name = "b_zero"
        Me.b_zero.Size = New System.Drawing.Size(122, 39)
        Me.b_zero.TabIndex = 124
        Me.b_zero.TabStop = False
        '
        'tb_h1_load
        '
        Me.tb_h1_load.BackColor = System.Drawing.Color.White
        Me.tb_h1_load.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_h1_load.Location = New System.Drawing.Point(3, 47)
        Me.tb_h1_load.Name = "tb_h1_load"
        Me.tb_h1_load.Size = New System.Drawing.Size(407, 85)
        Me.tb_h1_load.TabIndex = 10
        '
        'cbBaud
        '
        Me.cbBaud.FormattingEnabled = True
        Me.cbBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cbBaud.Location = New System.Drawing.Point(316, 12)
        Me.cbBaud.Name = "cbBaud"
        Me.cbBaud.Size = New System.Drawing.Size(88, 21)
        Me.cbBaud.TabIndex = 60
        '
        'b_Cal
        '
        Me.b_Cal.Image = CType(resources.GetObject("b_Cal.Image"), System.Drawing.Image)
        Me.b_Cal.Location = New System.Drawing.Point(289, 241)
        Me.b_Cal.Name = "b_Cal"
        Me.b_Cal.Size = New System.Drawing.Size(123, 43)
        Me.b_Cal.TabIndex = 125
        Me.b_Cal.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.Location = New System.Drawing.Point(4, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(408, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Minimum change before display will update"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(3, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 20)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Load Sensor Type"
        '
        'cbpersistTare
        '
        Me.cbpersistTare.AutoSize = True
        Me.cbpersistTare.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbpersistTare.Location = New System.Drawing.Point(317, 147)
        Me.cbpersistTare.Name = "cbpersistTare"
        Me.cbpersistTare.Size = New System.Drawing.Size(95, 17)
        Me.cbpersistTare.TabIndex = 127
        Me.cbpersistTare.Text = "Save tare load"
        Me.cbpersistTare.UseVisualStyleBackColor = True
        '
        'tbCombinedLoad
        '
        Me.tbCombinedLoad.BackColor = System.Drawing.Color.White
        Me.tbCombinedLoad.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbCombinedLoad.Location = New System.Drawing.Point(5, 47)
        Me.tbCombinedLoad.Name = "tbCombinedLoad"
        Me.tbCombinedLoad.Size = New System.Drawing.Size(91, 27)
        Me.tbCombinedLoad.TabIndex = 75
        '
        'cbInput
        '
        Me.cbInput.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbInput.ForeColor = System.Drawing.Color.Black
        Me.cbInput.FormattingEnabled = True
        Me.cbInput.Items.AddRange(New Object() {"mV Load Cell", "4-20mA", "0-10V", "ABUS Q", "ABUS F", "HoistNet", "RS232", "Stahl CAN single", "Stahl CAN dual", "Kone CAN"})
        Me.cbInput.Location = New System.Drawing.Point(166, 9)
        Me.cbInput.Name = "cbInput"
        Me.cbInput.Size = New System.Drawing.Size(144, 27)
        Me.cbInput.TabIndex = 129
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.gbUnits)
        Me.Panel3.Controls.Add(Me.cbInput)
        Me.Panel3.Controls.Add(Me.tbCombinedLoad)
        Me.Panel3.Controls.Add(Me.cbpersistTare)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.b_Cal)
        Me.Panel3.Controls.Add(Me.cbBaud)
        Me.Panel3.Controls.Add(Me.tb_h1_load)
        Me.Panel3.Controls.Add(Me.b_zero)
        Me.Panel3.Controls.Add(Me.gbTons)
        Me.Panel3.Controls.Add(Me.tbHyst)
        Me.Panel3.Location = New System.Drawing.Point(448, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(422, 291)
        Me.Panel3.TabIndex = 129
        '
        'gbUnits
        '
        Me.gbUnits.Controls.Add(Me.rbmlb)
        Me.gbUnits.Controls.Add(Me.rbmKg)
        Me.gbUnits.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbUnits.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbUnits.Location = New System.Drawing.Point(182, 134)
        Me.gbUnits.Name = "gbUnits"
        Me.gbUnits.Size = New System.Drawing.Size(85, 34)
        Me.gbUnits.TabIndex = 166
        Me.gbUnits.TabStop = False
        '
        'rbmlb
        '
        Me.rbmlb.AutoSize = True
        Me.rbmlb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbmlb.Location = New System.Drawing.Point(50, 13)
        Me.rbmlb.Name = "rbmlb"
        Me.rbmlb.Size = New System.Drawing.Size(33, 17)
        Me.rbmlb.TabIndex = 6
        Me.rbmlb.Text = "lb"
        Me.rbmlb.UseVisualStyleBackColor = True
        '
        'rbmKg
        '
        Me.rbmKg.AutoSize = True
        Me.rbmKg.Checked = True
        Me.rbmKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbmKg.Location = New System.Drawing.Point(6, 13)
        Me.rbmKg.Name = "rbmKg"
        Me.rbmKg.Size = New System.Drawing.Size(38, 17)
        Me.rbmKg.TabIndex = 5
        Me.rbmKg.TabStop = True
        Me.rbmKg.Text = "Kg"
        Me.rbmKg.UseVisualStyleBackColor = True
        '
        'HB200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(890, 525)
        Me.Controls.Add(Me.bReset_Settings)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.tb_fw)
        Me.Controls.Add(Me.bTest)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "HB200"
        Me.Text = "HB200"
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.tbHyst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTons.ResumeLayout(False)
        Me.gbTons.PerformLayout()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gbUnits.ResumeLayout(False)
        Me.gbUnits.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents bTest As System.Windows.Forms.Button
    Friend WithEvents tb_fw As System.Windows.Forms.TextBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb_BTStatus2 As System.Windows.Forms.TextBox
    Friend WithEvents tbBound2 As System.Windows.Forms.TextBox
    Friend WithEvents bBind2 As System.Windows.Forms.Button
    Friend WithEvents tb_BTStatus As System.Windows.Forms.TextBox
    Friend WithEvents tbBound As System.Windows.Forms.TextBox
    Friend WithEvents bBind As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbSense As System.Windows.Forms.TrackBar
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbNC1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNO1 As System.Windows.Forms.RadioButton
    Friend WithEvents tb_ol1 As System.Windows.Forms.TextBox
    Friend WithEvents ll1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents lh7 As System.Windows.Forms.Label
    Friend WithEvents lH6 As System.Windows.Forms.Label
    Friend WithEvents tbOLLast As System.Windows.Forms.TextBox
    Friend WithEvents lH1 As System.Windows.Forms.Label
    Friend WithEvents lH5 As System.Windows.Forms.Label
    Friend WithEvents lH3 As System.Windows.Forms.Label
    Friend WithEvents tbOlSize As System.Windows.Forms.TextBox
    Friend WithEvents lH4 As System.Windows.Forms.Label
    Friend WithEvents lH2 As System.Windows.Forms.Label
    Friend WithEvents tbOlCount As System.Windows.Forms.TextBox
    Friend WithEvents lnot2 As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents lload As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents reset_count As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cbSum As System.Windows.Forms.CheckBox
    Friend WithEvents lBind2 As System.Windows.Forms.Label
    Friend WithEvents lBind As System.Windows.Forms.Label
    Friend WithEvents bReset_Settings As System.Windows.Forms.Button
    Friend WithEvents tbcload As System.Windows.Forms.TextBox
    Friend WithEvents lload2 As System.Windows.Forms.Label
    Friend WithEvents ll2 As System.Windows.Forms.Label
    Friend WithEvents tbHyst As System.Windows.Forms.TrackBar
    Friend WithEvents gbTons As System.Windows.Forms.GroupBox
    Friend WithEvents rbTons As System.Windows.Forms.RadioButton
    Friend WithEvents rbKg As System.Windows.Forms.RadioButton
    Friend WithEvents b_zero As System.Windows.Forms.PictureBox
    Friend WithEvents tb_h1_load As System.Windows.Forms.TextBox
    Friend WithEvents cbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents b_Cal As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbpersistTare As System.Windows.Forms.CheckBox
    Friend WithEvents tbCombinedLoad As System.Windows.Forms.TextBox
    Friend WithEvents cbInput As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gbUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rbmlb As System.Windows.Forms.RadioButton
    Friend WithEvents rbmKg As System.Windows.Forms.RadioButton
End Class
