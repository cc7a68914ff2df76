<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wapgw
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
        Me.tbSSID = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbPass = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbSN = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbStatus = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb_FW = New System.Windows.Forms.TextBox
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tbSSID
        '
        Me.tbSSID.BackColor = System.Drawing.Color.White
        Me.tbSSID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbSSID.Location = New System.Drawing.Point(66, 98)
        Me.tbSSID.Name = "tbSSID"
        Me.tbSSID.Size = New System.Drawing.Size(206, 27)
        Me.tbSSID.TabIndex = 87
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 20)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "SSID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbPass
        '
        Me.tbPass.BackColor = System.Drawing.Color.White
        Me.tbPass.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbPass.Location = New System.Drawing.Point(66, 131)
        Me.tbPass.Name = "tbPass"
        Me.tbPass.Size = New System.Drawing.Size(536, 27)
        Me.tbPass.TabIndex = 89
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(12, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 20)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "PASS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSN
        '
        Me.tbSN.BackColor = System.Drawing.Color.White
        Me.tbSN.Enabled = False
        Me.tbSN.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbSN.Location = New System.Drawing.Point(66, 18)
        Me.tbSN.Name = "tbSN"
        Me.tbSN.Size = New System.Drawing.Size(206, 27)
        Me.tbSN.TabIndex = 91
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(12, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 20)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "S/N"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 20)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "WiFi Settings"
        '
        'tbStatus
        '
        Me.tbStatus.BackColor = System.Drawing.Color.White
        Me.tbStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbStatus.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbStatus.ForeColor = System.Drawing.Color.Gray
        Me.tbStatus.Location = New System.Drawing.Point(66, 164)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.Size = New System.Drawing.Size(206, 20)
        Me.tbStatus.TabIndex = 94
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(62, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 20)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "fw Ver"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(121, 233)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 95
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'wapgw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(626, 261)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.tbStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbSN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbPass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbSSID)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "wapgw"
        Me.Text = "Sentinel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbSSID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbPass As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbSN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
End Class
