<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Melratec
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.craneid = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbZero = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbCal = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbInputType = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbSetPoint = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbWhichLogger = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cload = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID"
        '
        'craneid
        '
        Me.craneid.Location = New System.Drawing.Point(100, 15)
        Me.craneid.Name = "craneid"
        Me.craneid.ReadOnly = True
        Me.craneid.Size = New System.Drawing.Size(200, 20)
        Me.craneid.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Firmware"
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.Location = New System.Drawing.Point(100, 45)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.ReadOnly = True
        Me.tb_fw_ver.Size = New System.Drawing.Size(80, 20)
        Me.tb_fw_ver.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Zero"
        '
        'tbZero
        '
        Me.tbZero.Location = New System.Drawing.Point(100, 75)
        Me.tbZero.Name = "tbZero"
        Me.tbZero.ReadOnly = True
        Me.tbZero.Size = New System.Drawing.Size(100, 20)
        Me.tbZero.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cal"
        '
        'tbCal
        '
        Me.tbCal.Location = New System.Drawing.Point(100, 105)
        Me.tbCal.Name = "tbCal"
        Me.tbCal.ReadOnly = True
        Me.tbCal.Size = New System.Drawing.Size(100, 20)
        Me.tbCal.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Input type"
        '
        'tbInputType
        '
        Me.tbInputType.Location = New System.Drawing.Point(100, 135)
        Me.tbInputType.Name = "tbInputType"
        Me.tbInputType.ReadOnly = True
        Me.tbInputType.Size = New System.Drawing.Size(40, 20)
        Me.tbInputType.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Set point (t)"
        '
        'tbSetPoint
        '
        Me.tbSetPoint.Location = New System.Drawing.Point(100, 165)
        Me.tbSetPoint.Name = "tbSetPoint"
        Me.tbSetPoint.ReadOnly = True
        Me.tbSetPoint.Size = New System.Drawing.Size(80, 20)
        Me.tbSetPoint.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Bound logger"
        '
        'tbWhichLogger
        '
        Me.tbWhichLogger.Location = New System.Drawing.Point(100, 195)
        Me.tbWhichLogger.Name = "tbWhichLogger"
        Me.tbWhichLogger.ReadOnly = True
        Me.tbWhichLogger.Size = New System.Drawing.Size(200, 20)
        Me.tbWhichLogger.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Load"
        '
        'cload
        '
        Me.cload.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.cload.Location = New System.Drawing.Point(100, 230)
        Me.cload.Name = "cload"
        Me.cload.ReadOnly = True
        Me.cload.Size = New System.Drawing.Size(140, 30)
        Me.cload.TabIndex = 15
        '
        'Melratec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(320, 275)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.craneid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_fw_ver)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbZero)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbCal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbInputType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbSetPoint)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbWhichLogger)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cload)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Melratec"
        Me.Text = "Melratec"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents craneid As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbZero As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbCal As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbInputType As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbWhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cload As System.Windows.Forms.TextBox
End Class
