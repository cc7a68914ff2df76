<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxBind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxBind))
        Me.Label10 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.pbBind = New System.Windows.Forms.PictureBox
        Me.pbCancel = New System.Windows.Forms.PictureBox
        Me.pbUnbind = New System.Windows.Forms.PictureBox
        CType(Me.pbBind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUnbind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(12, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(219, 20)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "Select a HoistNet Source"
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(16, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(289, 139)
        Me.ListBox1.TabIndex = 109
        '
        'pbBind
        '
        Me.pbBind.Image = CType(resources.GetObject("pbBind.Image"), System.Drawing.Image)
        Me.pbBind.Location = New System.Drawing.Point(12, 177)
        Me.pbBind.Name = "pbBind"
        Me.pbBind.Size = New System.Drawing.Size(94, 40)
        Me.pbBind.TabIndex = 110
        Me.pbBind.TabStop = False
        '
        'pbCancel
        '
        Me.pbCancel.Image = CType(resources.GetObject("pbCancel.Image"), System.Drawing.Image)
        Me.pbCancel.Location = New System.Drawing.Point(212, 178)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(93, 39)
        Me.pbCancel.TabIndex = 111
        Me.pbCancel.TabStop = False
        '
        'pbUnbind
        '
        Me.pbUnbind.Image = CType(resources.GetObject("pbUnbind.Image"), System.Drawing.Image)
        Me.pbUnbind.Location = New System.Drawing.Point(112, 178)
        Me.pbUnbind.Name = "pbUnbind"
        Me.pbUnbind.Size = New System.Drawing.Size(94, 39)
        Me.pbUnbind.TabIndex = 112
        Me.pbUnbind.TabStop = False
        '
        'dxBind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 229)
        Me.Controls.Add(Me.pbUnbind)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbBind)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dxBind"
        Me.Text = "Bind to device"
        CType(Me.pbBind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUnbind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents pbBind As System.Windows.Forms.PictureBox
    Friend WithEvents pbCancel As System.Windows.Forms.PictureBox
    Friend WithEvents pbUnbind As System.Windows.Forms.PictureBox
End Class
