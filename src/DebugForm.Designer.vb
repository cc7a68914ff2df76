<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebugForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.tbdebug = New System.Windows.Forms.TextBox
        Me.bRefresh = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tbdebug
        '
        Me.tbdebug.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tbdebug.Location = New System.Drawing.Point(9, 10)
        Me.tbdebug.Multiline = True
        Me.tbdebug.Name = "tbdebug"
        Me.tbdebug.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbdebug.Size = New System.Drawing.Size(216, 564)
        Me.tbdebug.TabIndex = 0
        '
        'bRefresh
        '
        Me.bRefresh.Location = New System.Drawing.Point(9, 580)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(63, 21)
        Me.bRefresh.TabIndex = 1
        Me.bRefresh.Text = "Load"
        '
        'DebugForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 613)
        Me.Controls.Add(Me.bRefresh)
        Me.Controls.Add(Me.tbdebug)
        Me.Menu = Me.mainMenu1
        Me.Name = "DebugForm"
        Me.Text = "DebugForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents tbdebug As System.Windows.Forms.TextBox
    Private mainMenu1 As System.Windows.Forms.MainMenu
End Class
