<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogMobile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogMobile))
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_FW = New System.Windows.Forms.TextBox()
        Me.tb_Equipment_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tb_logged_moves = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_load = New System.Windows.Forms.TextBox()
        Me.pbManual = New System.Windows.Forms.PictureBox()
        Me.pbCheckit = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.in3Name = New System.Windows.Forms.TextBox()
        Me.in6Name = New System.Windows.Forms.TextBox()
        Me.in2Name = New System.Windows.Forms.TextBox()
        Me.in1Name = New System.Windows.Forms.TextBox()
        Me.in4Name = New System.Windows.Forms.TextBox()
        Me.in5Name = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pbUpload = New System.Windows.Forms.PictureBox()
        Me.pbUploadOver = New System.Windows.Forms.PictureBox()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.bZero = New System.Windows.Forms.Button()
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUploadOver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'updateTimer
        '
        Me.updateTimer.Interval = 500
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(576, 576)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 20)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "FW"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb_FW
        '
        Me.tb_FW.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.tb_FW.Location = New System.Drawing.Point(645, 578)
        Me.tb_FW.Name = "tb_FW"
        Me.tb_FW.Size = New System.Drawing.Size(38, 20)
        Me.tb_FW.TabIndex = 85
        '
        'tb_Equipment_ID
        '
        Me.tb_Equipment_ID.BackColor = System.Drawing.Color.White
        Me.tb_Equipment_ID.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Equipment_ID.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_Equipment_ID.Location = New System.Drawing.Point(185, 12)
        Me.tb_Equipment_ID.Name = "tb_Equipment_ID"
        Me.tb_Equipment_ID.Size = New System.Drawing.Size(348, 36)
        Me.tb_Equipment_ID.TabIndex = 81
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 33)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Logger ID"
        '
        'tb_logged_moves
        '
        Me.tb_logged_moves.BackColor = System.Drawing.Color.White
        Me.tb_logged_moves.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_logged_moves.ForeColor = System.Drawing.Color.DodgerBlue
        Me.tb_logged_moves.Location = New System.Drawing.Point(487, 422)
        Me.tb_logged_moves.Name = "tb_logged_moves"
        Me.tb_logged_moves.Size = New System.Drawing.Size(184, 36)
        Me.tb_logged_moves.TabIndex = 87
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(482, 384)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 35)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Logged Moves"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(28, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(282, 139)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Load"
        '
        'tb_load
        '
        Me.tb_load.BackColor = System.Drawing.Color.White
        Me.tb_load.Font = New System.Drawing.Font("Verdana", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_load.ForeColor = System.Drawing.Color.DimGray
        Me.tb_load.Location = New System.Drawing.Point(316, 89)
        Me.tb_load.Name = "tb_load"
        Me.tb_load.Size = New System.Drawing.Size(355, 124)
        Me.tb_load.TabIndex = 90
        '
        'pbManual
        '
        Me.pbManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbManual.Image = CType(resources.GetObject("pbManual.Image"), System.Drawing.Image)
        Me.pbManual.Location = New System.Drawing.Point(61, 573)
        Me.pbManual.Name = "pbManual"
        Me.pbManual.Size = New System.Drawing.Size(32, 32)
        Me.pbManual.TabIndex = 84
        Me.pbManual.TabStop = False
        '
        'pbCheckit
        '
        Me.pbCheckit.Image = CType(resources.GetObject("pbCheckit.Image"), System.Drawing.Image)
        Me.pbCheckit.Location = New System.Drawing.Point(1, 573)
        Me.pbCheckit.Name = "pbCheckit"
        Me.pbCheckit.Size = New System.Drawing.Size(29, 23)
        Me.pbCheckit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCheckit.TabIndex = 83
        Me.pbCheckit.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label4.Location = New System.Drawing.Point(43, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 43)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "1:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'in3Name
        '
        Me.in3Name.BackColor = System.Drawing.Color.White
        Me.in3Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in3Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in3Name.Location = New System.Drawing.Point(94, 350)
        Me.in3Name.Name = "in3Name"
        Me.in3Name.Size = New System.Drawing.Size(298, 36)
        Me.in3Name.TabIndex = 98
        '
        'in6Name
        '
        Me.in6Name.BackColor = System.Drawing.Color.White
        Me.in6Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in6Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in6Name.Location = New System.Drawing.Point(94, 476)
        Me.in6Name.Name = "in6Name"
        Me.in6Name.Size = New System.Drawing.Size(298, 36)
        Me.in6Name.TabIndex = 99
        '
        'in2Name
        '
        Me.in2Name.BackColor = System.Drawing.Color.White
        Me.in2Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in2Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in2Name.Location = New System.Drawing.Point(94, 308)
        Me.in2Name.Name = "in2Name"
        Me.in2Name.Size = New System.Drawing.Size(298, 36)
        Me.in2Name.TabIndex = 100
        '
        'in1Name
        '
        Me.in1Name.BackColor = System.Drawing.Color.White
        Me.in1Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in1Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in1Name.Location = New System.Drawing.Point(94, 266)
        Me.in1Name.Name = "in1Name"
        Me.in1Name.Size = New System.Drawing.Size(298, 36)
        Me.in1Name.TabIndex = 101
        '
        'in4Name
        '
        Me.in4Name.BackColor = System.Drawing.Color.White
        Me.in4Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in4Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in4Name.Location = New System.Drawing.Point(94, 392)
        Me.in4Name.Name = "in4Name"
        Me.in4Name.Size = New System.Drawing.Size(298, 36)
        Me.in4Name.TabIndex = 102
        '
        'in5Name
        '
        Me.in5Name.BackColor = System.Drawing.Color.White
        Me.in5Name.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in5Name.ForeColor = System.Drawing.Color.DodgerBlue
        Me.in5Name.Location = New System.Drawing.Point(94, 434)
        Me.in5Name.Name = "in5Name"
        Me.in5Name.Size = New System.Drawing.Size(298, 36)
        Me.in5Name.TabIndex = 103
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.Location = New System.Drawing.Point(-4, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 43)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Inputs"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.Location = New System.Drawing.Point(43, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 43)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "3:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(43, 306)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 43)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "2:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.Location = New System.Drawing.Point(43, 392)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 43)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "4:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(43, 435)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 43)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "5:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label11.Location = New System.Drawing.Point(43, 478)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 43)
        Me.Label11.TabIndex = 109
        Me.Label11.Text = "6:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbUpload
        '
        Me.pbUpload.Image = CType(resources.GetObject("pbUpload.Image"), System.Drawing.Image)
        Me.pbUpload.Location = New System.Drawing.Point(487, 474)
        Me.pbUpload.Name = "pbUpload"
        Me.pbUpload.Size = New System.Drawing.Size(122, 38)
        Me.pbUpload.TabIndex = 110
        Me.pbUpload.TabStop = False
        '
        'pbUploadOver
        '
        Me.pbUploadOver.Image = CType(resources.GetObject("pbUploadOver.Image"), System.Drawing.Image)
        Me.pbUploadOver.Location = New System.Drawing.Point(487, 474)
        Me.pbUploadOver.Name = "pbUploadOver"
        Me.pbUploadOver.Size = New System.Drawing.Size(121, 39)
        Me.pbUploadOver.TabIndex = 111
        Me.pbUploadOver.TabStop = False
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(487, 519)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(184, 23)
        Me.pBar.TabIndex = 112
        Me.pBar.Visible = False
        '
        'bZero
        '
        Me.bZero.Location = New System.Drawing.Point(460, 226)
        Me.bZero.Name = "bZero"
        Me.bZero.Size = New System.Drawing.Size(75, 23)
        Me.bZero.TabIndex = 113
        Me.bZero.Text = "Zero"
        Me.bZero.UseVisualStyleBackColor = True
        '
        'LogMobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(701, 650)
        Me.Controls.Add(Me.bZero)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.pbUpload)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.in5Name)
        Me.Controls.Add(Me.in4Name)
        Me.Controls.Add(Me.in1Name)
        Me.Controls.Add(Me.in2Name)
        Me.Controls.Add(Me.in6Name)
        Me.Controls.Add(Me.in3Name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb_load)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_logged_moves)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_FW)
        Me.Controls.Add(Me.pbManual)
        Me.Controls.Add(Me.pbCheckit)
        Me.Controls.Add(Me.tb_Equipment_ID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.pbUploadOver)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "LogMobile"
        Me.Text = "LogMobile"
        CType(Me.pbManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCheckit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUploadOver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_FW As System.Windows.Forms.TextBox
    Friend WithEvents pbManual As System.Windows.Forms.PictureBox
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
    Friend WithEvents tb_Equipment_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb_logged_moves As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tb_load As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents in3Name As System.Windows.Forms.TextBox
    Friend WithEvents in6Name As System.Windows.Forms.TextBox
    Friend WithEvents in2Name As System.Windows.Forms.TextBox
    Friend WithEvents in1Name As System.Windows.Forms.TextBox
    Friend WithEvents in4Name As System.Windows.Forms.TextBox
    Friend WithEvents in5Name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pbUpload As System.Windows.Forms.PictureBox
    Friend WithEvents pbUploadOver As System.Windows.Forms.PictureBox
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents bZero As System.Windows.Forms.Button
End Class
