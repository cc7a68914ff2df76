<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class firmware
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(firmware))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.bUpdate = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.warn1 = New System.Windows.Forms.Label
        Me.warn2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.logger_fw_ver = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.file_fw_ver = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.filename = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'bUpdate
        '
        Me.bUpdate.Location = New System.Drawing.Point(17, 134)
        Me.bUpdate.Name = "bUpdate"
        Me.bUpdate.Size = New System.Drawing.Size(72, 20)
        Me.bUpdate.TabIndex = 0
        Me.bUpdate.Text = "Update"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(144, 134)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(72, 20)
        Me.bCancel.TabIndex = 1
        Me.bCancel.Text = "Not now"
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(17, 225)
        Me.pb.Maximum = 125
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(199, 20)
        Me.pb.TabIndex = 15
        '
        'warn1
        '
        Me.warn1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.warn1.ForeColor = System.Drawing.Color.Red
        Me.warn1.Location = New System.Drawing.Point(17, 157)
        Me.warn1.Name = "warn1"
        Me.warn1.Size = New System.Drawing.Size(199, 36)
        Me.warn1.TabIndex = 14
        Me.warn1.Text = "Firmware update in progress."
        Me.warn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'warn2
        '
        Me.warn2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.warn2.ForeColor = System.Drawing.Color.Red
        Me.warn2.Location = New System.Drawing.Point(17, 193)
        Me.warn2.Name = "warn2"
        Me.warn2.Size = New System.Drawing.Size(199, 20)
        Me.warn2.TabIndex = 13
        Me.warn2.Text = "!!DO NOT DISCONNECT!!"
        Me.warn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'logger_fw_ver
        '
        Me.logger_fw_ver.Location = New System.Drawing.Point(167, 76)
        Me.logger_fw_ver.Name = "logger_fw_ver"
        Me.logger_fw_ver.Size = New System.Drawing.Size(49, 20)
        Me.logger_fw_ver.TabIndex = 3
        Me.logger_fw_ver.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Current firmware version"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "New firmware version"
        '
        'file_fw_ver
        '
        Me.file_fw_ver.Location = New System.Drawing.Point(167, 103)
        Me.file_fw_ver.Name = "file_fw_ver"
        Me.file_fw_ver.Size = New System.Drawing.Size(49, 20)
        Me.file_fw_ver.TabIndex = 6
        Me.file_fw_ver.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(17, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 69)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "An update for this devices software is available. Would you like to upgrade this" & _
            " device now?"
        '
        'filename
        '
        Me.filename.Location = New System.Drawing.Point(17, 198)
        Me.filename.Name = "filename"
        Me.filename.Size = New System.Drawing.Size(198, 20)
        Me.filename.TabIndex = 9
        Me.filename.Visible = False
        '
        'firmware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.filename)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.file_fw_ver)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.logger_fw_ver)
        Me.Controls.Add(Me.warn2)
        Me.Controls.Add(Me.warn1)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bUpdate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "firmware"
        Me.Text = "Update Firmware"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bUpdate As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents warn1 As System.Windows.Forms.Label
    Friend WithEvents warn2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents logger_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents file_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents filename As System.Windows.Forms.TextBox
End Class
