<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MelratecSL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MelratecSL))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbLocked = New System.Windows.Forms.CheckBox()
        Me.pLL = New System.Windows.Forms.Panel()
        Me.tbLimit = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbNO = New System.Windows.Forms.RadioButton()
        Me.rbNC = New System.Windows.Forms.RadioButton()
        Me.pbOpen = New System.Windows.Forms.PictureBox()
        Me.pbClosed = New System.Windows.Forms.PictureBox()
        Me.rbDC = New System.Windows.Forms.RadioButton()
        Me.rbAC = New System.Windows.Forms.RadioButton()
        Me.gbvoltage = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbShocks = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbMoves = New System.Windows.Forms.TextBox()
        Me.lWest = New System.Windows.Forms.Label()
        Me.lSouth = New System.Windows.Forms.Label()
        Me.lEast = New System.Windows.Forms.Label()
        Me.lNorth = New System.Windows.Forms.Label()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tlload = New System.Windows.Forms.TextBox()
        Me.tbTime = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lUp = New System.Windows.Forms.Label()
        Me.lDown = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.bReset_Settings = New System.Windows.Forms.Button()
        Me.pbShade = New System.Windows.Forms.PictureBox()
        Me.b_Cal = New System.Windows.Forms.PictureBox()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.b_zero = New System.Windows.Forms.PictureBox()
        Me.cbReeve = New System.Windows.Forms.RadioButton()
        Me.bfetchshock = New System.Windows.Forms.Button()
        Me.shockPlot = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.pLL.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbvoltage.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shockPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbLocked)
        Me.GroupBox1.Controls.Add(Me.pLL)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox1.Location = New System.Drawing.Point(425, 228)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 98)
        Me.GroupBox1.TabIndex = 191
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Load limits"
        '
        'cbLocked
        '
        Me.cbLocked.AutoSize = True
        Me.cbLocked.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLocked.Location = New System.Drawing.Point(324, 64)
        Me.cbLocked.Name = "cbLocked"
        Me.cbLocked.Size = New System.Drawing.Size(108, 23)
        Me.cbLocked.TabIndex = 146
        Me.cbLocked.Text = "Locked Out"
        Me.cbLocked.UseVisualStyleBackColor = True
        '
        'pLL
        '
        Me.pLL.Controls.Add(Me.tbLimit)
        Me.pLL.Controls.Add(Me.Label11)
        Me.pLL.Location = New System.Drawing.Point(6, 29)
        Me.pLL.Name = "pLL"
        Me.pLL.Size = New System.Drawing.Size(137, 58)
        Me.pLL.TabIndex = 145
        '
        'tbLimit
        '
        Me.tbLimit.BackColor = System.Drawing.Color.White
        Me.tbLimit.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbLimit.Location = New System.Drawing.Point(2, 20)
        Me.tbLimit.Name = "tbLimit"
        Me.tbLimit.Size = New System.Drawing.Size(97, 27)
        Me.tbLimit.TabIndex = 116
        Me.tbLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label11.Location = New System.Drawing.Point(96, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 20)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "kg"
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
        Me.GroupBox2.Location = New System.Drawing.Point(156, 28)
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
        Me.rbNO.Location = New System.Drawing.Point(67, 21)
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
        Me.rbNC.Location = New System.Drawing.Point(7, 20)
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
        Me.pbOpen.Location = New System.Drawing.Point(67, -14)
        Me.pbOpen.Name = "pbOpen"
        Me.pbOpen.Size = New System.Drawing.Size(93, 41)
        Me.pbOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbOpen.TabIndex = 151
        Me.pbOpen.TabStop = False
        '
        'pbClosed
        '
        Me.pbClosed.Image = CType(resources.GetObject("pbClosed.Image"), System.Drawing.Image)
        Me.pbClosed.Location = New System.Drawing.Point(67, -12)
        Me.pbClosed.Name = "pbClosed"
        Me.pbClosed.Size = New System.Drawing.Size(93, 41)
        Me.pbClosed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbClosed.TabIndex = 152
        Me.pbClosed.TabStop = False
        '
        'rbDC
        '
        Me.rbDC.AutoSize = True
        Me.rbDC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDC.Location = New System.Drawing.Point(63, 20)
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
        Me.rbAC.Location = New System.Drawing.Point(3, 19)
        Me.rbAC.Name = "rbAC"
        Me.rbAC.Size = New System.Drawing.Size(48, 23)
        Me.rbAC.TabIndex = 5
        Me.rbAC.TabStop = True
        Me.rbAC.Text = "AC"
        Me.rbAC.UseVisualStyleBackColor = True
        '
        'gbvoltage
        '
        Me.gbvoltage.Controls.Add(Me.rbDC)
        Me.gbvoltage.Controls.Add(Me.rbAC)
        Me.gbvoltage.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gbvoltage.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbvoltage.Location = New System.Drawing.Point(271, 237)
        Me.gbvoltage.Name = "gbvoltage"
        Me.gbvoltage.Size = New System.Drawing.Size(122, 59)
        Me.gbvoltage.TabIndex = 196
        Me.gbvoltage.TabStop = False
        Me.gbvoltage.Text = "Voltage"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bfetchshock)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tbShocks)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.tbMoves)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox3.Location = New System.Drawing.Point(24, 71)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 165)
        Me.GroupBox3.TabIndex = 192
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Logged Data"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(129, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "shocks"
        '
        'tbShocks
        '
        Me.tbShocks.BackColor = System.Drawing.Color.White
        Me.tbShocks.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbShocks.ForeColor = System.Drawing.Color.Gray
        Me.tbShocks.Location = New System.Drawing.Point(16, 69)
        Me.tbShocks.Name = "tbShocks"
        Me.tbShocks.Size = New System.Drawing.Size(107, 27)
        Me.tbShocks.TabIndex = 128
        Me.tbShocks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(129, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "moves"
        '
        'tbMoves
        '
        Me.tbMoves.BackColor = System.Drawing.Color.White
        Me.tbMoves.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbMoves.ForeColor = System.Drawing.Color.Gray
        Me.tbMoves.Location = New System.Drawing.Point(16, 24)
        Me.tbMoves.Name = "tbMoves"
        Me.tbMoves.Size = New System.Drawing.Size(107, 27)
        Me.tbMoves.TabIndex = 101
        Me.tbMoves.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lWest
        '
        Me.lWest.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lWest.ForeColor = System.Drawing.Color.Silver
        Me.lWest.Location = New System.Drawing.Point(281, 66)
        Me.lWest.Name = "lWest"
        Me.lWest.Size = New System.Drawing.Size(37, 43)
        Me.lWest.TabIndex = 179
        Me.lWest.Text = "W"
        Me.lWest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lSouth
        '
        Me.lSouth.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSouth.ForeColor = System.Drawing.Color.Silver
        Me.lSouth.Location = New System.Drawing.Point(300, 96)
        Me.lSouth.Name = "lSouth"
        Me.lSouth.Size = New System.Drawing.Size(63, 43)
        Me.lSouth.TabIndex = 180
        Me.lSouth.Text = "S"
        Me.lSouth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lEast
        '
        Me.lEast.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lEast.ForeColor = System.Drawing.Color.Silver
        Me.lEast.Location = New System.Drawing.Point(330, 66)
        Me.lEast.Name = "lEast"
        Me.lEast.Size = New System.Drawing.Size(63, 43)
        Me.lEast.TabIndex = 178
        Me.lEast.Text = "E"
        Me.lEast.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lNorth
        '
        Me.lNorth.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNorth.ForeColor = System.Drawing.Color.Silver
        Me.lNorth.Location = New System.Drawing.Point(300, 35)
        Me.lNorth.Name = "lNorth"
        Me.lNorth.Size = New System.Drawing.Size(63, 43)
        Me.lNorth.TabIndex = 177
        Me.lNorth.Text = "N"
        Me.lNorth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 500
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(299, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 20)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "Inputs"
        '
        'tlload
        '
        Me.tlload.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlload.Location = New System.Drawing.Point(427, 40)
        Me.tlload.Name = "tlload"
        Me.tlload.Size = New System.Drawing.Size(375, 85)
        Me.tlload.TabIndex = 174
        Me.tlload.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTime
        '
        Me.tbTime.BackColor = System.Drawing.Color.White
        Me.tbTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbTime.ForeColor = System.Drawing.Color.Gray
        Me.tbTime.Location = New System.Drawing.Point(30, 269)
        Me.tbTime.Name = "tbTime"
        Me.tbTime.Size = New System.Drawing.Size(205, 27)
        Me.tbTime.TabIndex = 187
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label13.Location = New System.Drawing.Point(26, 246)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 20)
        Me.Label13.TabIndex = 186
        Me.Label13.Text = "System time"
        '
        'lUp
        '
        Me.lUp.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUp.ForeColor = System.Drawing.Color.Silver
        Me.lUp.Location = New System.Drawing.Point(275, 136)
        Me.lUp.Name = "lUp"
        Me.lUp.Size = New System.Drawing.Size(63, 43)
        Me.lUp.TabIndex = 182
        Me.lUp.Text = "U"
        Me.lUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDown
        '
        Me.lDown.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDown.ForeColor = System.Drawing.Color.Silver
        Me.lDown.Location = New System.Drawing.Point(327, 137)
        Me.lDown.Name = "lDown"
        Me.lDown.Size = New System.Drawing.Size(63, 43)
        Me.lDown.TabIndex = 181
        Me.lDown.Text = "D"
        Me.lDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(62, 360)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "fw Ver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(116, 360)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(50, 20)
        Me.tb_FW.TabIndex = 170
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(24, 33)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(206, 27)
        Me.tb_Equipment_ID.TabIndex = 167
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(26, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "Hoist ID"
        '
        'bReset_Settings
        '
        Me.bReset_Settings.Image = CType(resources.GetObject("bReset_Settings.Image"), System.Drawing.Image)
        Me.bReset_Settings.Location = New System.Drawing.Point(172, 352)
        Me.bReset_Settings.Name = "bReset_Settings"
        Me.bReset_Settings.Size = New System.Drawing.Size(52, 37)
        Me.bReset_Settings.TabIndex = 200
        Me.bReset_Settings.UseVisualStyleBackColor = True
        '
        'pbShade
        '
        Me.pbShade.BackColor = System.Drawing.Color.Transparent
        Me.pbShade.Image = CType(resources.GetObject("pbShade.Image"), System.Drawing.Image)
        Me.pbShade.Location = New System.Drawing.Point(281, 353)
        Me.pbShade.Name = "pbShade"
        Me.pbShade.Size = New System.Drawing.Size(51, 36)
        Me.pbShade.TabIndex = 185
        Me.pbShade.TabStop = False
        '
        'b_Cal
        '
        Me.b_Cal.Image = CType(resources.GetObject("b_Cal.Image"), System.Drawing.Image)
        Me.b_Cal.Location = New System.Drawing.Point(679, 131)
        Me.b_Cal.Name = "b_Cal"
        Me.b_Cal.Size = New System.Drawing.Size(123, 43)
        Me.b_Cal.TabIndex = 184
        Me.b_Cal.TabStop = False
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(24, 349)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 169
        Me.pbManual.TabStop = False
        '
        'b_zero
        '
        Me.b_zero.Image = CType(resources.GetObject("b_zero.Image"), System.Drawing.Image)
        Me.b_zero.Location = New System.Drawing.Point(427, 131)
        Me.b_zero.Name = "b_zero"
        Me.b_zero.Size = New System.Drawing.Size(122, 39)
        Me.b_zero.TabIndex = 183
        Me.b_zero.TabStop = False
        '
        'cbReeve
        '
        Me.cbReeve.AutoSize = True
        Me.cbReeve.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReeve.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbReeve.Location = New System.Drawing.Point(427, 7)
        Me.cbReeve.Name = "cbReeve"
        Me.cbReeve.Size = New System.Drawing.Size(200, 23)
        Me.cbReeve.TabIndex = 7
        Me.cbReeve.TabStop = True
        Me.cbReeve.Text = "Alternate Reeving Active"
        Me.cbReeve.UseVisualStyleBackColor = True
        '
        'bfetchshock
        '
        Me.bfetchshock.Location = New System.Drawing.Point(16, 112)
        Me.bfetchshock.Name = "bfetchshock"
        Me.bfetchshock.Size = New System.Drawing.Size(110, 29)
        Me.bfetchshock.TabIndex = 201
        Me.bfetchshock.Text = "FetchShock"
        Me.bfetchshock.UseVisualStyleBackColor = True
        '
        'shockPlot
        '
        Me.shockPlot.Location = New System.Drawing.Point(403, 339)
        Me.shockPlot.Name = "shockPlot"
        Me.shockPlot.Size = New System.Drawing.Size(100, 50)
        Me.shockPlot.TabIndex = 201
        Me.shockPlot.TabStop = False
        Me.shockPlot.Visible = False
        '
        'MelratecSL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(901, 409)
        Me.Controls.Add(Me.shockPlot)
        Me.Controls.Add(Me.cbReeve)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bReset_Settings)
        Me.Controls.Add(Me.pbShade)
        Me.Controls.Add(Me.b_Cal)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.b_zero)
        Me.Controls.Add(Me.gbvoltage)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lWest)
        Me.Controls.Add(Me.lSouth)
        Me.Controls.Add(Me.lEast)
        Me.Controls.Add(Me.lNorth)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tlload)
        Me.Controls.Add(Me.tbTime)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lUp)
        Me.Controls.Add(Me.lDown)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "MelratecSL"
        Me.Text = "MelratecSL"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pLL.ResumeLayout(False)
        Me.pLL.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClosed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbvoltage.ResumeLayout(False)
        Me.gbvoltage.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pbShade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shockPlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbLocked As System.Windows.Forms.CheckBox
    Friend WithEvents pLL As System.Windows.Forms.Panel
    Friend WithEvents tbLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbNO As System.Windows.Forms.RadioButton
    Friend WithEvents rbNC As System.Windows.Forms.RadioButton
    Friend WithEvents pbOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pbClosed As System.Windows.Forms.PictureBox
    Friend WithEvents bReset_Settings As System.Windows.Forms.Button
    Friend WithEvents pbShade As System.Windows.Forms.PictureBox
    Friend WithEvents b_Cal As System.Windows.Forms.PictureBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents b_zero As System.Windows.Forms.PictureBox
    Friend WithEvents rbDC As System.Windows.Forms.RadioButton
    Friend WithEvents rbAC As System.Windows.Forms.RadioButton
    Friend WithEvents gbvoltage As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbMoves As System.Windows.Forms.TextBox
    Friend WithEvents lWest As System.Windows.Forms.Label
    Friend WithEvents lSouth As System.Windows.Forms.Label
    Friend WithEvents lEast As System.Windows.Forms.Label
    Friend WithEvents lNorth As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tlload As System.Windows.Forms.TextBox
    Friend WithEvents tbTime As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lUp As System.Windows.Forms.Label
    Friend WithEvents lDown As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbShocks As System.Windows.Forms.TextBox
    Friend WithEvents cbReeve As System.Windows.Forms.RadioButton
    Friend WithEvents bfetchshock As System.Windows.Forms.Button
    Friend WithEvents shockPlot As System.Windows.Forms.PictureBox
End Class
