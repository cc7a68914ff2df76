<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AirWay2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AirWay2))
        Me.tc = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.tbBTStatus2 = New System.Windows.Forms.TextBox()
        Me.tbBTStaus1 = New System.Windows.Forms.TextBox()
        Me.bBound2 = New System.Windows.Forms.Button()
        Me.tbBound2 = New System.Windows.Forms.TextBox()
        Me.lBound2 = New System.Windows.Forms.Label()
        Me.b_Bound = New System.Windows.Forms.Button()
        Me.tbBound = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tb_id = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.outputs = New System.Windows.Forms.TabPage()
        Me.lInput4 = New System.Windows.Forms.Label()
        Me.lInput3 = New System.Windows.Forms.Label()
        Me.lInput2 = New System.Windows.Forms.Label()
        Me.lInput1 = New System.Windows.Forms.Label()
        Me.lOutput2 = New System.Windows.Forms.Label()
        Me.lOutput3 = New System.Windows.Forms.Label()
        Me.lOutput4 = New System.Windows.Forms.Label()
        Me.lOutput1 = New System.Windows.Forms.Label()
        Me.cb_Invert4 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert3 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert2 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert1 = New System.Windows.Forms.CheckBox()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lEnable = New System.Windows.Forms.Label()
        Me.lBridge = New System.Windows.Forms.Label()
        Me.cbbi = New System.Windows.Forms.CheckBox()
        Me.cbendis = New System.Windows.Forms.CheckBox()
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.outputs.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.outputs)
        Me.tc.Location = New System.Drawing.Point(3, 1)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(292, 219)
        Me.tc.TabIndex = 31
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.pbManual)
        Me.General.Controls.Add(Me.tbBTStatus2)
        Me.General.Controls.Add(Me.tbBTStaus1)
        Me.General.Controls.Add(Me.bBound2)
        Me.General.Controls.Add(Me.tbBound2)
        Me.General.Controls.Add(Me.lBound2)
        Me.General.Controls.Add(Me.b_Bound)
        Me.General.Controls.Add(Me.tbBound)
        Me.General.Controls.Add(Me.Label15)
        Me.General.Controls.Add(Me.tb_id)
        Me.General.Controls.Add(Me.Label5)
        Me.General.Controls.Add(Me.Label1)
        Me.General.Controls.Add(Me.tb_fw_ver)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(284, 193)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(6, 152)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 60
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
        'tbBTStaus1
        '
        Me.tbBTStaus1.BackColor = System.Drawing.SystemColors.Control
        Me.tbBTStaus1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbBTStaus1.Enabled = False
        Me.tbBTStaus1.Location = New System.Drawing.Point(74, 83)
        Me.tbBTStaus1.Name = "tbBTStaus1"
        Me.tbBTStaus1.Size = New System.Drawing.Size(68, 13)
        Me.tbBTStaus1.TabIndex = 34
        Me.tbBTStaus1.TabStop = False
        '
        'bBound2
        '
        Me.bBound2.Location = New System.Drawing.Point(244, 102)
        Me.bBound2.Name = "bBound2"
        Me.bBound2.Size = New System.Drawing.Size(25, 22)
        Me.bBound2.TabIndex = 33
        Me.bBound2.Text = "..."
        Me.bBound2.UseVisualStyleBackColor = True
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
        'tbBound
        '
        Me.tbBound.Enabled = False
        Me.tbBound.Location = New System.Drawing.Point(74, 58)
        Me.tbBound.Name = "tbBound"
        Me.tbBound.Size = New System.Drawing.Size(166, 20)
        Me.tbBound.TabIndex = 29
        Me.tbBound.TabStop = False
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
        Me.Label5.Location = New System.Drawing.Point(66, 161)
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
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.tb_fw_ver.Location = New System.Drawing.Point(198, 152)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'outputs
        '
        Me.outputs.BackColor = System.Drawing.SystemColors.Control
        Me.outputs.Controls.Add(Me.cbendis)
        Me.outputs.Controls.Add(Me.cbbi)
        Me.outputs.Controls.Add(Me.lBridge)
        Me.outputs.Controls.Add(Me.lEnable)
        Me.outputs.Controls.Add(Me.lInput4)
        Me.outputs.Controls.Add(Me.lInput3)
        Me.outputs.Controls.Add(Me.lInput2)
        Me.outputs.Controls.Add(Me.lInput1)
        Me.outputs.Controls.Add(Me.lOutput2)
        Me.outputs.Controls.Add(Me.lOutput3)
        Me.outputs.Controls.Add(Me.lOutput4)
        Me.outputs.Controls.Add(Me.lOutput1)
        Me.outputs.Controls.Add(Me.cb_Invert4)
        Me.outputs.Controls.Add(Me.cb_Invert3)
        Me.outputs.Controls.Add(Me.cb_Invert2)
        Me.outputs.Controls.Add(Me.cb_Invert1)
        Me.outputs.Location = New System.Drawing.Point(4, 22)
        Me.outputs.Name = "outputs"
        Me.outputs.Padding = New System.Windows.Forms.Padding(3)
        Me.outputs.Size = New System.Drawing.Size(284, 193)
        Me.outputs.TabIndex = 3
        Me.outputs.Text = "Signals"
        '
        'lInput4
        '
        Me.lInput4.AutoSize = True
        Me.lInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput4.Location = New System.Drawing.Point(18, 130)
        Me.lInput4.Name = "lInput4"
        Me.lInput4.Size = New System.Drawing.Size(51, 17)
        Me.lInput4.TabIndex = 15
        Me.lInput4.Text = "Input 4"
        '
        'lInput3
        '
        Me.lInput3.AutoSize = True
        Me.lInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput3.Location = New System.Drawing.Point(18, 107)
        Me.lInput3.Name = "lInput3"
        Me.lInput3.Size = New System.Drawing.Size(51, 17)
        Me.lInput3.TabIndex = 14
        Me.lInput3.Text = "Input 3"
        '
        'lInput2
        '
        Me.lInput2.AutoSize = True
        Me.lInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput2.Location = New System.Drawing.Point(18, 84)
        Me.lInput2.Name = "lInput2"
        Me.lInput2.Size = New System.Drawing.Size(51, 17)
        Me.lInput2.TabIndex = 13
        Me.lInput2.Text = "Input 2"
        '
        'lInput1
        '
        Me.lInput1.AutoSize = True
        Me.lInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput1.Location = New System.Drawing.Point(18, 62)
        Me.lInput1.Name = "lInput1"
        Me.lInput1.Size = New System.Drawing.Size(51, 17)
        Me.lInput1.TabIndex = 12
        Me.lInput1.Text = "Input 1"
        '
        'lOutput2
        '
        Me.lOutput2.AutoSize = True
        Me.lOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput2.Location = New System.Drawing.Point(140, 84)
        Me.lOutput2.Name = "lOutput2"
        Me.lOutput2.Size = New System.Drawing.Size(63, 17)
        Me.lOutput2.TabIndex = 11
        Me.lOutput2.Text = "Output 2"
        '
        'lOutput3
        '
        Me.lOutput3.AutoSize = True
        Me.lOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput3.Location = New System.Drawing.Point(140, 107)
        Me.lOutput3.Name = "lOutput3"
        Me.lOutput3.Size = New System.Drawing.Size(63, 17)
        Me.lOutput3.TabIndex = 10
        Me.lOutput3.Text = "Output 3"
        '
        'lOutput4
        '
        Me.lOutput4.AutoSize = True
        Me.lOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput4.Location = New System.Drawing.Point(140, 130)
        Me.lOutput4.Name = "lOutput4"
        Me.lOutput4.Size = New System.Drawing.Size(63, 17)
        Me.lOutput4.TabIndex = 9
        Me.lOutput4.Text = "Output 4"
        '
        'lOutput1
        '
        Me.lOutput1.AutoSize = True
        Me.lOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput1.Location = New System.Drawing.Point(140, 62)
        Me.lOutput1.Name = "lOutput1"
        Me.lOutput1.Size = New System.Drawing.Size(63, 17)
        Me.lOutput1.TabIndex = 8
        Me.lOutput1.Text = "Output 1"
        '
        'cb_Invert4
        '
        Me.cb_Invert4.AutoSize = True
        Me.cb_Invert4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_Invert4.Location = New System.Drawing.Point(212, 129)
        Me.cb_Invert4.Name = "cb_Invert4"
        Me.cb_Invert4.Size = New System.Drawing.Size(62, 21)
        Me.cb_Invert4.TabIndex = 3
        Me.cb_Invert4.Text = "Invert"
        Me.cb_Invert4.UseVisualStyleBackColor = True
        '
        'cb_Invert3
        '
        Me.cb_Invert3.AutoSize = True
        Me.cb_Invert3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_Invert3.Location = New System.Drawing.Point(212, 106)
        Me.cb_Invert3.Name = "cb_Invert3"
        Me.cb_Invert3.Size = New System.Drawing.Size(62, 21)
        Me.cb_Invert3.TabIndex = 2
        Me.cb_Invert3.Text = "Invert"
        Me.cb_Invert3.UseVisualStyleBackColor = True
        '
        'cb_Invert2
        '
        Me.cb_Invert2.AutoSize = True
        Me.cb_Invert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_Invert2.Location = New System.Drawing.Point(212, 83)
        Me.cb_Invert2.Name = "cb_Invert2"
        Me.cb_Invert2.Size = New System.Drawing.Size(62, 21)
        Me.cb_Invert2.TabIndex = 1
        Me.cb_Invert2.Text = "Invert"
        Me.cb_Invert2.UseVisualStyleBackColor = True
        '
        'cb_Invert1
        '
        Me.cb_Invert1.AutoSize = True
        Me.cb_Invert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_Invert1.Location = New System.Drawing.Point(212, 61)
        Me.cb_Invert1.Name = "cb_Invert1"
        Me.cb_Invert1.Size = New System.Drawing.Size(62, 21)
        Me.cb_Invert1.TabIndex = 0
        Me.cb_Invert1.Text = "Invert"
        Me.cb_Invert1.UseVisualStyleBackColor = True
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'lEnable
        '
        Me.lEnable.AutoSize = True
        Me.lEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lEnable.Location = New System.Drawing.Point(20, 7)
        Me.lEnable.Name = "lEnable"
        Me.lEnable.Size = New System.Drawing.Size(52, 17)
        Me.lEnable.TabIndex = 16
        Me.lEnable.Text = "Enable"
        '
        'lBridge
        '
        Me.lBridge.AutoSize = True
        Me.lBridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBridge.Location = New System.Drawing.Point(158, 7)
        Me.lBridge.Name = "lBridge"
        Me.lBridge.Size = New System.Drawing.Size(49, 17)
        Me.lBridge.TabIndex = 17
        Me.lBridge.Text = "Bridge"
        '
        'cbbi
        '
        Me.cbbi.AutoSize = True
        Me.cbbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbi.Location = New System.Drawing.Point(213, 7)
        Me.cbbi.Name = "cbbi"
        Me.cbbi.Size = New System.Drawing.Size(62, 21)
        Me.cbbi.TabIndex = 18
        Me.cbbi.Text = "Invert"
        Me.cbbi.UseVisualStyleBackColor = True
        '
        'cbendis
        '
        Me.cbendis.AutoSize = True
        Me.cbendis.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbendis.Location = New System.Drawing.Point(74, 6)
        Me.cbendis.Name = "cbendis"
        Me.cbendis.Size = New System.Drawing.Size(74, 21)
        Me.cbendis.TabIndex = 19
        Me.cbendis.Text = "Disable"
        Me.cbendis.UseVisualStyleBackColor = True
        '
        'AirWay2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 217)
        Me.Controls.Add(Me.tc)
        Me.KeyPreview = True
        Me.Name = "AirWay2"
        Me.Text = "AirWay2"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.outputs.ResumeLayout(False)
        Me.outputs.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents b_Bound As System.Windows.Forms.Button
    Friend WithEvents tbBound As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tb_id As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents outputs As System.Windows.Forms.TabPage
    Friend WithEvents lOutput2 As System.Windows.Forms.Label
    Friend WithEvents lOutput3 As System.Windows.Forms.Label
    Friend WithEvents lOutput4 As System.Windows.Forms.Label
    Friend WithEvents lOutput1 As System.Windows.Forms.Label
    Friend WithEvents cb_Invert4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert3 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert1 As System.Windows.Forms.CheckBox
    Friend WithEvents tbBTStatus2 As System.Windows.Forms.TextBox
    Friend WithEvents tbBTStaus1 As System.Windows.Forms.TextBox
    Friend WithEvents bBound2 As System.Windows.Forms.Button
    Friend WithEvents tbBound2 As System.Windows.Forms.TextBox
    Friend WithEvents lBound2 As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents lInput4 As System.Windows.Forms.Label
    Friend WithEvents lInput3 As System.Windows.Forms.Label
    Friend WithEvents lInput2 As System.Windows.Forms.Label
    Friend WithEvents lInput1 As System.Windows.Forms.Label
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents cbendis As System.Windows.Forms.CheckBox
    Friend WithEvents cbbi As System.Windows.Forms.CheckBox
    Friend WithEvents lBridge As System.Windows.Forms.Label
    Friend WithEvents lEnable As System.Windows.Forms.Label
End Class
