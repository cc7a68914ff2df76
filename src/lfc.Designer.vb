<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lfc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lfc))
        Me.pStep1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbEast = New System.Windows.Forms.RadioButton
        Me.rbWest = New System.Windows.Forms.RadioButton
        Me.rbSouth = New System.Windows.Forms.RadioButton
        Me.rbNorth = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pStep2 = New System.Windows.Forms.Panel
        Me.rbNone = New System.Windows.Forms.RadioButton
        Me.rbEW = New System.Windows.Forms.RadioButton
        Me.rbNs = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.pbDone = New System.Windows.Forms.PictureBox
        Me.pbPrev = New System.Windows.Forms.PictureBox
        Me.pbNext = New System.Windows.Forms.PictureBox
        Me.pbCancel1 = New System.Windows.Forms.PictureBox
        Me.pStep1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pStep2.SuspendLayout()
        CType(Me.pbDone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pStep1
        '
        Me.pStep1.Controls.Add(Me.GroupBox1)
        Me.pStep1.Controls.Add(Me.Label7)
        Me.pStep1.Controls.Add(Me.PictureBox1)
        Me.pStep1.Location = New System.Drawing.Point(679, 13)
        Me.pStep1.Name = "pStep1"
        Me.pStep1.Size = New System.Drawing.Size(621, 353)
        Me.pStep1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEast)
        Me.GroupBox1.Controls.Add(Me.rbWest)
        Me.GroupBox1.Controls.Add(Me.rbSouth)
        Me.GroupBox1.Controls.Add(Me.rbNorth)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 242)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        '
        'rbEast
        '
        Me.rbEast.AutoSize = True
        Me.rbEast.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEast.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbEast.Location = New System.Drawing.Point(257, 108)
        Me.rbEast.Name = "rbEast"
        Me.rbEast.Size = New System.Drawing.Size(69, 27)
        Me.rbEast.TabIndex = 3
        Me.rbEast.TabStop = True
        Me.rbEast.Text = "East"
        Me.rbEast.UseVisualStyleBackColor = True
        '
        'rbWest
        '
        Me.rbWest.AutoSize = True
        Me.rbWest.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWest.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbWest.Location = New System.Drawing.Point(42, 108)
        Me.rbWest.Name = "rbWest"
        Me.rbWest.Size = New System.Drawing.Size(77, 27)
        Me.rbWest.TabIndex = 2
        Me.rbWest.TabStop = True
        Me.rbWest.Text = "West"
        Me.rbWest.UseVisualStyleBackColor = True
        '
        'rbSouth
        '
        Me.rbSouth.AutoSize = True
        Me.rbSouth.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSouth.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbSouth.Location = New System.Drawing.Point(145, 185)
        Me.rbSouth.Name = "rbSouth"
        Me.rbSouth.Size = New System.Drawing.Size(84, 27)
        Me.rbSouth.TabIndex = 1
        Me.rbSouth.TabStop = True
        Me.rbSouth.Text = "South"
        Me.rbSouth.UseVisualStyleBackColor = True
        '
        'rbNorth
        '
        Me.rbNorth.AutoSize = True
        Me.rbNorth.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNorth.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbNorth.Location = New System.Drawing.Point(146, 35)
        Me.rbNorth.Name = "rbNorth"
        Me.rbNorth.Size = New System.Drawing.Size(83, 27)
        Me.rbNorth.TabIndex = 0
        Me.rbNorth.TabStop = True
        Me.rbNorth.Text = "North"
        Me.rbNorth.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(3, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(608, 37)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Which direction is the front of the Melratec facing?"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(36, 65)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 242)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pStep2
        '
        Me.pStep2.Controls.Add(Me.rbNone)
        Me.pStep2.Controls.Add(Me.rbEW)
        Me.pStep2.Controls.Add(Me.rbNs)
        Me.pStep2.Controls.Add(Me.Label1)
        Me.pStep2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pStep2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.pStep2.Location = New System.Drawing.Point(27, 12)
        Me.pStep2.Name = "pStep2"
        Me.pStep2.Size = New System.Drawing.Size(629, 354)
        Me.pStep2.TabIndex = 1
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbNone.Location = New System.Drawing.Point(240, 241)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(354, 23)
        Me.rbNone.TabIndex = 94
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "I don't want to use Melratec Flight Control"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'rbEW
        '
        Me.rbEW.AutoSize = True
        Me.rbEW.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbEW.Location = New System.Drawing.Point(240, 181)
        Me.rbEW.Name = "rbEW"
        Me.rbEW.Size = New System.Drawing.Size(112, 23)
        Me.rbEW.TabIndex = 93
        Me.rbEW.TabStop = True
        Me.rbEW.Text = "East/West"
        Me.rbEW.UseVisualStyleBackColor = True
        '
        'rbNs
        '
        Me.rbNs.AutoSize = True
        Me.rbNs.ForeColor = System.Drawing.Color.DodgerBlue
        Me.rbNs.Location = New System.Drawing.Point(240, 118)
        Me.rbNs.Name = "rbNs"
        Me.rbNs.Size = New System.Drawing.Size(129, 23)
        Me.rbNs.TabIndex = 92
        Me.rbNs.TabStop = True
        Me.rbNs.Text = "North/South"
        Me.rbNs.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(3, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(608, 70)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Which direction is long travel?"
        '
        'pbDone
        '
        Me.pbDone.Image = CType(resources.GetObject("pbDone.Image"), System.Drawing.Image)
        Me.pbDone.Location = New System.Drawing.Point(282, 373)
        Me.pbDone.Name = "pbDone"
        Me.pbDone.Size = New System.Drawing.Size(97, 38)
        Me.pbDone.TabIndex = 92
        Me.pbDone.TabStop = False
        '
        'pbPrev
        '
        Me.pbPrev.Image = CType(resources.GetObject("pbPrev.Image"), System.Drawing.Image)
        Me.pbPrev.Location = New System.Drawing.Point(27, 374)
        Me.pbPrev.Name = "pbPrev"
        Me.pbPrev.Size = New System.Drawing.Size(107, 41)
        Me.pbPrev.TabIndex = 91
        Me.pbPrev.TabStop = False
        '
        'pbNext
        '
        Me.pbNext.Image = CType(resources.GetObject("pbNext.Image"), System.Drawing.Image)
        Me.pbNext.Location = New System.Drawing.Point(550, 374)
        Me.pbNext.Name = "pbNext"
        Me.pbNext.Size = New System.Drawing.Size(103, 41)
        Me.pbNext.TabIndex = 90
        Me.pbNext.TabStop = False
        '
        'pbCancel1
        '
        Me.pbCancel1.Image = CType(resources.GetObject("pbCancel1.Image"), System.Drawing.Image)
        Me.pbCancel1.Location = New System.Drawing.Point(282, 374)
        Me.pbCancel1.Name = "pbCancel1"
        Me.pbCancel1.Size = New System.Drawing.Size(97, 37)
        Me.pbCancel1.TabIndex = 89
        Me.pbCancel1.TabStop = False
        '
        'lfc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(662, 417)
        Me.Controls.Add(Me.pStep2)
        Me.Controls.Add(Me.pbDone)
        Me.Controls.Add(Me.pStep1)
        Me.Controls.Add(Me.pbPrev)
        Me.Controls.Add(Me.pbNext)
        Me.Controls.Add(Me.pbCancel1)
        Me.Name = "lfc"
        Me.Text = "Melratec Flight Control Setup"
        Me.pStep1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pStep2.ResumeLayout(False)
        Me.pStep2.PerformLayout()
        CType(Me.pbDone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCancel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pStep1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEast As System.Windows.Forms.RadioButton
    Friend WithEvents rbWest As System.Windows.Forms.RadioButton
    Friend WithEvents rbSouth As System.Windows.Forms.RadioButton
    Friend WithEvents rbNorth As System.Windows.Forms.RadioButton
    Friend WithEvents pStep2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbCancel1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbNext As System.Windows.Forms.PictureBox
    Friend WithEvents pbPrev As System.Windows.Forms.PictureBox
    Friend WithEvents pbDone As System.Windows.Forms.PictureBox
    Friend WithEvents rbEW As System.Windows.Forms.RadioButton
    Friend WithEvents rbNs As System.Windows.Forms.RadioButton
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
End Class
