<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Door2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Door2))
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.tbFrom = New System.Windows.Forms.TextBox()
        Me.tbTo = New System.Windows.Forms.TextBox()
        Me.bFromMinus = New System.Windows.Forms.Button()
        Me.bToMinus = New System.Windows.Forms.Button()
        Me.bFromPlus = New System.Windows.Forms.Button()
        Me.bToPlus = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(16, 31)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(206, 27)
        Me.tb_Equipment_ID.TabIndex = 154
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 20)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = "Door ID"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(18, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 20)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Open From"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(30, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 20)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Open To"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 500
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(122, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 160
        Me.Label2.Text = "fw Ver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_FW.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_FW.ForeColor = System.Drawing.Color.Gray
        Me.tb_FW.Location = New System.Drawing.Point(184, 140)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 159
        '
        'tbFrom
        '
        Me.tbFrom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbFrom.Enabled = False
        Me.tbFrom.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFrom.ForeColor = System.Drawing.Color.Gray
        Me.tbFrom.Location = New System.Drawing.Point(145, 62)
        Me.tbFrom.Name = "tbFrom"
        Me.tbFrom.Size = New System.Drawing.Size(50, 20)
        Me.tbFrom.TabIndex = 161
        '
        'tbTo
        '
        Me.tbTo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbTo.Enabled = False
        Me.tbTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTo.ForeColor = System.Drawing.Color.Gray
        Me.tbTo.Location = New System.Drawing.Point(145, 90)
        Me.tbTo.Name = "tbTo"
        Me.tbTo.Size = New System.Drawing.Size(47, 20)
        Me.tbTo.TabIndex = 162
        '
        'bFromMinus
        '
        Me.bFromMinus.Location = New System.Drawing.Point(112, 64)
        Me.bFromMinus.Name = "bFromMinus"
        Me.bFromMinus.Size = New System.Drawing.Size(24, 19)
        Me.bFromMinus.TabIndex = 163
        Me.bFromMinus.Text = "<"
        Me.bFromMinus.UseVisualStyleBackColor = True
        '
        'bToMinus
        '
        Me.bToMinus.Location = New System.Drawing.Point(112, 92)
        Me.bToMinus.Name = "bToMinus"
        Me.bToMinus.Size = New System.Drawing.Size(24, 19)
        Me.bToMinus.TabIndex = 164
        Me.bToMinus.Text = "<"
        Me.bToMinus.UseVisualStyleBackColor = True
        '
        'bFromPlus
        '
        Me.bFromPlus.Location = New System.Drawing.Point(198, 64)
        Me.bFromPlus.Name = "bFromPlus"
        Me.bFromPlus.Size = New System.Drawing.Size(24, 20)
        Me.bFromPlus.TabIndex = 165
        Me.bFromPlus.Text = ">"
        Me.bFromPlus.UseVisualStyleBackColor = True
        '
        'bToPlus
        '
        Me.bToPlus.Location = New System.Drawing.Point(198, 92)
        Me.bToPlus.Name = "bToPlus"
        Me.bToPlus.Size = New System.Drawing.Size(24, 19)
        Me.bToPlus.TabIndex = 166
        Me.bToPlus.Text = ">"
        Me.bToPlus.UseVisualStyleBackColor = True
        '
        'Door2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(282, 172)
        Me.Controls.Add(Me.bToPlus)
        Me.Controls.Add(Me.bFromPlus)
        Me.Controls.Add(Me.bToMinus)
        Me.Controls.Add(Me.bFromMinus)
        Me.Controls.Add(Me.tbTo)
        Me.Controls.Add(Me.tbFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Door2"
        Me.Text = "Door2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents tbFrom As System.Windows.Forms.TextBox
    Friend WithEvents tbTo As System.Windows.Forms.TextBox
    Friend WithEvents bFromMinus As System.Windows.Forms.Button
    Friend WithEvents bToMinus As System.Windows.Forms.Button
    Friend WithEvents bFromPlus As System.Windows.Forms.Button
    Friend WithEvents bToPlus As System.Windows.Forms.Button
End Class
