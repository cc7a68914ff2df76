<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AirWay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AirWay))
        Me.tc = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.lConnected = New System.Windows.Forms.Label()
        Me.b_Bound = New System.Windows.Forms.Button()
        Me.tbBound = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tb_id = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.inputs = New System.Windows.Forms.TabPage()
        Me.lInput4 = New System.Windows.Forms.Label()
        Me.lInput3 = New System.Windows.Forms.Label()
        Me.lInput2 = New System.Windows.Forms.Label()
        Me.lInput1 = New System.Windows.Forms.Label()
        Me.COMBOX_Input2 = New System.Windows.Forms.ComboBox()
        Me.COMBOX_Input3 = New System.Windows.Forms.ComboBox()
        Me.COMBOX_Input4 = New System.Windows.Forms.ComboBox()
        Me.COMBOX_Input1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.outputs = New System.Windows.Forms.TabPage()
        Me.lOutput2 = New System.Windows.Forms.Label()
        Me.lOutput3 = New System.Windows.Forms.Label()
        Me.lOutput4 = New System.Windows.Forms.Label()
        Me.lOutput1 = New System.Windows.Forms.Label()
        Me.cb_Invert4 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert3 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert2 = New System.Windows.Forms.CheckBox()
        Me.cb_Invert1 = New System.Windows.Forms.CheckBox()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tc.SuspendLayout()
        Me.General.SuspendLayout()
        Me.inputs.SuspendLayout()
        Me.outputs.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.General)
        Me.tc.Controls.Add(Me.inputs)
        Me.tc.Controls.Add(Me.outputs)
        Me.tc.Location = New System.Drawing.Point(0, 3)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(283, 160)
        Me.tc.TabIndex = 30
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.Control
        Me.General.Controls.Add(Me.lConnected)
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
        Me.General.Size = New System.Drawing.Size(275, 134)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'lConnected
        '
        Me.lConnected.AutoSize = True
        Me.lConnected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lConnected.Location = New System.Drawing.Point(3, 110)
        Me.lConnected.Name = "lConnected"
        Me.lConnected.Size = New System.Drawing.Size(86, 16)
        Me.lConnected.TabIndex = 31
        Me.lConnected.Text = "Connected "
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
        Me.Label5.Location = New System.Drawing.Point(156, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "F/W"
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
        Me.tb_fw_ver.Location = New System.Drawing.Point(198, 93)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(68, 30)
        Me.tb_fw_ver.TabIndex = 26
        '
        'inputs
        '
        Me.inputs.BackColor = System.Drawing.SystemColors.Control
        Me.inputs.Controls.Add(Me.lInput4)
        Me.inputs.Controls.Add(Me.lInput3)
        Me.inputs.Controls.Add(Me.lInput2)
        Me.inputs.Controls.Add(Me.lInput1)
        Me.inputs.Controls.Add(Me.COMBOX_Input2)
        Me.inputs.Controls.Add(Me.COMBOX_Input3)
        Me.inputs.Controls.Add(Me.COMBOX_Input4)
        Me.inputs.Controls.Add(Me.COMBOX_Input1)
        Me.inputs.Controls.Add(Me.Label3)
        Me.inputs.Controls.Add(Me.Label8)
        Me.inputs.Controls.Add(Me.Label2)
        Me.inputs.Controls.Add(Me.Label6)
        Me.inputs.Location = New System.Drawing.Point(4, 22)
        Me.inputs.Name = "inputs"
        Me.inputs.Size = New System.Drawing.Size(275, 134)
        Me.inputs.TabIndex = 2
        Me.inputs.Text = "Inputs"
        '
        'lInput4
        '
        Me.lInput4.AutoSize = True
        Me.lInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput4.Location = New System.Drawing.Point(24, 98)
        Me.lInput4.Name = "lInput4"
        Me.lInput4.Size = New System.Drawing.Size(51, 17)
        Me.lInput4.TabIndex = 85
        Me.lInput4.Text = "Input 4"
        '
        'lInput3
        '
        Me.lInput3.AutoSize = True
        Me.lInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput3.Location = New System.Drawing.Point(24, 70)
        Me.lInput3.Name = "lInput3"
        Me.lInput3.Size = New System.Drawing.Size(51, 17)
        Me.lInput3.TabIndex = 84
        Me.lInput3.Text = "Input 3"
        '
        'lInput2
        '
        Me.lInput2.AutoSize = True
        Me.lInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput2.Location = New System.Drawing.Point(24, 42)
        Me.lInput2.Name = "lInput2"
        Me.lInput2.Size = New System.Drawing.Size(51, 17)
        Me.lInput2.TabIndex = 83
        Me.lInput2.Text = "Input 2"
        '
        'lInput1
        '
        Me.lInput1.AutoSize = True
        Me.lInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInput1.Location = New System.Drawing.Point(24, 14)
        Me.lInput1.Name = "lInput1"
        Me.lInput1.Size = New System.Drawing.Size(51, 17)
        Me.lInput1.TabIndex = 82
        Me.lInput1.Text = "Input 1"
        '
        'COMBOX_Input2
        '
        Me.COMBOX_Input2.FormattingEnabled = True
        Me.COMBOX_Input2.Location = New System.Drawing.Point(124, 40)
        Me.COMBOX_Input2.Name = "COMBOX_Input2"
        Me.COMBOX_Input2.Size = New System.Drawing.Size(121, 21)
        Me.COMBOX_Input2.TabIndex = 77
        '
        'COMBOX_Input3
        '
        Me.COMBOX_Input3.FormattingEnabled = True
        Me.COMBOX_Input3.Location = New System.Drawing.Point(124, 70)
        Me.COMBOX_Input3.Name = "COMBOX_Input3"
        Me.COMBOX_Input3.Size = New System.Drawing.Size(121, 21)
        Me.COMBOX_Input3.TabIndex = 76
        '
        'COMBOX_Input4
        '
        Me.COMBOX_Input4.FormattingEnabled = True
        Me.COMBOX_Input4.Location = New System.Drawing.Point(124, 97)
        Me.COMBOX_Input4.Name = "COMBOX_Input4"
        Me.COMBOX_Input4.Size = New System.Drawing.Size(121, 21)
        Me.COMBOX_Input4.TabIndex = 75
        '
        'COMBOX_Input1
        '
        Me.COMBOX_Input1.FormattingEnabled = True
        Me.COMBOX_Input1.Location = New System.Drawing.Point(124, 13)
        Me.COMBOX_Input1.Name = "COMBOX_Input1"
        Me.COMBOX_Input1.Size = New System.Drawing.Size(121, 21)
        Me.COMBOX_Input1.TabIndex = 74
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Sends"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(69, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 20)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Sends"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 20)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Sends"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(69, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Sends"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'outputs
        '
        Me.outputs.BackColor = System.Drawing.SystemColors.Control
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
        Me.outputs.Size = New System.Drawing.Size(275, 134)
        Me.outputs.TabIndex = 3
        Me.outputs.Text = "Outputs"
        '
        'lOutput2
        '
        Me.lOutput2.AutoSize = True
        Me.lOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput2.Location = New System.Drawing.Point(39, 40)
        Me.lOutput2.Name = "lOutput2"
        Me.lOutput2.Size = New System.Drawing.Size(63, 17)
        Me.lOutput2.TabIndex = 11
        Me.lOutput2.Text = "Output 2"
        '
        'lOutput3
        '
        Me.lOutput3.AutoSize = True
        Me.lOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput3.Location = New System.Drawing.Point(39, 63)
        Me.lOutput3.Name = "lOutput3"
        Me.lOutput3.Size = New System.Drawing.Size(63, 17)
        Me.lOutput3.TabIndex = 10
        Me.lOutput3.Text = "Output 3"
        '
        'lOutput4
        '
        Me.lOutput4.AutoSize = True
        Me.lOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput4.Location = New System.Drawing.Point(39, 86)
        Me.lOutput4.Name = "lOutput4"
        Me.lOutput4.Size = New System.Drawing.Size(63, 17)
        Me.lOutput4.TabIndex = 9
        Me.lOutput4.Text = "Output 4"
        '
        'lOutput1
        '
        Me.lOutput1.AutoSize = True
        Me.lOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOutput1.Location = New System.Drawing.Point(39, 18)
        Me.lOutput1.Name = "lOutput1"
        Me.lOutput1.Size = New System.Drawing.Size(63, 17)
        Me.lOutput1.TabIndex = 8
        Me.lOutput1.Text = "Output 1"
        '
        'cb_Invert4
        '
        Me.cb_Invert4.AutoSize = True
        Me.cb_Invert4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_Invert4.Location = New System.Drawing.Point(111, 85)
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
        Me.cb_Invert3.Location = New System.Drawing.Point(111, 62)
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
        Me.cb_Invert2.Location = New System.Drawing.Point(111, 39)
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
        Me.cb_Invert1.Location = New System.Drawing.Point(111, 17)
        Me.cb_Invert1.Name = "cb_Invert1"
        Me.cb_Invert1.Size = New System.Drawing.Size(62, 21)
        Me.cb_Invert1.TabIndex = 0
        Me.cb_Invert1.Text = "Invert"
        Me.cb_Invert1.UseVisualStyleBackColor = True
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 1000
        '
        'AirWay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(281, 160)
        Me.Controls.Add(Me.tc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "AirWay"
        Me.Text = "AirWay"
        Me.tc.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        Me.inputs.ResumeLayout(False)
        Me.inputs.PerformLayout()
        Me.outputs.ResumeLayout(False)
        Me.outputs.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents tb_id As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents inputs As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents COMBOX_Input1 As System.Windows.Forms.ComboBox
    Friend WithEvents COMBOX_Input2 As System.Windows.Forms.ComboBox
    Friend WithEvents COMBOX_Input3 As System.Windows.Forms.ComboBox
    Friend WithEvents COMBOX_Input4 As System.Windows.Forms.ComboBox
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents outputs As System.Windows.Forms.TabPage
    Friend WithEvents cb_Invert4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert3 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Invert1 As System.Windows.Forms.CheckBox
    Friend WithEvents lOutput2 As System.Windows.Forms.Label
    Friend WithEvents lOutput3 As System.Windows.Forms.Label
    Friend WithEvents lOutput4 As System.Windows.Forms.Label
    Friend WithEvents lOutput1 As System.Windows.Forms.Label
    Friend WithEvents tbBound As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lInput4 As System.Windows.Forms.Label
    Friend WithEvents lInput3 As System.Windows.Forms.Label
    Friend WithEvents lInput2 As System.Windows.Forms.Label
    Friend WithEvents lInput1 As System.Windows.Forms.Label
    Friend WithEvents b_Bound As System.Windows.Forms.Button
    Friend WithEvents lConnected As System.Windows.Forms.Label
End Class
