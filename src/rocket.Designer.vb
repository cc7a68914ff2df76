<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rocket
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rocket))
        Me.gotLock = New System.Windows.Forms.Label()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPad = New System.Windows.Forms.TextBox()
        Me.pbpin = New System.Windows.Forms.PictureBox()
        Me.tbFix = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Sat1 = New System.Windows.Forms.PictureBox()
        Me.Sat12 = New System.Windows.Forms.PictureBox()
        Me.Sat11 = New System.Windows.Forms.PictureBox()
        Me.Sat10 = New System.Windows.Forms.PictureBox()
        Me.Sat9 = New System.Windows.Forms.PictureBox()
        Me.Sat8 = New System.Windows.Forms.PictureBox()
        Me.Sat7 = New System.Windows.Forms.PictureBox()
        Me.Sat6 = New System.Windows.Forms.PictureBox()
        Me.Sat5 = New System.Windows.Forms.PictureBox()
        Me.Sat4 = New System.Windows.Forms.PictureBox()
        Me.Sat3 = New System.Windows.Forms.PictureBox()
        Me.Sat2 = New System.Windows.Forms.PictureBox()
        Me.tbPackets = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbAlt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbApogee = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.pbpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gotLock
        '
        Me.gotLock.AutoSize = True
        Me.gotLock.Font = New System.Drawing.Font("Square721 BdEx BT", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gotLock.Location = New System.Drawing.Point(12, 9)
        Me.gotLock.Name = "gotLock"
        Me.gotLock.Size = New System.Drawing.Size(345, 57)
        Me.gotLock.TabIndex = 0
        Me.gotLock.Text = "GPS Lock"
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 900
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(434, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Launchpad "
        '
        'tbPad
        '
        Me.tbPad.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPad.Location = New System.Drawing.Point(547, 46)
        Me.tbPad.Name = "tbPad"
        Me.tbPad.Size = New System.Drawing.Size(348, 30)
        Me.tbPad.TabIndex = 3
        '
        'pbpin
        '
        Me.pbpin.Image = CType(resources.GetObject("pbpin.Image"), System.Drawing.Image)
        Me.pbpin.Location = New System.Drawing.Point(897, 39)
        Me.pbpin.Name = "pbpin"
        Me.pbpin.Size = New System.Drawing.Size(28, 43)
        Me.pbpin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbpin.TabIndex = 4
        Me.pbpin.TabStop = False
        '
        'tbFix
        '
        Me.tbFix.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFix.Location = New System.Drawing.Point(547, 12)
        Me.tbFix.Name = "tbFix"
        Me.tbFix.Size = New System.Drawing.Size(348, 30)
        Me.tbFix.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(461, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Last fix"
        '
        'Sat1
        '
        Me.Sat1.Image = CType(resources.GetObject("Sat1.Image"), System.Drawing.Image)
        Me.Sat1.Location = New System.Drawing.Point(27, 58)
        Me.Sat1.Name = "Sat1"
        Me.Sat1.Size = New System.Drawing.Size(28, 34)
        Me.Sat1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat1.TabIndex = 7
        Me.Sat1.TabStop = False
        '
        'Sat12
        '
        Me.Sat12.Image = CType(resources.GetObject("Sat12.Image"), System.Drawing.Image)
        Me.Sat12.Location = New System.Drawing.Point(400, 58)
        Me.Sat12.Name = "Sat12"
        Me.Sat12.Size = New System.Drawing.Size(28, 34)
        Me.Sat12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat12.TabIndex = 9
        Me.Sat12.TabStop = False
        '
        'Sat11
        '
        Me.Sat11.Image = CType(resources.GetObject("Sat11.Image"), System.Drawing.Image)
        Me.Sat11.Location = New System.Drawing.Point(366, 58)
        Me.Sat11.Name = "Sat11"
        Me.Sat11.Size = New System.Drawing.Size(28, 34)
        Me.Sat11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat11.TabIndex = 10
        Me.Sat11.TabStop = False
        '
        'Sat10
        '
        Me.Sat10.Image = CType(resources.GetObject("Sat10.Image"), System.Drawing.Image)
        Me.Sat10.Location = New System.Drawing.Point(332, 58)
        Me.Sat10.Name = "Sat10"
        Me.Sat10.Size = New System.Drawing.Size(28, 34)
        Me.Sat10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat10.TabIndex = 11
        Me.Sat10.TabStop = False
        '
        'Sat9
        '
        Me.Sat9.Image = CType(resources.GetObject("Sat9.Image"), System.Drawing.Image)
        Me.Sat9.Location = New System.Drawing.Point(298, 58)
        Me.Sat9.Name = "Sat9"
        Me.Sat9.Size = New System.Drawing.Size(28, 34)
        Me.Sat9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat9.TabIndex = 12
        Me.Sat9.TabStop = False
        '
        'Sat8
        '
        Me.Sat8.Image = CType(resources.GetObject("Sat8.Image"), System.Drawing.Image)
        Me.Sat8.Location = New System.Drawing.Point(264, 58)
        Me.Sat8.Name = "Sat8"
        Me.Sat8.Size = New System.Drawing.Size(28, 34)
        Me.Sat8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat8.TabIndex = 13
        Me.Sat8.TabStop = False
        '
        'Sat7
        '
        Me.Sat7.Image = CType(resources.GetObject("Sat7.Image"), System.Drawing.Image)
        Me.Sat7.Location = New System.Drawing.Point(230, 58)
        Me.Sat7.Name = "Sat7"
        Me.Sat7.Size = New System.Drawing.Size(28, 34)
        Me.Sat7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat7.TabIndex = 14
        Me.Sat7.TabStop = False
        '
        'Sat6
        '
        Me.Sat6.Image = CType(resources.GetObject("Sat6.Image"), System.Drawing.Image)
        Me.Sat6.Location = New System.Drawing.Point(197, 58)
        Me.Sat6.Name = "Sat6"
        Me.Sat6.Size = New System.Drawing.Size(28, 34)
        Me.Sat6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat6.TabIndex = 15
        Me.Sat6.TabStop = False
        '
        'Sat5
        '
        Me.Sat5.Image = CType(resources.GetObject("Sat5.Image"), System.Drawing.Image)
        Me.Sat5.Location = New System.Drawing.Point(163, 58)
        Me.Sat5.Name = "Sat5"
        Me.Sat5.Size = New System.Drawing.Size(28, 34)
        Me.Sat5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat5.TabIndex = 16
        Me.Sat5.TabStop = False
        '
        'Sat4
        '
        Me.Sat4.Image = CType(resources.GetObject("Sat4.Image"), System.Drawing.Image)
        Me.Sat4.Location = New System.Drawing.Point(129, 58)
        Me.Sat4.Name = "Sat4"
        Me.Sat4.Size = New System.Drawing.Size(28, 34)
        Me.Sat4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat4.TabIndex = 17
        Me.Sat4.TabStop = False
        '
        'Sat3
        '
        Me.Sat3.Image = CType(resources.GetObject("Sat3.Image"), System.Drawing.Image)
        Me.Sat3.Location = New System.Drawing.Point(95, 58)
        Me.Sat3.Name = "Sat3"
        Me.Sat3.Size = New System.Drawing.Size(28, 34)
        Me.Sat3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat3.TabIndex = 18
        Me.Sat3.TabStop = False
        '
        'Sat2
        '
        Me.Sat2.Image = CType(resources.GetObject("Sat2.Image"), System.Drawing.Image)
        Me.Sat2.Location = New System.Drawing.Point(61, 58)
        Me.Sat2.Name = "Sat2"
        Me.Sat2.Size = New System.Drawing.Size(28, 34)
        Me.Sat2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sat2.TabIndex = 19
        Me.Sat2.TabStop = False
        '
        'tbPackets
        '
        Me.tbPackets.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPackets.Location = New System.Drawing.Point(1082, 46)
        Me.tbPackets.Name = "tbPackets"
        Me.tbPackets.Size = New System.Drawing.Size(40, 30)
        Me.tbPackets.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(943, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 23)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Data Packets"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(933, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 23)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Altitude"
        '
        'tbAlt
        '
        Me.tbAlt.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAlt.Location = New System.Drawing.Point(1019, 12)
        Me.tbAlt.Name = "tbAlt"
        Me.tbAlt.Size = New System.Drawing.Size(135, 30)
        Me.tbAlt.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1160, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 23)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Apogee"
        '
        'tbApogee
        '
        Me.tbApogee.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbApogee.Location = New System.Drawing.Point(1246, 12)
        Me.tbApogee.Name = "tbApogee"
        Me.tbApogee.Size = New System.Drawing.Size(102, 30)
        Me.tbApogee.TabIndex = 26
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(897, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'rocket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1394, 123)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbApogee)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbAlt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbPackets)
        Me.Controls.Add(Me.Sat2)
        Me.Controls.Add(Me.Sat3)
        Me.Controls.Add(Me.Sat4)
        Me.Controls.Add(Me.Sat5)
        Me.Controls.Add(Me.Sat6)
        Me.Controls.Add(Me.Sat7)
        Me.Controls.Add(Me.Sat8)
        Me.Controls.Add(Me.Sat9)
        Me.Controls.Add(Me.Sat10)
        Me.Controls.Add(Me.Sat11)
        Me.Controls.Add(Me.Sat12)
        Me.Controls.Add(Me.Sat1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbFix)
        Me.Controls.Add(Me.pbpin)
        Me.Controls.Add(Me.tbPad)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gotLock)
        Me.DoubleBuffered = True
        Me.Name = "rocket"
        Me.Text = "rocket"
        CType(Me.pbpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gotLock As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbPad As System.Windows.Forms.TextBox
    Friend WithEvents pbpin As System.Windows.Forms.PictureBox
    Friend WithEvents tbFix As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Sat1 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat12 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat11 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat10 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat9 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat8 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat7 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat6 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat5 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat4 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat3 As System.Windows.Forms.PictureBox
    Friend WithEvents Sat2 As System.Windows.Forms.PictureBox
    Friend WithEvents tbPackets As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbApogee As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
