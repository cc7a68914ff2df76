Partial Class XL
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tb_h1_ol As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected Friend WithEvents tb_lo_pct As System.Windows.Forms.TrackBar
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tb_lo_explain As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cbLocked As System.Windows.Forms.CheckBox
    Protected Friend WithEvents tb_ol_sens As System.Windows.Forms.TrackBar
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cbToggleAux As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbNC As System.Windows.Forms.RadioButton
    Friend WithEvents rbNO As System.Windows.Forms.RadioButton
    Friend WithEvents Reset As System.Windows.Forms.TabPage
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents lFormatting As System.Windows.Forms.Label
    Friend WithEvents pberase As System.Windows.Forms.ProgressBar
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bControlPro As System.Windows.Forms.Button
    Friend WithEvents b_h2_ControlPro As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents bTestCard As System.Windows.Forms.Button
    Friend WithEvents rb_h1_Qlink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h1_FLink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h2_FLink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_h2_QLink As System.Windows.Forms.RadioButton
    Friend WithEvents cb_movefast As System.Windows.Forms.CheckBox
    Friend WithEvents cb_h1_sidepull As System.Windows.Forms.CheckBox
    Friend WithEvents cbauxlim2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_h2_SidePull As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents bRecordService As System.Windows.Forms.Button
    Friend WithEvents tbServiceRef As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbDebounce As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents rb_h1_Remote As System.Windows.Forms.RadioButton
    Friend WithEvents tb_H1_BTStatus As System.Windows.Forms.TextBox
    Friend WithEvents tb_H1_WhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents b_H1_PickLogger As System.Windows.Forms.Button
    Friend WithEvents tb_h2_btStatus As System.Windows.Forms.TextBox
    Friend WithEvents tb_h2_WhichLogger As System.Windows.Forms.TextBox
    Friend WithEvents b_h2_picklogger As System.Windows.Forms.Button
    Friend WithEvents rb_h2_remote As System.Windows.Forms.RadioButton
    Friend WithEvents bmodbus As System.Windows.Forms.Button
    Friend WithEvents pbConnect3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConnect4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbCheckit As System.Windows.Forms.PictureBox
End Class
