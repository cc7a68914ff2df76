Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WiCell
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WiCell))
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tlload = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb_FW = New System.Windows.Forms.TextBox
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.b_Cal = New System.Windows.Forms.PictureBox
        Me.b_zero = New System.Windows.Forms.PictureBox
        Me.tbLink2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pbar1 = New System.Windows.Forms.ProgressBar
        Me.tbCals = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbBattery = New System.Windows.Forms.ProgressBar
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'tlload
        '
        Me.tlload.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlload.Location = New System.Drawing.Point(16, 120)
        Me.tlload.Name = "tlload"
        Me.tlload.Size = New System.Drawing.Size(375, 85)
        Me.tlload.TabIndex = 164
        Me.tlload.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(293, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "fw Ver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(353, 220)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 162
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(16, 32)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(206, 27)
        Me.tb_Equipment_ID.TabIndex = 160
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Hoist ID"
        '
        'b_Cal
        '
        Me.b_Cal.Image = CType(resources.GetObject("b_Cal.Image"), System.Drawing.Image)
        Me.b_Cal.Location = New System.Drawing.Point(144, 211)
        Me.b_Cal.Name = "b_Cal"
        Me.b_Cal.Size = New System.Drawing.Size(123, 43)
        Me.b_Cal.TabIndex = 166
        Me.b_Cal.TabStop = False
        '
        'b_zero
        '
        Me.b_zero.Image = CType(resources.GetObject("b_zero.Image"), System.Drawing.Image)
        Me.b_zero.Location = New System.Drawing.Point(16, 211)
        Me.b_zero.Name = "b_zero"
        Me.b_zero.Size = New System.Drawing.Size(122, 39)
        Me.b_zero.TabIndex = 165
        Me.b_zero.TabStop = False
        '
        'tbLink2
        '
        Me.tbLink2.BackColor = System.Drawing.Color.White
        Me.tbLink2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tbLink2.Location = New System.Drawing.Point(16, 87)
        Me.tbLink2.Name = "tbLink2"
        Me.tbLink2.Size = New System.Drawing.Size(206, 27)
        Me.tbLink2.TabIndex = 167
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 20)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "Link-2"
        '
        'pbar1
        '
        Me.pbar1.Location = New System.Drawing.Point(16, 254)
        Me.pbar1.Name = "pbar1"
        Me.pbar1.Size = New System.Drawing.Size(386, 18)
        Me.pbar1.TabIndex = 169
        Me.pbar1.Visible = False
        '
        'tbCals
        '
        Me.tbCals.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCals.ForeColor = System.Drawing.Color.DimGray
        Me.tbCals.Location = New System.Drawing.Point(416, 28)
        Me.tbCals.Multiline = True
        Me.tbCals.Name = "tbCals"
        Me.tbCals.Size = New System.Drawing.Size(150, 214)
        Me.tbCals.TabIndex = 170
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(433, 249)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 171
        Me.Button1.Text = "Clear Cal"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(242, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 20)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Battery"
        '
        'tbBattery
        '
        Me.tbBattery.Location = New System.Drawing.Point(314, 15)
        Me.tbBattery.Name = "tbBattery"
        Me.tbBattery.Size = New System.Drawing.Size(79, 10)
        Me.tbBattery.TabIndex = 173
        '
        'WiCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 271)
        Me.Controls.Add(Me.tbBattery)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tbCals)
        Me.Controls.Add(Me.pbar1)
        Me.Controls.Add(Me.tbLink2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.b_Cal)
        Me.Controls.Add(Me.tlload)
        Me.Controls.Add(Me.b_zero)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.KeyPreview = True
        Me.Name = "WiCell"
        Me.Text = "WiCell"
        CType(Me.b_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b_zero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents b_Cal As System.Windows.Forms.PictureBox
    Friend WithEvents tlload As System.Windows.Forms.TextBox
    Friend WithEvents b_zero As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbLink2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents tbCals As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbBattery As System.Windows.Forms.ProgressBar
End Class
