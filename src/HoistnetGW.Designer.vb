<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HoistnetGW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HoistnetGW))
        Me.tc = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.pbManual = New System.Windows.Forms.PictureBox
        Me.tbBTStatus2 = New System.Windows.Forms.TextBox
        Me.tbBTStatus1 = New System.Windows.Forms.TextBox
        Me.b_Bound2 = New System.Windows.Forms.Button
        Me.tbBound2 = New System.Windows.Forms.TextBox
        Me.lBound2 = New System.Windows.Forms.Label
        Me.b_Bound = New System.Windows.Forms.Button
        Me.tbBound1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tb_id = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb_fw_ver = New System.Windows.Forms.TextBox
        Me.Analog1 = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbLoad1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbOut1mA = New System.Windows.Forms.TextBox
        Me.pbOut1 = New System.Windows.Forms.ProgressBar
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbOut1FSMa = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbOut1Zero = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Analog2 = New System.Windows.Forms.TabPage
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbLoad2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbOut2Ma = New System.Windows.Forms.TextBox
        Me.pbOut2 = New System.Windows.Forms.ProgressBar
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbOut2Zero = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Digital = New System.Windows.Forms.TabPage
        Me.Label33 = New System.Windows.Forms.Label
        Me.cbBaud = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.tb485Out = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbFormatString = New System.Windows.Forms.TextBox
        Me.updatetimer = New System.Windows.Forms.Timer(Me.components)
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Analog1.SuspendLayout()
        Me.Analog2.SuspendLayout()
        Me.Digital.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Analog1)
        Me.tc.Controls.Add(Me.Analog2)
        Me.tc.Controls.Add(Me.Digital)
        Me.tc.Location = New System.Drawing.Point(1, 2)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(378, 290)
        Me.tc.TabIndex = 32
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.tbBTStatus2)
        Me.General.Controls.Add(Me.tbBTStatus1)
        Me.General.Controls.Add(Me.b_Bound2)
        Me.General.Controls.Add(Me.tbBound2)
        Me.General.Controls.Add(Me.lBound2)
        Me.General.Controls.Add(Me.b_Bound)
        Me.General.Controls.Add(Me.tbBound1)
        Me.General.Controls.Add(Me.Label15)
        Me.General.Controls.Add(Me.tb_id)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.tb_fw_ver)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(370, 264)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(6, 232)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 61
        Me.pbManual.TabStop = False
        '
        'tbBTStatus2
        '
        Me.tbBTStatus2.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStatus2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStatus2.Enabled = False
        Me.tbBTStatus2.Location = New System.Drawing.Point(74, 128)
        Me.tbBTStatus2.Name = "tbBTStatus2"
        Me.tbBTStatus2.Size = New System.Drawing.Size(68, 13)
        Me.tbBTStatus2.TabIndex = 35
        Me.tbBTStatus2.TabStop = False
        '
        'tbBTStatus1
        '
        Me.tbBTStatus1.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStatus1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStatus1.Enabled = False
        Me.tbBTStatus1.Location = New System.Drawing.Point(74, 83)
        Me.tbBTStatus1.Name = "tbBTStatus1"
        Me.tbBTStatus1.Size = New System.Drawing.Size(68, 13)
        Me.tbBTStatus1.TabIndex = 34
        Me.tbBTStatus1.TabStop = False
        '
        'b_Bound2
        '
        Me.b_Bound2.Location = New System.Drawing.Point(244, 102)
        Me.b_Bound2.Name = "b_Bound2"
        Me.b_Bound2.Size = New System.Drawing.Size(25, 22)
        Me.b_Bound2.TabIndex = 33
        Me.b_Bound2.Text = "..."
        Me.b_Bound2.UseVisualStyleBackColor = True
        '
        'tbBound2
        '
        Me.tbBound2.Enabled = False
        Me.tbBound2.Location = New System.Drawing.Point(74, 102)
        Me.tbBound2.Name = "tbBound2"
        Me.tbBound2.Size = New System.Drawing.Size(166, 20)
        Me.tbBound2.TabIndex = 32
        Me.tbBound2.TabStop = False
        '
        'lBound2
        '
        Me.lBound2.AutoSize = True
        Me.lBound2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBound2.Location = New System.Drawing.Point(3, 104)
        Me.lBound2.Name = "lBound2"
        Me.lBound2.Size = New System.Drawing.Size(69, 16)
        Me.lBound2.TabIndex = 31
        Me.lBound2.Text = "Bound to"
        '
        'b_Bound
        '
        Me.b_Bound.Location = New System.Drawing.Point(244, 58)
        Me.b_Bound.Name = "b_Bound"
        Me.b_Bound.Size = New System.Drawing.Size(25, 22)
        Me.b_Bound.TabIndex = 30
        Me.b_Bound.Text = "..."
        Me.b_Bound.UseVisualStyleBackColor = True
        '
        'tbBound1
        '
        Me.tbBound1.Enabled = False
        Me.tbBound1.Location = New System.Drawing.Point(74, 58)
        Me.tbBound1.Name = "tbBound1"
        Me.tbBound1.Size = New System.Drawing.Size(166, 20)
        Me.tbBound1.TabIndex = 29
        Me.tbBound1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 16)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Bound to"
        '
        'tb_id
        '
        Me.tb_id.BackColor = System.Drawing.Color.White
        Me.tb_id.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tb_id.Location = New System.Drawing.Point(40, 15)
        Me.tb_id.Name = "tb_id"
        Me.tb_id.Size = New System.Drawing.Size(226, 30)
        Me.tb_id.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(164, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Firmware version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "ID"
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tb_fw_ver.Location = New System.Drawing.Point(296, 236)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 20)
        Me.tb_fw_ver.TabIndex = 26
        '
        'Analog1
        '
        Me.Analog1.BackColor = System.Drawing.SystemColors.Control
        Me.Analog1.Controls.Add(Me.Label31)
        Me.Analog1.Controls.Add(Me.Label11)
        Me.Analog1.Controls.Add(Me.Label10)
        Me.Analog1.Controls.Add(Me.tbLoad1)
        Me.Analog1.Controls.Add(Me.Label2)
        Me.Analog1.Controls.Add(Me.Label9)
        Me.Analog1.Controls.Add(Me.tbOut1mA)
        Me.Analog1.Controls.Add(Me.pbOut1)
        Me.Analog1.Controls.Add(Me.Label7)
        Me.Analog1.Controls.Add(Me.tbOut1FSMa)
        Me.Analog1.Controls.Add(Me.Label8)
        Me.Analog1.Controls.Add(Me.Label4)
        Me.Analog1.Controls.Add(Me.tbOut1Zero)
        Me.Analog1.Controls.Add(Me.Label3)
        Me.Analog1.Location = New System.Drawing.Point(4, 22)
        Me.Analog1.Name = "Analog1"
        Me.Analog1.Padding = New System.Windows.Forms.Padding(3)
        Me.Analog1.Size = New System.Drawing.Size(370, 264)
        Me.Analog1.TabIndex = 3
        Me.Analog1.Text = "Analog 1"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 147)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(83, 16)
        Me.Label31.TabIndex = 47
        Me.Label31.Text = "Calibration"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(159, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 16)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "mA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(55, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Output"
        '
        'tbLoad1
        '
        Me.tbLoad1.BackColor = System.Drawing.Color.Silver
        Me.tbLoad1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLoad1.Location = New System.Drawing.Point(113, 22)
        Me.tbLoad1.Name = "tbLoad1"
        Me.tbLoad1.Size = New System.Drawing.Size(40, 21)
        Me.tbLoad1.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 16)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "HoistNet load"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(159, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 16)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Kg"
        '
        'tbOut1mA
        '
        Me.tbOut1mA.BackColor = System.Drawing.Color.Silver
        Me.tbOut1mA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOut1mA.Location = New System.Drawing.Point(113, 46)
        Me.tbOut1mA.Name = "tbOut1mA"
        Me.tbOut1mA.Size = New System.Drawing.Size(40, 21)
        Me.tbOut1mA.TabIndex = 40
        '
        'pbOut1
        '
        Me.pbOut1.Location = New System.Drawing.Point(113, 73)
        Me.pbOut1.Maximum = 20
        Me.pbOut1.Name = "pbOut1"
        Me.pbOut1.Size = New System.Drawing.Size(103, 10)
        Me.pbOut1.TabIndex = 39
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(158, 213)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 16)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "mA/t"
        '
        'tbOut1FSMa
        '
        Me.tbOut1FSMa.Location = New System.Drawing.Point(112, 208)
        Me.tbOut1FSMa.Name = "tbOut1FSMa"
        Me.tbOut1FSMa.Size = New System.Drawing.Size(40, 20)
        Me.tbOut1FSMa.TabIndex = 37
        Me.tbOut1FSMa.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(54, 209)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Output"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(158, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "mA at 0Kg"
        '
        'tbOut1Zero
        '
        Me.tbOut1Zero.Location = New System.Drawing.Point(112, 176)
        Me.tbOut1Zero.Name = "tbOut1Zero"
        Me.tbOut1Zero.Size = New System.Drawing.Size(40, 20)
        Me.tbOut1Zero.TabIndex = 33
        Me.tbOut1Zero.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Output"
        '
        'Analog2
        '
        Me.Analog2.Controls.Add(Me.Label32)
        Me.Analog2.Controls.Add(Me.Label12)
        Me.Analog2.Controls.Add(Me.Label13)
        Me.Analog2.Controls.Add(Me.tbLoad2)
        Me.Analog2.Controls.Add(Me.Label14)
        Me.Analog2.Controls.Add(Me.Label16)
        Me.Analog2.Controls.Add(Me.tbOut2Ma)
        Me.Analog2.Controls.Add(Me.pbOut2)
        Me.Analog2.Controls.Add(Me.Label17)
        Me.Analog2.Controls.Add(Me.TextBox8)
        Me.Analog2.Controls.Add(Me.Label18)
        Me.Analog2.Controls.Add(Me.Label20)
        Me.Analog2.Controls.Add(Me.tbOut2Zero)
        Me.Analog2.Controls.Add(Me.Label21)
        Me.Analog2.Location = New System.Drawing.Point(4, 22)
        Me.Analog2.Name = "Analog2"
        Me.Analog2.Size = New System.Drawing.Size(370, 264)
        Me.Analog2.TabIndex = 4
        Me.Analog2.Text = "Analog 2"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(7, 147)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 16)
        Me.Label32.TabIndex = 62
        Me.Label32.Text = "Calibration"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(159, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 16)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "mA"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(55, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 16)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "Output"
        '
        'tbLoad2
        '
        Me.tbLoad2.BackColor = System.Drawing.Color.Silver
        Me.tbLoad2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLoad2.Location = New System.Drawing.Point(113, 22)
        Me.tbLoad2.Name = "tbLoad2"
        Me.tbLoad2.Size = New System.Drawing.Size(40, 21)
        Me.tbLoad2.TabIndex = 59
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 16)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "HoistNet load"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(159, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 16)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "Kg"
        '
        'tbOut2Ma
        '
        Me.tbOut2Ma.BackColor = System.Drawing.Color.Silver
        Me.tbOut2Ma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbOut2Ma.Location = New System.Drawing.Point(113, 46)
        Me.tbOut2Ma.Name = "tbOut2Ma"
        Me.tbOut2Ma.Size = New System.Drawing.Size(40, 21)
        Me.tbOut2Ma.TabIndex = 56
        '
        'pbOut2
        '
        Me.pbOut2.Location = New System.Drawing.Point(113, 73)
        Me.pbOut2.Maximum = 20
        Me.pbOut2.Name = "pbOut2"
        Me.pbOut2.Size = New System.Drawing.Size(103, 10)
        Me.pbOut2.TabIndex = 55
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(158, 213)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 16)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "mA/t"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(112, 208)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(40, 20)
        Me.TextBox8.TabIndex = 53
        Me.TextBox8.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(54, 209)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 16)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Output"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(158, 180)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 16)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "mA at 0Kg"
        '
        'tbOut2Zero
        '
        Me.tbOut2Zero.Location = New System.Drawing.Point(112, 176)
        Me.tbOut2Zero.Name = "tbOut2Zero"
        Me.tbOut2Zero.Size = New System.Drawing.Size(40, 20)
        Me.tbOut2Zero.TabIndex = 49
        Me.tbOut2Zero.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(54, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 16)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Output"
        '
        'Digital
        '
        Me.Digital.Controls.Add(Me.Label33)
        Me.Digital.Controls.Add(Me.cbBaud)
        Me.Digital.Controls.Add(Me.Label30)
        Me.Digital.Controls.Add(Me.Label29)
        Me.Digital.Controls.Add(Me.Label28)
        Me.Digital.Controls.Add(Me.Label27)
        Me.Digital.Controls.Add(Me.Label26)
        Me.Digital.Controls.Add(Me.Label25)
        Me.Digital.Controls.Add(Me.Label24)
        Me.Digital.Controls.Add(Me.Label23)
        Me.Digital.Controls.Add(Me.tb485Out)
        Me.Digital.Controls.Add(Me.Label22)
        Me.Digital.Controls.Add(Me.tbFormatString)
        Me.Digital.Location = New System.Drawing.Point(4, 22)
        Me.Digital.Name = "Digital"
        Me.Digital.Size = New System.Drawing.Size(370, 264)
        Me.Digital.TabIndex = 5
        Me.Digital.Text = "RS485"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(18, 206)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 16)
        Me.Label33.TabIndex = 72
        Me.Label33.Text = "Baud"
        '
        'cbBaud
        '
        Me.cbBaud.FormattingEnabled = True
        Me.cbBaud.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cbBaud.Location = New System.Drawing.Point(77, 205)
        Me.cbBaud.Name = "cbBaud"
        Me.cbBaud.Size = New System.Drawing.Size(95, 21)
        Me.cbBaud.TabIndex = 71
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label30.Location = New System.Drawing.Point(185, 166)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 16)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "%% = %"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label29.Location = New System.Drawing.Point(229, 140)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 16)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "%n = line feed"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label28.Location = New System.Drawing.Point(77, 140)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(123, 16)
        Me.Label28.TabIndex = 68
        Me.Label28.Text = "%r = carriage return"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label27.Location = New System.Drawing.Point(228, 124)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 16)
        Me.Label27.TabIndex = 67
        Me.Label27.Text = "%T = load #2 in KG"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label26.Location = New System.Drawing.Point(77, 124)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(121, 16)
        Me.Label26.TabIndex = 66
        Me.Label26.Text = "%t = load #2 in tons"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(77, 108)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(126, 16)
        Me.Label25.TabIndex = 65
        Me.Label25.Text = "%o = load #1 in tons"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label24.Location = New System.Drawing.Point(229, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(119, 16)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "%O = load #1 in Kg"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(18, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 16)
        Me.Label23.TabIndex = 63
        Me.Label23.Text = "Format"
        '
        'tb485Out
        '
        Me.tb485Out.BackColor = System.Drawing.Color.Silver
        Me.tb485Out.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb485Out.Location = New System.Drawing.Point(80, 15)
        Me.tb485Out.Multiline = True
        Me.tb485Out.Name = "tb485Out"
        Me.tb485Out.Size = New System.Drawing.Size(281, 38)
        Me.tb485Out.TabIndex = 62
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(18, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 16)
        Me.Label22.TabIndex = 61
        Me.Label22.Text = "Sending"
        '
        'tbFormatString
        '
        Me.tbFormatString.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFormatString.Location = New System.Drawing.Point(80, 71)
        Me.tbFormatString.Name = "tbFormatString"
        Me.tbFormatString.Size = New System.Drawing.Size(281, 23)
        Me.tbFormatString.TabIndex = 60
        Me.tbFormatString.TabStop = False
        '
        'updatetimer
        '
        Me.updatetimer.Interval = 1000
        '
        'HoistnetGW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 293)
        Me.Controls.Add(Me.tc)
        Me.KeyPreview = True
        Me.Name = "HoistnetGW"
        Me.Text = "HoistnetGW"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Analog1.ResumeLayout(False)
        Me.Analog1.PerformLayout()
        Me.Analog2.ResumeLayout(False)
        Me.Analog2.PerformLayout()
        Me.Digital.ResumeLayout(False)
        Me.Digital.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents tbBTStatus2 As System.Windows.Forms.TextBox
    Friend WithEvents tbBTStatus1 As System.Windows.Forms.TextBox
    Friend WithEvents b_Bound2 As System.Windows.Forms.Button
    Friend WithEvents tbBound2 As System.Windows.Forms.TextBox
    Friend WithEvents lBound2 As System.Windows.Forms.Label
    Friend WithEvents b_Bound As System.Windows.Forms.Button
    Friend WithEvents tbBound1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tb_id As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Analog1 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbOut1FSMa As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbOut1Zero As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Analog2 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbLoad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbOut1mA As System.Windows.Forms.TextBox
    Friend WithEvents pbOut1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Digital As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbLoad2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbOut2Ma As System.Windows.Forms.TextBox
    Friend WithEvents pbOut2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbOut2Zero As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tb485Out As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbFormatString As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents updatetimer As System.Windows.Forms.Timer
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
End Class
