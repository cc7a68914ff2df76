<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LFC_Advanced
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LFC_Advanced))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbStart = New System.Windows.Forms.TrackBar
        Me.tbStop = New System.Windows.Forms.TrackBar
        Me.lWest = New System.Windows.Forms.Label
        Me.lSouth = New System.Windows.Forms.Label
        Me.lEast = New System.Windows.Forms.Label
        Me.lNorth = New System.Windows.Forms.Label
        Me.pbDone = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.tbStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(23, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 37)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Start sensitivity"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(23, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(214, 37)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Stop sensitivity"
        '
        'tbStart
        '
        Me.tbStart.Location = New System.Drawing.Point(28, 58)
        Me.tbStart.Name = "tbStart"
        Me.tbStart.Size = New System.Drawing.Size(347, 45)
        Me.tbStart.TabIndex = 92
        '
        'tbStop
        '
        Me.tbStop.Location = New System.Drawing.Point(28, 181)
        Me.tbStop.Maximum = 50
        Me.tbStop.Name = "tbStop"
        Me.tbStop.Size = New System.Drawing.Size(347, 45)
        Me.tbStop.TabIndex = 93
        Me.tbStop.TickFrequency = 5
        Me.tbStop.Value = 50
        '
        'lWest
        '
        Me.lWest.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lWest.ForeColor = System.Drawing.Color.Silver
        Me.lWest.Location = New System.Drawing.Point(445, 84)
        Me.lWest.Name = "lWest"
        Me.lWest.Size = New System.Drawing.Size(98, 84)
        Me.lWest.TabIndex = 114
        Me.lWest.Text = "W"
        Me.lWest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lSouth
        '
        Me.lSouth.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSouth.ForeColor = System.Drawing.Color.Silver
        Me.lSouth.Location = New System.Drawing.Point(520, 155)
        Me.lSouth.Name = "lSouth"
        Me.lSouth.Size = New System.Drawing.Size(109, 85)
        Me.lSouth.TabIndex = 115
        Me.lSouth.Text = "S"
        Me.lSouth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lEast
        '
        Me.lEast.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lEast.ForeColor = System.Drawing.Color.Silver
        Me.lEast.Location = New System.Drawing.Point(602, 85)
        Me.lEast.Name = "lEast"
        Me.lEast.Size = New System.Drawing.Size(98, 83)
        Me.lEast.TabIndex = 113
        Me.lEast.Text = "E"
        Me.lEast.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lNorth
        '
        Me.lNorth.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNorth.ForeColor = System.Drawing.Color.Silver
        Me.lNorth.Location = New System.Drawing.Point(520, 17)
        Me.lNorth.Name = "lNorth"
        Me.lNorth.Size = New System.Drawing.Size(108, 91)
        Me.lNorth.TabIndex = 112
        Me.lNorth.Text = "N"
        Me.lNorth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbDone
        '
        Me.pbDone.Image = CType(resources.GetObject("pbDone.Image"), System.Drawing.Image)
        Me.pbDone.Location = New System.Drawing.Point(615, 243)
        Me.pbDone.Name = "pbDone"
        Me.pbDone.Size = New System.Drawing.Size(97, 38)
        Me.pbDone.TabIndex = 116
        Me.pbDone.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'LFC_Advanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(724, 286)
        Me.Controls.Add(Me.pbDone)
        Me.Controls.Add(Me.lWest)
        Me.Controls.Add(Me.lSouth)
        Me.Controls.Add(Me.lEast)
        Me.Controls.Add(Me.lNorth)
        Me.Controls.Add(Me.tbStop)
        Me.Controls.Add(Me.tbStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "LFC_Advanced"
        Me.Text = "LFC Advanced settings"
        CType(Me.tbStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbStart As System.Windows.Forms.TrackBar
    Friend WithEvents tbStop As System.Windows.Forms.TrackBar
    Friend WithEvents lWest As System.Windows.Forms.Label
    Friend WithEvents lSouth As System.Windows.Forms.Label
    Friend WithEvents lEast As System.Windows.Forms.Label
    Friend WithEvents lNorth As System.Windows.Forms.Label
    Friend WithEvents pbDone As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
