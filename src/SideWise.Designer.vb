<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SideWise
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SideWise))
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cb_NS_Enable = New System.Windows.Forms.CheckBox()
        Me.cb_EW_ENABLE = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.udNS = New System.Windows.Forms.NumericUpDown()
        Me.udEW = New System.Windows.Forms.NumericUpDown()
        Me.ewlabel = New System.Windows.Forms.Label()
        Me.nsLable = New System.Windows.Forms.Label()
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbNotify = New System.Windows.Forms.TextBox()
        Me.lNotify = New System.Windows.Forms.Label()
        Me.tbSensitivity = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.event_count = New System.Windows.Forms.Label()
        Me.bVert = New System.Windows.Forms.PictureBox()
        Me.reset_count = New System.Windows.Forms.PictureBox()
        Me.pbBubble = New System.Windows.Forms.PictureBox()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCompass = New System.Windows.Forms.PictureBox()
        Me.reset_count_over = New System.Windows.Forms.PictureBox()
        Me.bVert_Over = New System.Windows.Forms.PictureBox()
        Me.rbFailFunctional = New System.Windows.Forms.RadioButton()
        Me.rbFailSafe = New System.Windows.Forms.RadioButton()
        Me.gbFailMode = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.udNS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udEW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bVert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBubble, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCompass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reset_count_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bVert_Over, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFailMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 250
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(12, 32)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(187, 27)
        Me.tb_Equipment_ID.TabIndex = 62
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Sidewise ID"
        '
        'cb_NS_Enable
        '
        Me.cb_NS_Enable.AutoSize = True
        Me.cb_NS_Enable.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_NS_Enable.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cb_NS_Enable.Location = New System.Drawing.Point(14, 96)
        Me.cb_NS_Enable.Name = "cb_NS_Enable"
        Me.cb_NS_Enable.Size = New System.Drawing.Size(115, 23)
        Me.cb_NS_Enable.TabIndex = 66
        Me.cb_NS_Enable.Text = "North/South"
        Me.cb_NS_Enable.UseVisualStyleBackColor = True
        '
        'cb_EW_ENABLE
        '
        Me.cb_EW_ENABLE.AutoSize = True
        Me.cb_EW_ENABLE.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_EW_ENABLE.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cb_EW_ENABLE.Location = New System.Drawing.Point(147, 96)
        Me.cb_EW_ENABLE.Name = "cb_EW_ENABLE"
        Me.cb_EW_ENABLE.Size = New System.Drawing.Size(97, 23)
        Me.cb_EW_ENABLE.TabIndex = 67
        Me.cb_EW_ENABLE.Text = "East/West"
        Me.cb_EW_ENABLE.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(10, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 20)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Protected directions"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'udNS
        '
        Me.udNS.DecimalPlaces = 1
        Me.udNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udNS.ForeColor = System.Drawing.Color.DodgerBlue
        Me.udNS.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udNS.Location = New System.Drawing.Point(431, 437)
        Me.udNS.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udNS.Name = "udNS"
        Me.udNS.Size = New System.Drawing.Size(65, 35)
        Me.udNS.TabIndex = 73
        Me.udNS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udEW
        '
        Me.udEW.DecimalPlaces = 1
        Me.udEW.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udEW.ForeColor = System.Drawing.Color.DodgerBlue
        Me.udEW.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udEW.Location = New System.Drawing.Point(685, 202)
        Me.udEW.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udEW.Name = "udEW"
        Me.udEW.Size = New System.Drawing.Size(65, 35)
        Me.udEW.TabIndex = 74
        Me.udEW.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ewlabel
        '
        Me.ewlabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ewlabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ewlabel.Location = New System.Drawing.Point(751, 211)
        Me.ewlabel.Name = "ewlabel"
        Me.ewlabel.Size = New System.Drawing.Size(43, 20)
        Me.ewlabel.TabIndex = 75
        Me.ewlabel.Text = "deg"
        '
        'nsLable
        '
        Me.nsLable.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nsLable.ForeColor = System.Drawing.Color.DodgerBlue
        Me.nsLable.Location = New System.Drawing.Point(497, 446)
        Me.nsLable.Name = "nsLable"
        Me.nsLable.Size = New System.Drawing.Size(43, 20)
        Me.nsLable.TabIndex = 76
        Me.nsLable.Text = "deg"
        '
        'tb_FW
        '
        Me.tb_FW.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.tb_FW.Location = New System.Drawing.Point(641, 446)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 79
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(592, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 20)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "FW"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbNotify
        '
        Me.tbNotify.BackColor = System.Drawing.Color.White
        Me.tbNotify.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbNotify.Location = New System.Drawing.Point(16, 408)
        Me.tbNotify.Name = "tbNotify"
        Me.tbNotify.Size = New System.Drawing.Size(232, 27)
        Me.tbNotify.TabIndex = 81
        '
        'lNotify
        '
        Me.lNotify.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNotify.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lNotify.Location = New System.Drawing.Point(12, 385)
        Me.lNotify.Name = "lNotify"
        Me.lNotify.Size = New System.Drawing.Size(175, 20)
        Me.lNotify.TabIndex = 82
        Me.lNotify.Text = "Send alerts to"
        '
        'tbSensitivity
        '
        Me.tbSensitivity.Location = New System.Drawing.Point(12, 235)
        Me.tbSensitivity.Maximum = 30
        Me.tbSensitivity.Minimum = 1
        Me.tbSensitivity.Name = "tbSensitivity"
        Me.tbSensitivity.Size = New System.Drawing.Size(215, 45)
        Me.tbSensitivity.TabIndex = 83
        Me.tbSensitivity.Value = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(8, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 20)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Sensitivity"
        '
        'event_count
        '
        Me.event_count.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_count.ForeColor = System.Drawing.Color.DodgerBlue
        Me.event_count.Location = New System.Drawing.Point(12, 322)
        Me.event_count.Name = "event_count"
        Me.event_count.Size = New System.Drawing.Size(232, 50)
        Me.event_count.TabIndex = 86
        Me.event_count.Text = "There have been 0 side pull events."
        '
        'bVert
        '
        Me.bVert.Image = CType(resources.GetObject("bVert.Image"), System.Drawing.Image)
        Me.bVert.Location = New System.Drawing.Point(258, 437)
        Me.bVert.Name = "bVert"
        Me.bVert.Size = New System.Drawing.Size(124, 40)
        Me.bVert.TabIndex = 89
        Me.bVert.TabStop = False
        '
        'reset_count
        '
        Me.reset_count.Image = CType(resources.GetObject("reset_count.Image"), System.Drawing.Image)
        Me.reset_count.Location = New System.Drawing.Point(78, 344)
        Me.reset_count.Name = "reset_count"
        Me.reset_count.Size = New System.Drawing.Size(121, 36)
        Me.reset_count.TabIndex = 87
        Me.reset_count.TabStop = False
        '
        'pbBubble
        '
        Me.pbBubble.Image = CType(resources.GetObject("pbBubble.Image"), System.Drawing.Image)
        Me.pbBubble.Location = New System.Drawing.Point(258, 295)
        Me.pbBubble.Name = "pbBubble"
        Me.pbBubble.Size = New System.Drawing.Size(15, 14)
        Me.pbBubble.TabIndex = 69
        Me.pbBubble.TabStop = False
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(16, 445)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 65
        Me.pbManual.TabStop = False
        '
        'pbCompass
        '
        Me.pbCompass.BackgroundImage = CType(resources.GetObject("pbCompass.BackgroundImage"), System.Drawing.Image)
        Me.pbCompass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbCompass.Location = New System.Drawing.Point(250, 12)
        Me.pbCompass.Name = "pbCompass"
        Me.pbCompass.Size = New System.Drawing.Size(429, 419)
        Me.pbCompass.TabIndex = 70
        Me.pbCompass.TabStop = False
        '
        'reset_count_over
        '
        Me.reset_count_over.Image = CType(resources.GetObject("reset_count_over.Image"), System.Drawing.Image)
        Me.reset_count_over.Location = New System.Drawing.Point(78, 344)
        Me.reset_count_over.Name = "reset_count_over"
        Me.reset_count_over.Size = New System.Drawing.Size(122, 40)
        Me.reset_count_over.TabIndex = 88
        Me.reset_count_over.TabStop = False
        '
        'bVert_Over
        '
        Me.bVert_Over.Image = CType(resources.GetObject("bVert_Over.Image"), System.Drawing.Image)
        Me.bVert_Over.Location = New System.Drawing.Point(258, 437)
        Me.bVert_Over.Name = "bVert_Over"
        Me.bVert_Over.Size = New System.Drawing.Size(123, 44)
        Me.bVert_Over.TabIndex = 90
        Me.bVert_Over.TabStop = False
        '
        'rbFailFunctional
        '
        Me.rbFailFunctional.AutoSize = True
        Me.rbFailFunctional.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.rbFailFunctional.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbFailFunctional.Location = New System.Drawing.Point(10, 22)
        Me.rbFailFunctional.Name = "rbFailFunctional"
        Me.rbFailFunctional.Size = New System.Drawing.Size(121, 23)
        Me.rbFailFunctional.TabIndex = 91
        Me.rbFailFunctional.TabStop = True
        Me.rbFailFunctional.Text = "Fail functonal"
        Me.rbFailFunctional.UseVisualStyleBackColor = True
        '
        'rbFailSafe
        '
        Me.rbFailSafe.AutoSize = True
        Me.rbFailSafe.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.rbFailSafe.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbFailSafe.Location = New System.Drawing.Point(143, 22)
        Me.rbFailSafe.Name = "rbFailSafe"
        Me.rbFailSafe.Size = New System.Drawing.Size(84, 23)
        Me.rbFailSafe.TabIndex = 92
        Me.rbFailSafe.TabStop = True
        Me.rbFailSafe.Text = "Fail safe"
        Me.rbFailSafe.UseVisualStyleBackColor = True
        '
        'gbFailMode
        '
        Me.gbFailMode.Controls.Add(Me.rbFailFunctional)
        Me.gbFailMode.Controls.Add(Me.rbFailSafe)
        Me.gbFailMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gbFailMode.ForeColor = System.Drawing.Color.DodgerBlue
        Me.gbFailMode.Location = New System.Drawing.Point(4, 136)
        Me.gbFailMode.Name = "gbFailMode"
        Me.gbFailMode.Size = New System.Drawing.Size(240, 51)
        Me.gbFailMode.TabIndex = 93
        Me.gbFailMode.TabStop = False
        Me.gbFailMode.Text = "If sensor fails"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(8, 295)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 20)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "Logging"
        '
        'SideWise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(785, 485)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.gbFailMode)
        Me.Controls.Add(Me.bVert)
        Me.Controls.Add(Me.reset_count)
        Me.Controls.Add(Me.event_count)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbSensitivity)
        Me.Controls.Add(Me.lNotify)
        Me.Controls.Add(Me.tbNotify)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.nsLable)
        Me.Controls.Add(Me.ewlabel)
        Me.Controls.Add(Me.udEW)
        Me.Controls.Add(Me.udNS)
        Me.Controls.Add(Me.pbBubble)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_EW_ENABLE)
        Me.Controls.Add(Me.cb_NS_Enable)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.pbCompass)
        Me.Controls.Add(Me.reset_count_over)
        Me.Controls.Add(Me.bVert_Over)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SideWise"
        Me.Text = "SideWise"
        CType(Me.udNS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udEW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSensitivity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bVert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reset_count, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBubble, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCompass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reset_count_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bVert_Over, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFailMode.ResumeLayout(False)
        Me.gbFailMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cb_NS_Enable As System.Windows.Forms.CheckBox
    Friend WithEvents cb_EW_ENABLE As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbBubble As System.Windows.Forms.PictureBox
    Friend WithEvents pbCompass As System.Windows.Forms.PictureBox
    Friend WithEvents udNS As System.Windows.Forms.NumericUpDown
    Friend WithEvents udEW As System.Windows.Forms.NumericUpDown
    Friend WithEvents ewlabel As System.Windows.Forms.Label
    Friend WithEvents nsLable As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNotify As System.Windows.Forms.TextBox
    Friend WithEvents lNotify As System.Windows.Forms.Label
    Friend WithEvents tbSensitivity As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents event_count As System.Windows.Forms.Label
    Friend WithEvents reset_count As System.Windows.Forms.PictureBox
    Friend WithEvents reset_count_over As System.Windows.Forms.PictureBox
    Friend WithEvents bVert As System.Windows.Forms.PictureBox
    Friend WithEvents bVert_Over As System.Windows.Forms.PictureBox
    Friend WithEvents rbFailFunctional As System.Windows.Forms.RadioButton
    Friend WithEvents rbFailSafe As System.Windows.Forms.RadioButton
    Friend WithEvents gbFailMode As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
