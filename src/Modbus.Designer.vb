<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Modbus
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbNSReg = New System.Windows.Forms.TextBox
        Me.tbNSRun = New System.Windows.Forms.TextBox
        Me.tbNSDir = New System.Windows.Forms.TextBox
        Me.cbNSRev = New System.Windows.Forms.CheckBox
        Me.cbEWRev = New System.Windows.Forms.CheckBox
        Me.tbEWDir = New System.Windows.Forms.TextBox
        Me.tbEWRun = New System.Windows.Forms.TextBox
        Me.tbEWReg = New System.Windows.Forms.TextBox
        Me.cbMainUDRev = New System.Windows.Forms.CheckBox
        Me.tbMainUDDir = New System.Windows.Forms.TextBox
        Me.tbMainUDRun = New System.Windows.Forms.TextBox
        Me.tbMainUDReg = New System.Windows.Forms.TextBox
        Me.cbAuxUDRev = New System.Windows.Forms.CheckBox
        Me.tbAuxUDDir = New System.Windows.Forms.TextBox
        Me.tbAuxUDRun = New System.Windows.Forms.TextBox
        Me.tbAuxUDReg = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbAuxUDSlaveId = New System.Windows.Forms.TextBox
        Me.tbMainUDSlaveID = New System.Windows.Forms.TextBox
        Me.tbEWSlaveID = New System.Windows.Forms.TextBox
        Me.tbNSSlaveID = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.bclose = New System.Windows.Forms.Button
        Me.cbBaud = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Function"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(166, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Register"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(234, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Run Bit"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(296, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Dir bit"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(352, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Reverse Dir"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(12, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 20)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "North/South"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(12, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 20)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "East/West"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(12, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 20)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Main Up/Dn"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label9.Location = New System.Drawing.Point(12, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 20)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Aux Up/Dn"
        '
        'tbNSReg
        '
        Me.tbNSReg.Location = New System.Drawing.Point(166, 26)
        Me.tbNSReg.Name = "tbNSReg"
        Me.tbNSReg.Size = New System.Drawing.Size(51, 20)
        Me.tbNSReg.TabIndex = 45
        '
        'tbNSRun
        '
        Me.tbNSRun.Location = New System.Drawing.Point(239, 26)
        Me.tbNSRun.Name = "tbNSRun"
        Me.tbNSRun.Size = New System.Drawing.Size(29, 20)
        Me.tbNSRun.TabIndex = 46
        '
        'tbNSDir
        '
        Me.tbNSDir.Location = New System.Drawing.Point(299, 26)
        Me.tbNSDir.Name = "tbNSDir"
        Me.tbNSDir.Size = New System.Drawing.Size(29, 20)
        Me.tbNSDir.TabIndex = 47
        '
        'cbNSRev
        '
        Me.cbNSRev.AutoSize = True
        Me.cbNSRev.Location = New System.Drawing.Point(355, 29)
        Me.cbNSRev.Name = "cbNSRev"
        Me.cbNSRev.Size = New System.Drawing.Size(15, 14)
        Me.cbNSRev.TabIndex = 48
        Me.cbNSRev.UseVisualStyleBackColor = True
        '
        'cbEWRev
        '
        Me.cbEWRev.AutoSize = True
        Me.cbEWRev.Location = New System.Drawing.Point(355, 52)
        Me.cbEWRev.Name = "cbEWRev"
        Me.cbEWRev.Size = New System.Drawing.Size(15, 14)
        Me.cbEWRev.TabIndex = 52
        Me.cbEWRev.UseVisualStyleBackColor = True
        '
        'tbEWDir
        '
        Me.tbEWDir.Location = New System.Drawing.Point(299, 49)
        Me.tbEWDir.Name = "tbEWDir"
        Me.tbEWDir.Size = New System.Drawing.Size(29, 20)
        Me.tbEWDir.TabIndex = 51
        '
        'tbEWRun
        '
        Me.tbEWRun.Location = New System.Drawing.Point(239, 49)
        Me.tbEWRun.Name = "tbEWRun"
        Me.tbEWRun.Size = New System.Drawing.Size(29, 20)
        Me.tbEWRun.TabIndex = 50
        '
        'tbEWReg
        '
        Me.tbEWReg.Location = New System.Drawing.Point(166, 49)
        Me.tbEWReg.Name = "tbEWReg"
        Me.tbEWReg.Size = New System.Drawing.Size(51, 20)
        Me.tbEWReg.TabIndex = 49
        '
        'cbMainUDRev
        '
        Me.cbMainUDRev.AutoSize = True
        Me.cbMainUDRev.Location = New System.Drawing.Point(355, 75)
        Me.cbMainUDRev.Name = "cbMainUDRev"
        Me.cbMainUDRev.Size = New System.Drawing.Size(15, 14)
        Me.cbMainUDRev.TabIndex = 56
        Me.cbMainUDRev.UseVisualStyleBackColor = True
        '
        'tbMainUDDir
        '
        Me.tbMainUDDir.Location = New System.Drawing.Point(299, 72)
        Me.tbMainUDDir.Name = "tbMainUDDir"
        Me.tbMainUDDir.Size = New System.Drawing.Size(29, 20)
        Me.tbMainUDDir.TabIndex = 55
        '
        'tbMainUDRun
        '
        Me.tbMainUDRun.Location = New System.Drawing.Point(239, 72)
        Me.tbMainUDRun.Name = "tbMainUDRun"
        Me.tbMainUDRun.Size = New System.Drawing.Size(29, 20)
        Me.tbMainUDRun.TabIndex = 54
        '
        'tbMainUDReg
        '
        Me.tbMainUDReg.Location = New System.Drawing.Point(166, 72)
        Me.tbMainUDReg.Name = "tbMainUDReg"
        Me.tbMainUDReg.Size = New System.Drawing.Size(51, 20)
        Me.tbMainUDReg.TabIndex = 53
        '
        'cbAuxUDRev
        '
        Me.cbAuxUDRev.AutoSize = True
        Me.cbAuxUDRev.Location = New System.Drawing.Point(355, 98)
        Me.cbAuxUDRev.Name = "cbAuxUDRev"
        Me.cbAuxUDRev.Size = New System.Drawing.Size(15, 14)
        Me.cbAuxUDRev.TabIndex = 60
        Me.cbAuxUDRev.UseVisualStyleBackColor = True
        '
        'tbAuxUDDir
        '
        Me.tbAuxUDDir.Location = New System.Drawing.Point(299, 95)
        Me.tbAuxUDDir.Name = "tbAuxUDDir"
        Me.tbAuxUDDir.Size = New System.Drawing.Size(29, 20)
        Me.tbAuxUDDir.TabIndex = 59
        '
        'tbAuxUDRun
        '
        Me.tbAuxUDRun.Location = New System.Drawing.Point(239, 95)
        Me.tbAuxUDRun.Name = "tbAuxUDRun"
        Me.tbAuxUDRun.Size = New System.Drawing.Size(29, 20)
        Me.tbAuxUDRun.TabIndex = 58
        '
        'tbAuxUDReg
        '
        Me.tbAuxUDReg.Location = New System.Drawing.Point(166, 95)
        Me.tbAuxUDReg.Name = "tbAuxUDReg"
        Me.tbAuxUDReg.Size = New System.Drawing.Size(51, 20)
        Me.tbAuxUDReg.TabIndex = 57
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(12, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(173, 46)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "Nb, registers are protocol based (ie they start from zero), this 40001 business i" & _
            "s just stupid."
        '
        'tbAuxUDSlaveId
        '
        Me.tbAuxUDSlaveId.Location = New System.Drawing.Point(97, 95)
        Me.tbAuxUDSlaveId.Name = "tbAuxUDSlaveId"
        Me.tbAuxUDSlaveId.Size = New System.Drawing.Size(51, 20)
        Me.tbAuxUDSlaveId.TabIndex = 66
        '
        'tbMainUDSlaveID
        '
        Me.tbMainUDSlaveID.Location = New System.Drawing.Point(97, 72)
        Me.tbMainUDSlaveID.Name = "tbMainUDSlaveID"
        Me.tbMainUDSlaveID.Size = New System.Drawing.Size(51, 20)
        Me.tbMainUDSlaveID.TabIndex = 65
        '
        'tbEWSlaveID
        '
        Me.tbEWSlaveID.Location = New System.Drawing.Point(97, 49)
        Me.tbEWSlaveID.Name = "tbEWSlaveID"
        Me.tbEWSlaveID.Size = New System.Drawing.Size(51, 20)
        Me.tbEWSlaveID.TabIndex = 64
        '
        'tbNSSlaveID
        '
        Me.tbNSSlaveID.Location = New System.Drawing.Point(97, 26)
        Me.tbNSSlaveID.Name = "tbNSSlaveID"
        Me.tbNSSlaveID.Size = New System.Drawing.Size(51, 20)
        Me.tbNSSlaveID.TabIndex = 63
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(97, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 20)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Slave ID"
        '
        'bclose
        '
        Me.bclose.Location = New System.Drawing.Point(362, 139)
        Me.bclose.Name = "bclose"
        Me.bclose.Size = New System.Drawing.Size(69, 25)
        Me.bclose.TabIndex = 67
        Me.bclose.Text = "Close"
        Me.bclose.UseVisualStyleBackColor = True
        '
        'cbBaud
        '
        Me.cbBaud.FormattingEnabled = True
        Me.cbBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cbBaud.Location = New System.Drawing.Point(272, 139)
        Me.cbBaud.Name = "cbBaud"
        Me.cbBaud.Size = New System.Drawing.Size(74, 21)
        Me.cbBaud.TabIndex = 68
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(191, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 20)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Baud Rate"
        '
        'Modbus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 170)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cbBaud)
        Me.Controls.Add(Me.bclose)
        Me.Controls.Add(Me.tbAuxUDSlaveId)
        Me.Controls.Add(Me.tbMainUDSlaveID)
        Me.Controls.Add(Me.tbEWSlaveID)
        Me.Controls.Add(Me.tbNSSlaveID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cbAuxUDRev)
        Me.Controls.Add(Me.tbAuxUDDir)
        Me.Controls.Add(Me.tbAuxUDRun)
        Me.Controls.Add(Me.tbAuxUDReg)
        Me.Controls.Add(Me.cbMainUDRev)
        Me.Controls.Add(Me.tbMainUDDir)
        Me.Controls.Add(Me.tbMainUDRun)
        Me.Controls.Add(Me.tbMainUDReg)
        Me.Controls.Add(Me.cbEWRev)
        Me.Controls.Add(Me.tbEWDir)
        Me.Controls.Add(Me.tbEWRun)
        Me.Controls.Add(Me.tbEWReg)
        Me.Controls.Add(Me.cbNSRev)
        Me.Controls.Add(Me.tbNSDir)
        Me.Controls.Add(Me.tbNSRun)
        Me.Controls.Add(Me.tbNSReg)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Modbus"
        Me.Text = "Modbus"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbNSReg As System.Windows.Forms.TextBox
    Friend WithEvents tbNSRun As System.Windows.Forms.TextBox
    Friend WithEvents tbNSDir As System.Windows.Forms.TextBox
    Friend WithEvents cbNSRev As System.Windows.Forms.CheckBox
    Friend WithEvents cbEWRev As System.Windows.Forms.CheckBox
    Friend WithEvents tbEWDir As System.Windows.Forms.TextBox
    Friend WithEvents tbEWRun As System.Windows.Forms.TextBox
    Friend WithEvents tbEWReg As System.Windows.Forms.TextBox
    Friend WithEvents cbMainUDRev As System.Windows.Forms.CheckBox
    Friend WithEvents tbMainUDDir As System.Windows.Forms.TextBox
    Friend WithEvents tbMainUDRun As System.Windows.Forms.TextBox
    Friend WithEvents tbMainUDReg As System.Windows.Forms.TextBox
    Friend WithEvents cbAuxUDRev As System.Windows.Forms.CheckBox
    Friend WithEvents tbAuxUDDir As System.Windows.Forms.TextBox
    Friend WithEvents tbAuxUDRun As System.Windows.Forms.TextBox
    Friend WithEvents tbAuxUDReg As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbAuxUDSlaveId As System.Windows.Forms.TextBox
    Friend WithEvents tbMainUDSlaveID As System.Windows.Forms.TextBox
    Friend WithEvents tbEWSlaveID As System.Windows.Forms.TextBox
    Friend WithEvents tbNSSlaveID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents bclose As System.Windows.Forms.Button
    Friend WithEvents cbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
