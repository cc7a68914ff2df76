Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class apgw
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
        Me.tbSN = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbGPRS = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbfw = New System.Windows.Forms.TextBox
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tbSN
        '
        Me.tbSN.Location = New System.Drawing.Point(131, 28)
        Me.tbSN.Name = "tbSN"
        Me.tbSN.Size = New System.Drawing.Size(60, 20)
        Me.tbSN.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Serial Nunber"
        '
        'tbGPRS
        '
        Me.tbGPRS.Location = New System.Drawing.Point(131, 54)
        Me.tbGPRS.Name = "tbGPRS"
        Me.tbGPRS.Size = New System.Drawing.Size(164, 20)
        Me.tbGPRS.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "GPRS State"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(203, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "FW"
        '
        'tbfw
        '
        Me.tbfw.Location = New System.Drawing.Point(280, 143)
        Me.tbfw.Name = "tbfw"
        Me.tbfw.Size = New System.Drawing.Size(47, 20)
        Me.tbfw.TabIndex = 4
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'apgw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 175)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbfw)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbGPRS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbSN)
        Me.Name = "apgw"
        Me.Text = "apgw"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbSN As System.Windows.Forms.TextBox
    Protected WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbGPRS As System.Windows.Forms.TextBox
    Protected WithEvents Label2 As System.Windows.Forms.Label
    Protected WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbfw As System.Windows.Forms.TextBox
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
End Class
