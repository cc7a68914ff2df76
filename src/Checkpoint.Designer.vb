<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckPoint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckPoint))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nud_id = New System.Windows.Forms.NumericUpDown()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bLoadAll = New System.Windows.Forms.Button()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.tb_logons = New System.Windows.Forms.TextBox()
        Me.tb_fw_ver = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tb_time = New System.Windows.Forms.TextBox()
        Me.pblink = New System.Windows.Forms.PictureBox()
        CType(Me.nud_id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pblink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 31)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "ID"
        '
        'nud_id
        '
        Me.nud_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_id.Location = New System.Drawing.Point(64, 17)
        Me.nud_id.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nud_id.Name = "nud_id"
        Me.nud_id.Size = New System.Drawing.Size(68, 31)
        Me.nud_id.TabIndex = 46
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(28, 205)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(253, 21)
        Me.pb1.TabIndex = 60
        Me.pb1.Visible = False
        '
        'bSave
        '
        Me.bSave.ForeColor = System.Drawing.Color.Black
        Me.bSave.Location = New System.Drawing.Point(138, 324)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(74, 24)
        Me.bSave.TabIndex = 59
        Me.bSave.Text = "save to file"
        '
        'bLoadAll
        '
        Me.bLoadAll.ForeColor = System.Drawing.Color.Black
        Me.bLoadAll.Location = New System.Drawing.Point(75, 324)
        Me.bLoadAll.Name = "bLoadAll"
        Me.bLoadAll.Size = New System.Drawing.Size(57, 24)
        Me.bLoadAll.TabIndex = 58
        Me.bLoadAll.Text = "load all"
        '
        'bRefresh
        '
        Me.bRefresh.ForeColor = System.Drawing.Color.Black
        Me.bRefresh.Location = New System.Drawing.Point(12, 324)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(57, 24)
        Me.bRefresh.TabIndex = 57
        Me.bRefresh.Text = "refresh"
        '
        'tb_logons
        '
        Me.tb_logons.BackColor = System.Drawing.Color.DarkGray
        Me.tb_logons.Location = New System.Drawing.Point(7, 91)
        Me.tb_logons.Multiline = True
        Me.tb_logons.Name = "tb_logons"
        Me.tb_logons.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_logons.Size = New System.Drawing.Size(316, 227)
        Me.tb_logons.TabIndex = 56
        '
        'tb_fw_ver
        '
        Me.tb_fw_ver.BackColor = System.Drawing.Color.Silver
        Me.tb_fw_ver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_fw_ver.ForeColor = System.Drawing.Color.DimGray
        Me.tb_fw_ver.Location = New System.Drawing.Point(246, 327)
        Me.tb_fw_ver.Name = "tb_fw_ver"
        Me.tb_fw_ver.Size = New System.Drawing.Size(36, 21)
        Me.tb_fw_ver.TabIndex = 61
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(202, 329)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 20)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "F/W"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 1000
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(9, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 20)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "Local Log"
        '
        'tb_time
        '
        Me.tb_time.BackColor = System.Drawing.Color.Silver
        Me.tb_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_time.ForeColor = System.Drawing.Color.DimGray
        Me.tb_time.Location = New System.Drawing.Point(138, 18)
        Me.tb_time.Name = "tb_time"
        Me.tb_time.Size = New System.Drawing.Size(183, 30)
        Me.tb_time.TabIndex = 64
        '
        'pblink
        '
        Me.pblink.Image = CType(resources.GetObject("pblink.Image"), System.Drawing.Image)
        Me.pblink.Location = New System.Drawing.Point(290, 321)
        Me.pblink.Name = "pblink"
        Me.pblink.Size = New System.Drawing.Size(38, 33)
        Me.pblink.TabIndex = 65
        Me.pblink.TabStop = False
        Me.pblink.Visible = False
        '
        'CheckPoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(333, 360)
        Me.Controls.Add(Me.pblink)
        Me.Controls.Add(Me.tb_time)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tb_fw_ver)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bLoadAll)
        Me.Controls.Add(Me.bRefresh)
        Me.Controls.Add(Me.tb_logons)
        Me.Controls.Add(Me.nud_id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Name = "CheckPoint"
        Me.Text = "CheckPoint"
        CType(Me.nud_id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pblink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nud_id As System.Windows.Forms.NumericUpDown
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bLoadAll As System.Windows.Forms.Button
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents tb_logons As System.Windows.Forms.TextBox
    Friend WithEvents tb_fw_ver As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tb_time As System.Windows.Forms.TextBox
    Friend WithEvents pblink As System.Windows.Forms.PictureBox
End Class
