<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MelratecDX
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MelratecDX))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbHClass = New System.Windows.Forms.ComboBox()
        Me.cbCClass = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbMoves = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tlload = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lNorth = New System.Windows.Forms.Label()
        Me.lEast = New System.Windows.Forms.Label()
        Me.lWest = New System.Windows.Forms.Label()
        Me.lSouth = New System.Windows.Forms.Label()
        Me.lDown = New System.Windows.Forms.Label()
        Me.lUp = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbLimit = New System.Windows.Forms.TextBox()
        Me.lll1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbNO = New System.Windows.Forms.RadioButton()
        Me.rbNC = New System.Windows.Forms.RadioButton()
        Me.pbOpen = New System.Windows.Forms.PictureBox()
        Me.pbClosed = New System.Windows.Forms.PictureBox()
        Me.tbSWL = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbTime = New System.Windows.Forms.TextBox()
        Me.cbInputType = New System.Windows.Forms.ComboBox()
        Me.tbHoistNet1 = New System.Windows.Forms.TextBox()
        Me.tbHoistNet1Status = New System.Windows.Forms.TextBox()
        Me.tbHoistNet2Status = New System.Windows.Forms.TextBox()
        Me.tbHoistNet2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.bPickNet2 = New System.Windows.Forms.Button()
        Me.bPickNet1 = New System.Windows.Forms.Button()
        Me.cbSum = New System.Windows.Forms.CheckBox()
        Me.cload = New System.Windows.Forms.TextBox()
        Me.lll2 = New System.Windows.Forms.Label()
        Me.tbCLL = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.pCLL = New System.Windows.Forms.Panel()
        Me.pLL = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pLimitLog = New System.Windows.Forms.Panel()
        Me.reset_count = New System.Windows.Forms.PictureBox()
        Me.tbOLMaxAt = New System.Windows.Forms.TextBox()
        Me.tbOLMax = New System.Windows.Forms.TextBox()
        Me.llogged2 = New System.Windows.Forms.Label()
        Me.tbOLLastAt = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbOLCount = New System.Windows.Forms.TextBox()
        Me.tbOLLast = New System.Windows.Forms.TextBox()
        Me.llogged1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cbLocked = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bupload = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gbHoistNet = New System.Windows.Forms.GroupBox()
        Me.pchan2 = New System.Windows.Forms.Panel()
        Me.cbBaud = New System.Windows.Forms.ComboBox()
        Me.pBaud = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbvoltage = New System.Windows.Forms.GroupBox()
        Me.rbDC = New System.Windows.Forms.RadioButton()
        Me.rbAC = New System.Windows.Forms.RadioButton()
        Me.pbShade = New System.Windows.Forms.PictureBox()
        Me.b_Cal = New System.Windows.Forms.PictureBox()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.b_zero = New System.Windows.Forms.PictureBox()
        Me.pblfc = New System.Windows.Forms.PictureBox()
        Me.tbCabTemp = New System.Windows.Forms.TextBox()
        Me.lcabtemp = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bReset_Settings = New System.Windows.Forms.Button()
        Me.gbTrafficLite = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbTLNO3 = New System.Windows.Forms.RadioButton()
        Me.rbTLNC3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbTLNO2 = New System.Windows.Forms.RadioButton()
        Me.rbTLNC2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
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
        Me.ltl = New System.Windows.Forms.Label()
        Me.tbTLLoad1 = New System.Windows.Forms.TextBox()
        Me.gbUnits = New System.Windows.Forms.GroupBox()
        Me.rblb = New System.Windows.Forms.RadioButton()
        Me.rbKg = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCLL.SuspendLayout()
        Me.pLL.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pLimitLog.SuspendLayout()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bupload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.gbHoistNet.SuspendLayout()
        Me.pchan2.SuspendLayout()
        Me.pBaud.SuspendLayout()
        Me.gbvoltage.SuspendLayout()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pblfc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrafficLite.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.gbUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(653, 525)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "fw Ver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(707, 525)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 89
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(21, 35)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(206, 27)
        Me.tb_Equipment_ID.TabIndex = 85
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(23, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Hoist ID"
        '
        'cbHClass
        '
        Me.cbHClass.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHClass.FormattingEnabled = True
        Me.cbHClass.Items.AddRange(New Object() {"", "C1", "C2", "C3", "C4", "C5", "C6", "C7", "C8", "C9"})
        Me.cbHClass.Location = New System.Drawing.Point(9, 29)
        Me.cbHClass.Name = "cbHClass"
        Me.cbHClass.Size = New System.Drawing.Size(63, 31)
        Me.cbHClass.TabIndex = 96
        '
        'cbCClass
        '
        Me.cbCClass.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCClass.FormattingEnabled = True
        Me.cbCClass.Items.AddRange(New Object() {"", "M1", "M2", "M3", "M4", "M5", "M6", "M7", "M8", "M9"})
        Me.cbCClass.Location = New System.Drawing.Point(78, 29)
        Me.cbCClass.Name = "cbCClass"
        Me.cbCClass.Size = New System.Drawing.Size(63, 31)
        Me.cbCClass.TabIndex = 95
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(-49, -145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 20)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "WLL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(81, -145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 20)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "t"
        '
        'tbMoves
        '
        Me.tbMoves.BackColor = System.Drawing.Color.White
        Me.tbMoves.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbMoves.ForeColor = System.Drawing.Color.Gray
        Me.tbMoves.Location = New System.Drawing.Point(9, 27)
        Me.tbMoves.Name = "tbMoves"
        Me.tbMoves.Size = New System.Drawing.Size(107, 27)
        Me.tbMoves.TabIndex = 101
        Me.tbMoves.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(122, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "moves"
        '
        'tlload
        '
        Me.tlload.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlload.Location = New System.Drawing.Point(424, 42)
        Me.tlload.Name = "tlload"
        Me.tlload.Size = New System.Drawing.Size(375, 85)
        Me.tlload.TabIndex = 105
        Me.tlload.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(430, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 20)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "Input type"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(296, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 20)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "Inputs"
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 500
        '
        'lNorth
        '
        Me.lNorth.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNorth.ForeColor = System.Drawing.Color.Silver
        Me.lNorth.Location = New System.Drawing.Point(297, 37)
        Me.lNorth.Name = "lNorth"
        Me.lNorth.Size = New System.Drawing.Size(63, 43)
        Me.lNorth.TabIndex = 108
        Me.lNorth.Text = "N"
        Me.lNorth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lEast
        '
        Me.lEast.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lEast.ForeColor = System.Drawing.Color.Silver
        Me.lEast.Location = New System.Drawing.Point(327, 68)
        Me.lEast.Name = "lEast"
        Me.lEast.Size = New System.Drawing.Size(63, 43)
        Me.lEast.TabIndex = 109
        Me.lEast.Text = "E"
        Me.lEast.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lWest
        '
        Me.lWest.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lWest.ForeColor = System.Drawing.Color.Silver
        Me.lWest.Location = New System.Drawing.Point(278, 68)
        Me.lWest.Name = "lWest"
        Me.lWest.Size = New System.Drawing.Size(37, 43)
        Me.lWest.TabIndex = 110
        Me.lWest.Text = "W"
        Me.lWest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lSouth
        '
        Me.lSouth.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSouth.ForeColor = System.Drawing.Color.Silver
        Me.lSouth.Location = New System.Drawing.Point(297, 98)
        Me.lSouth.Name = "lSouth"
        Me.lSouth.Size = New System.Drawing.Size(63, 43)
        Me.lSouth.TabIndex = 111
        Me.lSouth.Text = "S"
        Me.lSouth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDown
        '
        Me.lDown.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDown.ForeColor = System.Drawing.Color.Silver
        Me.lDown.Location = New System.Drawing.Point(324, 139)
        Me.lDown.Name = "lDown"
        Me.lDown.Size = New System.Drawing.Size(63, 43)
        Me.lDown.TabIndex = 112
        Me.lDown.Text = "D"
        Me.lDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lUp
        '
        Me.lUp.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUp.ForeColor = System.Drawing.Color.Silver
        Me.lUp.Location = New System.Drawing.Point(272, 138)
        Me.lUp.Name = "lUp"
        Me.lUp.Size = New System.Drawing.Size(63, 43)
        Me.lUp.TabIndex = 113
        Me.lUp.Text = "U"
        Me.lUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(1, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 20)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "This Hoist"
        '
        'tbLimit
        '
        Me.tbLimit.BackColor = System.Drawing.Color.White
        Me.tbLimit.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbLimit.Location = New System.Drawing.Point(2, 23)
        Me.tbLimit.Name = "tbLimit"
        Me.tbLimit.Size = New System.Drawing.Size(97, 27)
        Me.tbLimit.TabIndex = 116
        Me.tbLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lll1
        '
        Me.lll1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lll1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lll1.Location = New System.Drawing.Point(96, 25)
        Me.lll1.Name = "lll1"
        Me.lll1.Size = New System.Drawing.Size(41, 20)
        Me.lll1.TabIndex = 117
        Me.lll1.Text = "kg"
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
        Me.GroupBox2.Location = New System.Drawing.Point(281, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(162, 59)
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
        'tbSWL
        '
        Me.tbSWL.BackColor = System.Drawing.Color.White
        Me.tbSWL.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSWL.Location = New System.Drawing.Point(147, 29)
        Me.tbSWL.Name = "tbSWL"
        Me.tbSWL.Size = New System.Drawing.Size(68, 30)
        Me.tbSWL.TabIndex = 125
        Me.tbSWL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.Location = New System.Drawing.Point(221, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 20)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "t"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label13.Location = New System.Drawing.Point(4, 313)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 20)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "System time"
        '
        'tbTime
        '
        Me.tbTime.BackColor = System.Drawing.Color.White
        Me.tbTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbTime.ForeColor = System.Drawing.Color.Gray
        Me.tbTime.Location = New System.Drawing.Point(118, 310)
        Me.tbTime.Name = "tbTime"
        Me.tbTime.Size = New System.Drawing.Size(205, 27)
        Me.tbTime.TabIndex = 132
        '
        'cbInputType
        '
        Me.cbInputType.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cbInputType.ForeColor = System.Drawing.Color.Black
        Me.cbInputType.FormattingEnabled = True
        Me.cbInputType.Items.AddRange(New Object() {"mV (4/6 wire cell)", "mA (2 wire cell)", "0-10V", "RS232/485", "Stahl CANBus", "ABUS Q-Link", "X-Scale", "HoistNet", "ABUS F", "Fixed"})
        Me.cbInputType.Location = New System.Drawing.Point(538, 8)
        Me.cbInputType.Name = "cbInputType"
        Me.cbInputType.Size = New System.Drawing.Size(261, 27)
        Me.cbInputType.TabIndex = 133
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
        'cbSum
        '
        Me.cbSum.AutoSize = True
        Me.cbSum.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbSum.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbSum.Location = New System.Drawing.Point(424, 178)
        Me.cbSum.Name = "cbSum"
        Me.cbSum.Size = New System.Drawing.Size(147, 23)
        Me.cbSum.TabIndex = 139
        Me.cbSum.Text = "Load Summing"
        Me.cbSum.UseVisualStyleBackColor = True
        '
        'cload
        '
        Me.cload.BackColor = System.Drawing.Color.White
        Me.cload.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cload.Location = New System.Drawing.Point(424, 42)
        Me.cload.Name = "cload"
        Me.cload.Size = New System.Drawing.Size(92, 27)
        Me.cload.TabIndex = 140
        '
        'lll2
        '
        Me.lll2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lll2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lll2.Location = New System.Drawing.Point(97, 27)
        Me.lll2.Name = "lll2"
        Me.lll2.Size = New System.Drawing.Size(29, 20)
        Me.lll2.TabIndex = 143
        Me.lll2.Text = "kg"
        '
        'tbCLL
        '
        Me.tbCLL.BackColor = System.Drawing.Color.White
        Me.tbCLL.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbCLL.Location = New System.Drawing.Point(3, 24)
        Me.tbCLL.Name = "tbCLL"
        Me.tbCLL.Size = New System.Drawing.Size(97, 27)
        Me.tbCLL.TabIndex = 142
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
        Me.Label18.Text = "Combined"
        '
        'pCLL
        '
        Me.pCLL.Controls.Add(Me.tbCLL)
        Me.pCLL.Controls.Add(Me.Label18)
        Me.pCLL.Controls.Add(Me.lll2)
        Me.pCLL.Location = New System.Drawing.Point(149, 32)
        Me.pCLL.Name = "pCLL"
        Me.pCLL.Size = New System.Drawing.Size(137, 57)
        Me.pCLL.TabIndex = 144
        '
        'pLL
        '
        Me.pLL.Controls.Add(Me.tbLimit)
        Me.pLL.Controls.Add(Me.lll1)
        Me.pLL.Controls.Add(Me.Label3)
        Me.pLL.Location = New System.Drawing.Point(6, 32)
        Me.pLL.Name = "pLL"
        Me.pLL.Size = New System.Drawing.Size(137, 57)
        Me.pLL.TabIndex = 145
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pLimitLog)
        Me.GroupBox1.Controls.Add(Me.cbLocked)
        Me.GroupBox1.Controls.Add(Me.pLL)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.pCLL)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(591, 205)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Load limits"
        '
        'pLimitLog
        '
        Me.pLimitLog.Controls.Add(Me.reset_count)
        Me.pLimitLog.Controls.Add(Me.tbOLMaxAt)
        Me.pLimitLog.Controls.Add(Me.tbOLMax)
        Me.pLimitLog.Controls.Add(Me.llogged2)
        Me.pLimitLog.Controls.Add(Me.tbOLLastAt)
        Me.pLimitLog.Controls.Add(Me.Label20)
        Me.pLimitLog.Controls.Add(Me.Label19)
        Me.pLimitLog.Controls.Add(Me.tbOLCount)
        Me.pLimitLog.Controls.Add(Me.tbOLLast)
        Me.pLimitLog.Controls.Add(Me.llogged1)
        Me.pLimitLog.Controls.Add(Me.Label16)
        Me.pLimitLog.Controls.Add(Me.Label21)
        Me.pLimitLog.Location = New System.Drawing.Point(6, 95)
        Me.pLimitLog.Name = "pLimitLog"
        Me.pLimitLog.Size = New System.Drawing.Size(536, 104)
        Me.pLimitLog.TabIndex = 146
        '
        'reset_count
        '
        Me.reset_count.Image = CType(resources.GetObject("reset_count.Image"), System.Drawing.Image)
        Me.reset_count.Location = New System.Drawing.Point(415, 31)
        Me.reset_count.Name = "reset_count"
        Me.reset_count.Size = New System.Drawing.Size(121, 36)
        Me.reset_count.TabIndex = 128
        Me.reset_count.TabStop = False
        '
        'tbOLMaxAt
        '
        Me.tbOLMaxAt.BackColor = System.Drawing.Color.White
        Me.tbOLMaxAt.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLMaxAt.Location = New System.Drawing.Point(275, 64)
        Me.tbOLMaxAt.Name = "tbOLMaxAt"
        Me.tbOLMaxAt.Size = New System.Drawing.Size(134, 27)
        Me.tbOLMaxAt.TabIndex = 125
        Me.tbOLMaxAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbOLMax
        '
        Me.tbOLMax.BackColor = System.Drawing.Color.White
        Me.tbOLMax.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLMax.Location = New System.Drawing.Point(131, 64)
        Me.tbOLMax.Name = "tbOLMax"
        Me.tbOLMax.Size = New System.Drawing.Size(97, 27)
        Me.tbOLMax.TabIndex = 122
        Me.tbOLMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'llogged2
        '
        Me.llogged2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llogged2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.llogged2.Location = New System.Drawing.Point(226, 67)
        Me.llogged2.Name = "llogged2"
        Me.llogged2.Size = New System.Drawing.Size(52, 20)
        Me.llogged2.TabIndex = 123
        Me.llogged2.Text = "kg at:"
        '
        'tbOLLastAt
        '
        Me.tbOLLastAt.BackColor = System.Drawing.Color.White
        Me.tbOLLastAt.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLLastAt.Location = New System.Drawing.Point(275, 31)
        Me.tbOLLastAt.Name = "tbOLLastAt"
        Me.tbOLLastAt.Size = New System.Drawing.Size(134, 27)
        Me.tbOLLastAt.TabIndex = 121
        Me.tbOLLastAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label20.Location = New System.Drawing.Point(22, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 20)
        Me.Label20.TabIndex = 120
        Me.Label20.Text = "The last was "
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label19.Location = New System.Drawing.Point(248, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(207, 20)
        Me.Label19.TabIndex = 119
        Me.Label19.Text = "Load limit events"
        '
        'tbOLCount
        '
        Me.tbOLCount.BackColor = System.Drawing.Color.White
        Me.tbOLCount.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLCount.Location = New System.Drawing.Point(199, 4)
        Me.tbOLCount.Name = "tbOLCount"
        Me.tbOLCount.Size = New System.Drawing.Size(43, 27)
        Me.tbOLCount.TabIndex = 118
        Me.tbOLCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbOLLast
        '
        Me.tbOLLast.BackColor = System.Drawing.Color.White
        Me.tbOLLast.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbOLLast.Location = New System.Drawing.Point(131, 31)
        Me.tbOLLast.Name = "tbOLLast"
        Me.tbOLLast.Size = New System.Drawing.Size(97, 27)
        Me.tbOLLast.TabIndex = 116
        Me.tbOLLast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'llogged1
        '
        Me.llogged1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llogged1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.llogged1.Location = New System.Drawing.Point(226, 34)
        Me.llogged1.Name = "llogged1"
        Me.llogged1.Size = New System.Drawing.Size(52, 20)
        Me.llogged1.TabIndex = 117
        Me.llogged1.Text = "kg at:"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label16.Location = New System.Drawing.Point(1, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(207, 20)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "There have been a total of "
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label21.Location = New System.Drawing.Point(6, 67)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(131, 20)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "The biggest was"
        '
        'cbLocked
        '
        Me.cbLocked.AutoSize = True
        Me.cbLocked.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLocked.Location = New System.Drawing.Point(449, 55)
        Me.cbLocked.Name = "cbLocked"
        Me.cbLocked.Size = New System.Drawing.Size(108, 23)
        Me.cbLocked.TabIndex = 146
        Me.cbLocked.Text = "Locked Out"
        Me.cbLocked.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bupload)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.tbMoves)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox3.Location = New System.Drawing.Point(12, 156)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 125)
        Me.GroupBox3.TabIndex = 147
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Logged Data"
        '
        'bupload
        '
        Me.bupload.Image = CType(resources.GetObject("bupload.Image"), System.Drawing.Image)
        Me.bupload.Location = New System.Drawing.Point(10, 64)
        Me.bupload.Name = "bupload"
        Me.bupload.Size = New System.Drawing.Size(135, 48)
        Me.bupload.TabIndex = 127
        Me.bupload.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbHClass)
        Me.GroupBox4.Controls.Add(Me.cbCClass)
        Me.GroupBox4.Controls.Add(Me.tbSWL)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox4.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(245, 76)
        Me.GroupBox4.TabIndex = 148
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Crane Specification"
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
        Me.gbHoistNet.Location = New System.Drawing.Point(424, 207)
        Me.gbHoistNet.Name = "gbHoistNet"
        Me.gbHoistNet.Size = New System.Drawing.Size(375, 100)
        Me.gbHoistNet.TabIndex = 149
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
        Me.pchan2.Size = New System.Drawing.Size(370, 37)
        Me.pchan2.TabIndex = 150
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
        'pBaud
        '
        Me.pBaud.Controls.Add(Me.Label1)
        Me.pBaud.Controls.Add(Me.cbBaud)
        Me.pBaud.Location = New System.Drawing.Point(605, 178)
        Me.pBaud.Name = "pBaud"
        Me.pBaud.Size = New System.Drawing.Size(205, 33)
        Me.pBaud.TabIndex = 151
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
        'gbvoltage
        '
        Me.gbvoltage.Controls.Add(Me.rbDC)
        Me.gbvoltage.Controls.Add(Me.rbAC)
        Me.gbvoltage.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbvoltage.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbvoltage.Location = New System.Drawing.Point(268, 239)
        Me.gbvoltage.Name = "gbvoltage"
        Me.gbvoltage.Size = New System.Drawing.Size(122, 59)
        Me.gbvoltage.TabIndex = 152
        Me.gbvoltage.TabStop = False
        Me.gbvoltage.Text = "Voltage"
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
        'pbShade
        '
        Me.pbShade.BackColor = System.Drawing.Color.Transparent
        Me.pbShade.Image = CType(resources.GetObject("pbShade.Image"), System.Drawing.Image)
        Me.pbShade.Location = New System.Drawing.Point(809, 518)
        Me.pbShade.Name = "pbShade"
        Me.pbShade.Size = New System.Drawing.Size(51, 36)
        Me.pbShade.TabIndex = 130
        Me.pbShade.TabStop = False
        '
        'b_Cal
        '
        Me.b_Cal.Image = CType(resources.GetObject("b_Cal.Image"), System.Drawing.Image)
        Me.b_Cal.Location = New System.Drawing.Point(676, 133)
        Me.b_Cal.Name = "b_Cal"
        Me.b_Cal.Size = New System.Drawing.Size(123, 43)
        Me.b_Cal.TabIndex = 123
        Me.b_Cal.TabStop = False
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(615, 514)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 88
        Me.pbManual.TabStop = False
        '
        'b_zero
        '
        Me.b_zero.Image = CType(resources.GetObject("b_zero.Image"), System.Drawing.Image)
        Me.b_zero.Location = New System.Drawing.Point(424, 133)
        Me.b_zero.Name = "b_zero"
        Me.b_zero.Size = New System.Drawing.Size(122, 39)
        Me.b_zero.TabIndex = 121
        Me.b_zero.TabStop = False
        '
        'pblfc
        '
        Me.pblfc.Image = CType(resources.GetObject("pblfc.Image"), System.Drawing.Image)
        Me.pblfc.Location = New System.Drawing.Point(300, 186)
        Me.pblfc.Name = "pblfc"
        Me.pblfc.Size = New System.Drawing.Size(42, 39)
        Me.pblfc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pblfc.TabIndex = 153
        Me.pblfc.TabStop = False
        '
        'tbCabTemp
        '
        Me.tbCabTemp.BackColor = System.Drawing.Color.White
        Me.tbCabTemp.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbCabTemp.ForeColor = System.Drawing.Color.Gray
        Me.tbCabTemp.Location = New System.Drawing.Point(728, 310)
        Me.tbCabTemp.Name = "tbCabTemp"
        Me.tbCabTemp.Size = New System.Drawing.Size(71, 27)
        Me.tbCabTemp.TabIndex = 155
        '
        'lcabtemp
        '
        Me.lcabtemp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcabtemp.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lcabtemp.Location = New System.Drawing.Point(534, 313)
        Me.lcabtemp.Name = "lcabtemp"
        Me.lcabtemp.Size = New System.Drawing.Size(187, 20)
        Me.lcabtemp.TabIndex = 154
        Me.lcabtemp.Text = "Cabinet temperature"
        '
        'bReset_Settings
        '
        Me.bReset_Settings.Image = CType(resources.GetObject("bReset_Settings.Image"), System.Drawing.Image)
        Me.bReset_Settings.Location = New System.Drawing.Point(741, 517)
        Me.bReset_Settings.Name = "bReset_Settings"
        Me.bReset_Settings.Size = New System.Drawing.Size(52, 37)
        Me.bReset_Settings.TabIndex = 166
        Me.bReset_Settings.UseVisualStyleBackColor = True
        '
        'gbTrafficLite
        '
        Me.gbTrafficLite.Controls.Add(Me.GroupBox5)
        Me.gbTrafficLite.Controls.Add(Me.GroupBox6)
        Me.gbTrafficLite.Controls.Add(Me.GroupBox7)
        Me.gbTrafficLite.Controls.Add(Me.Label31)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad3)
        Me.gbTrafficLite.Controls.Add(Me.Label29)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad2)
        Me.gbTrafficLite.Controls.Add(Me.Label28)
        Me.gbTrafficLite.Controls.Add(Me.Label27)
        Me.gbTrafficLite.Controls.Add(Me.Label26)
        Me.gbTrafficLite.Controls.Add(Me.Label24)
        Me.gbTrafficLite.Controls.Add(Me.ltl)
        Me.gbTrafficLite.Controls.Add(Me.tbTLLoad1)
        Me.gbTrafficLite.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gbTrafficLite.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbTrafficLite.Location = New System.Drawing.Point(605, 352)
        Me.gbTrafficLite.Name = "gbTrafficLite"
        Me.gbTrafficLite.Size = New System.Drawing.Size(304, 150)
        Me.gbTrafficLite.TabIndex = 167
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbTLNO2)
        Me.GroupBox6.Controls.Add(Me.rbTLNC2)
        Me.GroupBox6.Location = New System.Drawing.Point(205, 76)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(90, 33)
        Me.GroupBox6.TabIndex = 168
        Me.GroupBox6.TabStop = False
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
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbTLNO1)
        Me.GroupBox7.Controls.Add(Me.rbTLNC1)
        Me.GroupBox7.Location = New System.Drawing.Point(204, 46)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(90, 33)
        Me.GroupBox7.TabIndex = 167
        Me.GroupBox7.TabStop = False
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
        'ltl
        '
        Me.ltl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltl.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ltl.Location = New System.Drawing.Point(89, 24)
        Me.ltl.Name = "ltl"
        Me.ltl.Size = New System.Drawing.Size(109, 20)
        Me.ltl.TabIndex = 128
        Me.ltl.Text = "Load (kg)"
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
        Me.gbUnits.Controls.Add(Me.rblb)
        Me.gbUnits.Controls.Add(Me.rbKg)
        Me.gbUnits.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbUnits.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbUnits.Location = New System.Drawing.Point(810, 42)
        Me.gbUnits.Name = "gbUnits"
        Me.gbUnits.Size = New System.Drawing.Size(70, 85)
        Me.gbUnits.TabIndex = 153
        Me.gbUnits.TabStop = False
        Me.gbUnits.Text = "Units"
        '
        'rblb
        '
        Me.rblb.AutoSize = True
        Me.rblb.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rblb.Location = New System.Drawing.Point(3, 51)
        Me.rblb.Name = "rblb"
        Me.rblb.Size = New System.Drawing.Size(40, 23)
        Me.rblb.TabIndex = 6
        Me.rblb.Text = "lb"
        Me.rblb.UseVisualStyleBackColor = True
        '
        'rbKg
        '
        Me.rbKg.AutoSize = True
        Me.rbKg.Checked = True
        Me.rbKg.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKg.Location = New System.Drawing.Point(3, 22)
        Me.rbKg.Name = "rbKg"
        Me.rbKg.Size = New System.Drawing.Size(45, 23)
        Me.rbKg.TabIndex = 5
        Me.rbKg.TabStop = True
        Me.rbKg.Text = "Kg"
        Me.rbKg.UseVisualStyleBackColor = True
        '
        'MelratecDX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(917, 559)
        Me.Controls.Add(Me.gbUnits)
        Me.Controls.Add(Me.gbTrafficLite)
        Me.Controls.Add(Me.bReset_Settings)
        Me.Controls.Add(Me.tbCabTemp)
        Me.Controls.Add(Me.lcabtemp)
        Me.Controls.Add(Me.pblfc)
        Me.Controls.Add(Me.lWest)
        Me.Controls.Add(Me.gbvoltage)
        Me.Controls.Add(Me.pBaud)
        Me.Controls.Add(Me.gbHoistNet)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cload)
        Me.Controls.Add(Me.cbSum)
        Me.Controls.Add(Me.cbInputType)
        Me.Controls.Add(Me.tbTime)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.pbShade)
        Me.Controls.Add(Me.b_Cal)
        Me.Controls.Add(Me.lUp)
        Me.Controls.Add(Me.lDown)
        Me.Controls.Add(Me.lSouth)
        Me.Controls.Add(Me.lEast)
        Me.Controls.Add(Me.lNorth)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tlload)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.b_zero)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "MelratecDX"
        Me.Text = "MelratecDX"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCLL.ResumeLayout(False)
        Me.pCLL.PerformLayout()
        Me.pLL.ResumeLayout(False)
        Me.pLL.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pLimitLog.ResumeLayout(False)
        Me.pLimitLog.PerformLayout()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.bupload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbHoistNet.ResumeLayout(False)
        Me.gbHoistNet.PerformLayout()
        Me.pchan2.ResumeLayout(False)
        Me.pchan2.PerformLayout()
        Me.pBaud.ResumeLayout(False)
        Me.gbvoltage.ResumeLayout(False)
        Me.gbvoltage.PerformLayout()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pblfc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrafficLite.ResumeLayout(False)
        Me.gbTrafficLite.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbUnits.ResumeLayout(False)
        Me.gbUnits.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbHClass As System.Windows.Forms.ComboBox
    Friend WithEvents cbCClass As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbMoves As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tlload As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents lNorth As System.Windows.Forms.Label
    Friend WithEvents lEast As System.Windows.Forms.Label
    Friend WithEvents lWest As System.Windows.Forms.Label
    Friend WithEvents lSouth As System.Windows.Forms.Label
    Friend WithEvents lDown As System.Windows.Forms.Label
    Friend WithEvents lUp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbLimit As System.Windows.Forms.TextBox
    Friend WithEvents lll1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbNO As System.Windows.Forms.RadioButton
    Friend WithEvents rbNC As System.Windows.Forms.RadioButton
    Friend WithEvents b_zero As System.Windows.Forms.PictureBox
    Friend WithEvents b_Cal As System.Windows.Forms.PictureBox
    Friend WithEvents tbSWL As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents bupload As System.Windows.Forms.PictureBox
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pbShade As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbTime As System.Windows.Forms.TextBox
    Friend WithEvents cbInputType As System.Windows.Forms.ComboBox
    Friend WithEvents tbHoistNet1 As System.Windows.Forms.TextBox
    Friend WithEvents tbHoistNet1Status As System.Windows.Forms.TextBox
    Friend WithEvents tbHoistNet2Status As System.Windows.Forms.TextBox
    Friend WithEvents tbHoistNet2 As System.Windows.Forms.TextBox
    Friend WithEvents bPickNet2 As System.Windows.Forms.Button
    Friend WithEvents bPickNet1 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbSum As System.Windows.Forms.CheckBox
    Friend WithEvents cload As System.Windows.Forms.TextBox
    Friend WithEvents lll2 As System.Windows.Forms.Label
    Friend WithEvents tbCLL As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pCLL As System.Windows.Forms.Panel
    Friend WithEvents pLL As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gbHoistNet As System.Windows.Forms.GroupBox
    Friend WithEvents pbClosed As System.Windows.Forms.PictureBox
    Friend WithEvents pbOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pchan2 As System.Windows.Forms.Panel
    Friend WithEvents cbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents pBaud As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbvoltage As System.Windows.Forms.GroupBox
    Friend WithEvents rbDC As System.Windows.Forms.RadioButton
    Friend WithEvents rbAC As System.Windows.Forms.RadioButton
    Friend WithEvents pblfc As System.Windows.Forms.PictureBox
    Friend WithEvents pLimitLog As System.Windows.Forms.Panel
    Friend WithEvents tbOLMaxAt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbOLMax As System.Windows.Forms.TextBox
    Friend WithEvents llogged2 As System.Windows.Forms.Label
    Friend WithEvents tbOLLastAt As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbOLCount As System.Windows.Forms.TextBox
    Friend WithEvents tbOLLast As System.Windows.Forms.TextBox
    Friend WithEvents llogged1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbLocked As System.Windows.Forms.CheckBox
    Friend WithEvents reset_count As System.Windows.Forms.PictureBox
    Friend WithEvents tbCabTemp As System.Windows.Forms.TextBox
    Friend WithEvents lcabtemp As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bReset_Settings As System.Windows.Forms.Button
    Friend WithEvents gbTrafficLite As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTLNO3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTLNC3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTLNO2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTLNC2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTLNO1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTLNC1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad3 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ltl As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad1 As System.Windows.Forms.TextBox
    Friend WithEvents gbUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rblb As System.Windows.Forms.RadioButton
    Friend WithEvents rbKg As System.Windows.Forms.RadioButton
End Class
