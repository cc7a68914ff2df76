<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HiBeam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HiBeam))
        Me.oloads = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbSense = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbNC2 = New System.Windows.Forms.RadioButton()
        Me.rbNO2 = New System.Windows.Forms.RadioButton()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbNC1 = New System.Windows.Forms.RadioButton()
        Me.rbNO1 = New System.Windows.Forms.RadioButton()
        Me.tb_ol2 = New System.Windows.Forms.TextBox()
        Me.tb_ol1 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Main = New System.Windows.Forms.TabPage()
        Me.lBind = New System.Windows.Forms.Label()
        Me.lBind2 = New System.Windows.Forms.Label()
        Me.tb_BTStatus2 = New System.Windows.Forms.TextBox()
        Me.tbBound2 = New System.Windows.Forms.TextBox()
        Me.bBind2 = New System.Windows.Forms.Button()
        Me.tb_BTStatus = New System.Windows.Forms.TextBox()
        Me.tbBound = New System.Windows.Forms.TextBox()
        Me.bBind = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbAuto = New System.Windows.Forms.RadioButton()
        Me.rbTons = New System.Windows.Forms.RadioButton()
        Me.rbKg = New System.Windows.Forms.RadioButton()
        Me.bControlPro = New System.Windows.Forms.Button()
        Me.pb_h1_raw = New System.Windows.Forms.ProgressBar()
        Me.pb_h1_red = New System.Windows.Forms.PictureBox()
        Me.b_h1_reset = New System.Windows.Forms.Button()
        Me.b_h1_cal = New System.Windows.Forms.Button()
        Me.b_h1_zero = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tb_h1_load = New System.Windows.Forms.TextBox()
        Me.h1_mode = New System.Windows.Forms.Panel()
        Me.tb_H1_WhichLogger = New System.Windows.Forms.TextBox()
        Me.b_H1_PickLogger = New System.Windows.Forms.Button()
        Me.rbHoistnet = New System.Windows.Forms.RadioButton()
        Me.rb_h1_FLink = New System.Windows.Forms.RadioButton()
        Me.rb_h1_Qlink = New System.Windows.Forms.RadioButton()
        Me.rb_h1_strain = New System.Windows.Forms.RadioButton()
        Me.rb_h1_010 = New System.Windows.Forms.RadioButton()
        Me.rb_h1_420 = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbHyst = New System.Windows.Forms.TrackBar()
        Me.tb_h1_gain = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.General = New System.Windows.Forms.TabPage()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.cbAutoTare = New System.Windows.Forms.CheckBox()
        Me.bTest = New System.Windows.Forms.Button()
        Me.tb_fw = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.updatetimer = New System.Windows.Forms.Timer(Me.components)
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.oloads.SuspendLayout()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Main.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb_h1_red, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.h1_mode.SuspendLayout()
        CType(Me.tbHyst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_h1_gain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.SuspendLayout()
        '
        'oloads
        '
        Me.oloads.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.oloads.Controls.Add(Me.Label9)
        Me.oloads.Controls.Add(Me.tbSense)
        Me.oloads.Controls.Add(Me.Label2)
        Me.oloads.Controls.Add(Me.Label1)
        Me.oloads.Controls.Add(Me.Panel2)
        Me.oloads.Controls.Add(Me.Label39)
        Me.oloads.Controls.Add(Me.Panel1)
        Me.oloads.Controls.Add(Me.tb_ol2)
        Me.oloads.Controls.Add(Me.tb_ol1)
        Me.oloads.Controls.Add(Me.Label36)
        Me.oloads.Controls.Add(Me.Label35)
        Me.oloads.Controls.Add(Me.Label8)
        Me.oloads.Controls.Add(Me.Label4)
        Me.oloads.Location = New System.Drawing.Point(4, 22)
        Me.oloads.Name = "oloads"
        Me.oloads.Size = New System.Drawing.Size(413, 293)
        Me.oloads.TabIndex = 6
        Me.oloads.Text = "Set Points"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(14, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 20)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "Sensitivity"
        '
        'tbSense
        '
        Me.tbSense.Location = New System.Drawing.Point(60, 127)
        Me.tbSense.Maximum = 30
        Me.tbSense.Name = "tbSense"
        Me.tbSense.Size = New System.Drawing.Size(272, 45)
        Me.tbSense.TabIndex = 70
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(57, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 20)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(57, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 20)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.rbNC2)
        Me.Panel2.Controls.Add(Me.rbNO2)
        Me.Panel2.Location = New System.Drawing.Point(207, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 31)
        Me.Panel2.TabIndex = 2
        '
        'rbNC2
        '
        Me.rbNC2.Checked = True
        Me.rbNC2.Location = New System.Drawing.Point(60, 4)
        Me.rbNC2.Name = "rbNC2"
        Me.rbNC2.Size = New System.Drawing.Size(56, 20)
        Me.rbNC2.TabIndex = 1
        Me.rbNC2.TabStop = True
        Me.rbNC2.Text = "N/C"
        '
        'rbNO2
        '
        Me.rbNO2.Location = New System.Drawing.Point(4, 4)
        Me.rbNO2.Name = "rbNO2"
        Me.rbNO2.Size = New System.Drawing.Size(56, 20)
        Me.rbNO2.TabIndex = 0
        Me.rbNO2.Text = "N/O"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(204, 7)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 20)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "Fault Contacts"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.rbNC1)
        Me.Panel1.Controls.Add(Me.rbNO1)
        Me.Panel1.Location = New System.Drawing.Point(207, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 31)
        Me.Panel1.TabIndex = 0
        '
        'rbNC1
        '
        Me.rbNC1.Checked = True
        Me.rbNC1.Location = New System.Drawing.Point(60, 4)
        Me.rbNC1.Name = "rbNC1"
        Me.rbNC1.Size = New System.Drawing.Size(56, 20)
        Me.rbNC1.TabIndex = 1
        Me.rbNC1.TabStop = True
        Me.rbNC1.Text = "N/C"
        '
        'rbNO1
        '
        Me.rbNO1.Location = New System.Drawing.Point(4, 4)
        Me.rbNO1.Name = "rbNO1"
        Me.rbNO1.Size = New System.Drawing.Size(56, 20)
        Me.rbNO1.TabIndex = 0
        Me.rbNO1.Text = "N/O"
        '
        'tb_ol2
        '
        Me.tb_ol2.BackColor = System.Drawing.Color.White
        Me.tb_ol2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_ol2.Location = New System.Drawing.Point(91, 55)
        Me.tb_ol2.Name = "tb_ol2"
        Me.tb_ol2.Size = New System.Drawing.Size(77, 27)
        Me.tb_ol2.TabIndex = 29
        '
        'tb_ol1
        '
        Me.tb_ol1.BackColor = System.Drawing.Color.White
        Me.tb_ol1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_ol1.Location = New System.Drawing.Point(91, 22)
        Me.tb_ol1.Name = "tb_ol1"
        Me.tb_ol1.Size = New System.Drawing.Size(77, 27)
        Me.tb_ol1.TabIndex = 20
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(170, 60)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(18, 20)
        Me.Label36.TabIndex = 60
        Me.Label36.Text = "t"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label35.Location = New System.Drawing.Point(170, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 20)
        Me.Label35.TabIndex = 61
        Me.Label35.Text = "t"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(108, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Load"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(14, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Set point"
        '
        'Main
        '
        Me.Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Main.Controls.Add(Me.lBind)
        Me.Main.Controls.Add(Me.lBind2)
        Me.Main.Controls.Add(Me.tb_BTStatus2)
        Me.Main.Controls.Add(Me.tbBound2)
        Me.Main.Controls.Add(Me.bBind2)
        Me.Main.Controls.Add(Me.tb_BTStatus)
        Me.Main.Controls.Add(Me.tbBound)
        Me.Main.Controls.Add(Me.bBind)
        Me.Main.Controls.Add(Me.GroupBox1)
        Me.Main.Controls.Add(Me.bControlPro)
        Me.Main.Controls.Add(Me.pb_h1_raw)
        Me.Main.Controls.Add(Me.pb_h1_red)
        Me.Main.Controls.Add(Me.b_h1_reset)
        Me.Main.Controls.Add(Me.b_h1_cal)
        Me.Main.Controls.Add(Me.b_h1_zero)
        Me.Main.Controls.Add(Me.Label5)
        Me.Main.Controls.Add(Me.tb_h1_load)
        Me.Main.Controls.Add(Me.h1_mode)
        Me.Main.Controls.Add(Me.Label16)
        Me.Main.Controls.Add(Me.tbHyst)
        Me.Main.Controls.Add(Me.tb_h1_gain)
        Me.Main.Controls.Add(Me.Label6)
        Me.Main.Location = New System.Drawing.Point(4, 22)
        Me.Main.Name = "Main"
        Me.Main.Size = New System.Drawing.Size(413, 293)
        Me.Main.TabIndex = 1
        Me.Main.Text = "Load"
        '
        'lBind
        '
        Me.lBind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lBind.Location = New System.Drawing.Point(7, 80)
        Me.lBind.Name = "lBind"
        Me.lBind.Size = New System.Drawing.Size(111, 20)
        Me.lBind.TabIndex = 58
        Me.lBind.Text = "Show Load From"
        Me.lBind.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lBind2
        '
        Me.lBind2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lBind2.Location = New System.Drawing.Point(14, 118)
        Me.lBind2.Name = "lBind2"
        Me.lBind2.Size = New System.Drawing.Size(104, 20)
        Me.lBind2.TabIndex = 57
        Me.lBind2.Text = "Add load from"
        Me.lBind2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_BTStatus2
        '
        Me.tb_BTStatus2.BackColor = System.Drawing.SystemColors.Control
        Me.tb_BTStatus2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_BTStatus2.Enabled = False
        Me.tb_BTStatus2.ForeColor = System.Drawing.Color.Black
        Me.tb_BTStatus2.Location = New System.Drawing.Point(108, 139)
        Me.tb_BTStatus2.Name = "tb_BTStatus2"
        Me.tb_BTStatus2.Size = New System.Drawing.Size(187, 13)
        Me.tb_BTStatus2.TabIndex = 56
        '
        'tbBound2
        '
        Me.tbBound2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBound2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBound2.Enabled = False
        Me.tbBound2.ForeColor = System.Drawing.Color.Black
        Me.tbBound2.Location = New System.Drawing.Point(125, 120)
        Me.tbBound2.Name = "tbBound2"
        Me.tbBound2.Size = New System.Drawing.Size(187, 13)
        Me.tbBound2.TabIndex = 55
        '
        'bBind2
        '
        Me.bBind2.Location = New System.Drawing.Point(322, 120)
        Me.bBind2.Name = "bBind2"
        Me.bBind2.Size = New System.Drawing.Size(79, 26)
        Me.bBind2.TabIndex = 54
        Me.bBind2.Text = "Bind"
        '
        'tb_BTStatus
        '
        Me.tb_BTStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tb_BTStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_BTStatus.Enabled = False
        Me.tb_BTStatus.ForeColor = System.Drawing.Color.Black
        Me.tb_BTStatus.Location = New System.Drawing.Point(107, 100)
        Me.tb_BTStatus.Name = "tb_BTStatus"
        Me.tb_BTStatus.Size = New System.Drawing.Size(187, 13)
        Me.tb_BTStatus.TabIndex = 53
        '
        'tbBound
        '
        Me.tbBound.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBound.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBound.Enabled = False
        Me.tbBound.ForeColor = System.Drawing.Color.Black
        Me.tbBound.Location = New System.Drawing.Point(124, 81)
        Me.tbBound.Name = "tbBound"
        Me.tbBound.Size = New System.Drawing.Size(187, 13)
        Me.tbBound.TabIndex = 52
        '
        'bBind
        '
        Me.bBind.Location = New System.Drawing.Point(321, 81)
        Me.bBind.Name = "bBind"
        Me.bBind.Size = New System.Drawing.Size(79, 26)
        Me.bBind.TabIndex = 51
        Me.bBind.Text = "Bind"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbAuto)
        Me.GroupBox1.Controls.Add(Me.rbTons)
        Me.GroupBox1.Controls.Add(Me.rbKg)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(98, 98)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Show"
        '
        'rbAuto
        '
        Me.rbAuto.AutoSize = True
        Me.rbAuto.Location = New System.Drawing.Point(15, 64)
        Me.rbAuto.Name = "rbAuto"
        Me.rbAuto.Size = New System.Drawing.Size(47, 17)
        Me.rbAuto.TabIndex = 50
        Me.rbAuto.TabStop = True
        Me.rbAuto.Text = "Auto"
        Me.rbAuto.UseVisualStyleBackColor = True
        '
        'rbTons
        '
        Me.rbTons.AutoSize = True
        Me.rbTons.Location = New System.Drawing.Point(15, 41)
        Me.rbTons.Name = "rbTons"
        Me.rbTons.Size = New System.Drawing.Size(49, 17)
        Me.rbTons.TabIndex = 49
        Me.rbTons.TabStop = True
        Me.rbTons.Text = "Tons"
        Me.rbTons.UseVisualStyleBackColor = True
        '
        'rbKg
        '
        Me.rbKg.AutoSize = True
        Me.rbKg.Location = New System.Drawing.Point(15, 18)
        Me.rbKg.Name = "rbKg"
        Me.rbKg.Size = New System.Drawing.Size(70, 17)
        Me.rbKg.TabIndex = 48
        Me.rbKg.TabStop = True
        Me.rbKg.Text = "Kilograms"
        Me.rbKg.UseVisualStyleBackColor = True
        '
        'bControlPro
        '
        Me.bControlPro.Location = New System.Drawing.Point(316, 260)
        Me.bControlPro.Name = "bControlPro"
        Me.bControlPro.Size = New System.Drawing.Size(87, 25)
        Me.bControlPro.TabIndex = 44
        Me.bControlPro.Text = "Control Pro"
        '
        'pb_h1_raw
        '
        Me.pb_h1_raw.Location = New System.Drawing.Point(121, 273)
        Me.pb_h1_raw.Maximum = 660000
        Me.pb_h1_raw.Name = "pb_h1_raw"
        Me.pb_h1_raw.Size = New System.Drawing.Size(165, 9)
        Me.pb_h1_raw.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb_h1_raw.TabIndex = 0
        '
        'pb_h1_red
        '
        Me.pb_h1_red.BackColor = System.Drawing.Color.Red
        Me.pb_h1_red.Location = New System.Drawing.Point(118, 271)
        Me.pb_h1_red.Name = "pb_h1_red"
        Me.pb_h1_red.Size = New System.Drawing.Size(171, 13)
        Me.pb_h1_red.TabIndex = 1
        Me.pb_h1_red.TabStop = False
        Me.pb_h1_red.Visible = False
        '
        'b_h1_reset
        '
        Me.b_h1_reset.Location = New System.Drawing.Point(363, 229)
        Me.b_h1_reset.Name = "b_h1_reset"
        Me.b_h1_reset.Size = New System.Drawing.Size(21, 25)
        Me.b_h1_reset.TabIndex = 16
        Me.b_h1_reset.Text = "!"
        '
        'b_h1_cal
        '
        Me.b_h1_cal.Location = New System.Drawing.Point(316, 229)
        Me.b_h1_cal.Name = "b_h1_cal"
        Me.b_h1_cal.Size = New System.Drawing.Size(33, 25)
        Me.b_h1_cal.TabIndex = 15
        Me.b_h1_cal.Text = "Cal"
        '
        'b_h1_zero
        '
        Me.b_h1_zero.Location = New System.Drawing.Point(316, 196)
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
        Me.tb_h1_load.Location = New System.Drawing.Point(121, 206)
        Me.tb_h1_load.Name = "tb_h1_load"
        Me.tb_h1_load.Size = New System.Drawing.Size(171, 53)
        Me.tb_h1_load.TabIndex = 10
        '
        'h1_mode
        '
        Me.h1_mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.h1_mode.Controls.Add(Me.tb_H1_WhichLogger)
        Me.h1_mode.Controls.Add(Me.b_H1_PickLogger)
        Me.h1_mode.Controls.Add(Me.rbHoistnet)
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
        'tb_H1_WhichLogger
        '
        Me.tb_H1_WhichLogger.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tb_H1_WhichLogger.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_H1_WhichLogger.Enabled = False
        Me.tb_H1_WhichLogger.ForeColor = System.Drawing.Color.Black
        Me.tb_H1_WhichLogger.Location = New System.Drawing.Point(44, 66)
        Me.tb_H1_WhichLogger.Name = "tb_H1_WhichLogger"
        Me.tb_H1_WhichLogger.Size = New System.Drawing.Size(187, 13)
        Me.tb_H1_WhichLogger.TabIndex = 52
        '
        'b_H1_PickLogger
        '
        Me.b_H1_PickLogger.Location = New System.Drawing.Point(241, 66)
        Me.b_H1_PickLogger.Name = "b_H1_PickLogger"
        Me.b_H1_PickLogger.Size = New System.Drawing.Size(79, 26)
        Me.b_H1_PickLogger.TabIndex = 51
        Me.b_H1_PickLogger.Text = "Bind"
        '
        'rbHoistnet
        '
        Me.rbHoistnet.Location = New System.Drawing.Point(294, 14)
        Me.rbHoistnet.Name = "rbHoistnet"
        Me.rbHoistnet.Size = New System.Drawing.Size(70, 20)
        Me.rbHoistnet.TabIndex = 5
        Me.rbHoistnet.Text = "Hoistnet"
        '
        'rb_h1_FLink
        '
        Me.rb_h1_FLink.Location = New System.Drawing.Point(233, 14)
        Me.rb_h1_FLink.Name = "rb_h1_FLink"
        Me.rb_h1_FLink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_FLink.TabIndex = 4
        Me.rb_h1_FLink.Text = "Abus F"
        '
        'rb_h1_Qlink
        '
        Me.rb_h1_Qlink.Location = New System.Drawing.Point(173, 14)
        Me.rb_h1_Qlink.Name = "rb_h1_Qlink"
        Me.rb_h1_Qlink.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_Qlink.TabIndex = 3
        Me.rb_h1_Qlink.Text = "Abus Q"
        '
        'rb_h1_strain
        '
        Me.rb_h1_strain.Location = New System.Drawing.Point(130, 14)
        Me.rb_h1_strain.Name = "rb_h1_strain"
        Me.rb_h1_strain.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_strain.TabIndex = 2
        Me.rb_h1_strain.Text = "mV"
        '
        'rb_h1_010
        '
        Me.rb_h1_010.Location = New System.Drawing.Point(72, 14)
        Me.rb_h1_010.Name = "rb_h1_010"
        Me.rb_h1_010.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_010.TabIndex = 1
        Me.rb_h1_010.Text = "0-10V"
        '
        'rb_h1_420
        '
        Me.rb_h1_420.Location = New System.Drawing.Point(10, 14)
        Me.rb_h1_420.Name = "rb_h1_420"
        Me.rb_h1_420.Size = New System.Drawing.Size(70, 20)
        Me.rb_h1_420.TabIndex = 0
        Me.rb_h1_420.Text = "4-20mA"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(7, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 20)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Gain"
        '
        'tbHyst
        '
        Me.tbHyst.LargeChange = 1
        Me.tbHyst.Location = New System.Drawing.Point(28, 173)
        Me.tbHyst.Maximum = 250
        Me.tbHyst.Name = "tbHyst"
        Me.tbHyst.Size = New System.Drawing.Size(321, 45)
        Me.tbHyst.SmallChange = 5
        Me.tbHyst.TabIndex = 46
        Me.tbHyst.TickFrequency = 25
        '
        'tb_h1_gain
        '
        Me.tb_h1_gain.LargeChange = 1
        Me.tb_h1_gain.Location = New System.Drawing.Point(28, 89)
        Me.tb_h1_gain.Maximum = 4
        Me.tb_h1_gain.Name = "tb_h1_gain"
        Me.tb_h1_gain.Size = New System.Drawing.Size(321, 45)
        Me.tb_h1_gain.TabIndex = 34
        Me.tb_h1_gain.Value = 1
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(7, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(342, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Minimum change required before display will update"
        '
        'General
        '
        Me.General.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.pbCheckit)
        Me.General.Controls.Add(Me.cbAutoTare)
        Me.General.Controls.Add(Me.bTest)
        Me.General.Controls.Add(Me.tb_fw)
        Me.General.Controls.Add(Me.tb_Equipment_ID)
        Me.General.Controls.Add(Me.Label14)
        Me.General.Controls.Add(Me.Label7)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(413, 293)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(38, 261)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 61
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(3, 267)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 47
        Me.pbCheckit.TabStop = False
        '
        'cbAutoTare
        '
        Me.cbAutoTare.AutoSize = True
        Me.cbAutoTare.Location = New System.Drawing.Point(287, 204)
        Me.cbAutoTare.Name = "cbAutoTare"
        Me.cbAutoTare.Size = New System.Drawing.Size(70, 17)
        Me.cbAutoTare.TabIndex = 43
        Me.cbAutoTare.Text = "AutoTare"
        Me.cbAutoTare.UseVisualStyleBackColor = True
        '
        'bTest
        '
        Me.bTest.Location = New System.Drawing.Point(287, 165)
        Me.bTest.Name = "bTest"
        Me.bTest.Size = New System.Drawing.Size(75, 23)
        Me.bTest.TabIndex = 42
        Me.bTest.Text = "Test display"
        Me.bTest.UseVisualStyleBackColor = True
        '
        'tb_fw
        '
        Me.tb_fw.BackColor = System.Drawing.Color.Silver
        Me.tb_fw.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_fw.Location = New System.Drawing.Point(287, 255)
        Me.tb_fw.Name = "tb_fw"
        Me.tb_fw.Size = New System.Drawing.Size(87, 27)
        Me.tb_fw.TabIndex = 26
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
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(284, 237)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Firmware version"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(0, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Display ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.Main)
        Me.tc.Controls.Add(Me.oloads)
        Me.tc.Location = New System.Drawing.Point(3, 2)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(421, 319)
        Me.tc.TabIndex = 1
        '
        'updatetimer
        '
        Me.updatetimer.Interval = 1000
        '
        'HiBeam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 318)
        Me.Controls.Add(Me.tc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "HiBeam"
        Me.Text = "HiBeam"
        Me.oloads.ResumeLayout(False)
        Me.oloads.PerformLayout()
        CType(Me.tbSense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Main.ResumeLayout(False)
        Me.Main.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb_h1_red, System.ComponentModel.ISupportInitialize).EndInit()
        Me.h1_mode.ResumeLayout(False)
        Me.h1_mode.PerformLayout()
        CType(Me.tbHyst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_h1_gain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents oloads As System.Windows.Forms.TabPage
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbNC1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNO1 As System.Windows.Forms.RadioButton
    Friend WithEvents tb_ol2 As System.Windows.Forms.TextBox
    Friend WithEvents tb_ol1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Main As System.Windows.Forms.TabPage
    Friend WithEvents bControlPro As System.Windows.Forms.Button
    Friend WithEvents pb_h1_raw As System.Windows.Forms.ProgressBar
    Friend WithEvents pb_h1_red As System.Windows.Forms.PictureBox
    Friend WithEvents tb_h1_gain As System.Windows.Forms.TrackBar
    Friend WithEvents b_h1_reset As System.Windows.Forms.Button
    Friend WithEvents b_h1_cal As System.Windows.Forms.Button
    Friend WithEvents b_h1_zero As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_h1_load As System.Windows.Forms.TextBox
    Friend WithEvents h1_mode As System.Windows.Forms.Panel
    Friend WithEvents rb_h1_FLink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h1_Qlink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h1_strain As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h1_010 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h1_420 As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents tb_fw As System.Windows.Forms.TextBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbNC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNO2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents updatetimer As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rbTons As System.Windows.Forms.RadioButton
    Friend WithEvents rbKg As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbHyst As System.Windows.Forms.TrackBar
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents bTest As System.Windows.Forms.Button
    Friend WithEvents cbAutoTare As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbSense As System.Windows.Forms.TrackBar
    Friend WithEvents rbHoistnet As System.Windows.Forms.RadioButton
    Friend WithEvents tb_H1_WhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents b_H1_PickLogger As System.Windows.Forms.Button
    Friend WithEvents tbBound As System.Windows.Forms.TextBox
    Friend WithEvents bBind As System.Windows.Forms.Button
    Friend WithEvents tb_BTStatus As System.Windows.Forms.TextBox
    Friend WithEvents lBind As System.Windows.Forms.Label
    Friend WithEvents lBind2 As System.Windows.Forms.Label
    Friend WithEvents tb_BTStatus2 As System.Windows.Forms.TextBox
    Friend WithEvents tbBound2 As System.Windows.Forms.TextBox
    Friend WithEvents bBind2 As System.Windows.Forms.Button
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
End Class
