Partial Class frmGraphSetting
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents ChkReDrawGraph As System.Windows.Forms.CheckBox
    Public WithEvents CmdBackColor As System.Windows.Forms.Button
    Public WithEvents CmbLineWidth As System.Windows.Forms.ComboBox
    Public WithEvents CmdLineColor As System.Windows.Forms.Button
    Public WithEvents LblBackColor As System.Windows.Forms.Label
    Public WithEvents LblWidth As System.Windows.Forms.Label
    Public WithEvents LblPreview As System.Windows.Forms.Label
    Public WithEvents LblColor As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents ChkXAMarkRev As System.Windows.Forms.CheckBox
    Public WithEvents ChkYAMarkRev As System.Windows.Forms.CheckBox
    Public WithEvents CmbXAxisSelect As System.Windows.Forms.ComboBox
    Public WithEvents CmbYAxisSelect As System.Windows.Forms.ComboBox
    Public WithEvents OptAutoScaleDisplFlg2 As System.Windows.Forms.RadioButton
    Public WithEvents TxtXAScaleMin1 As System.Windows.Forms.TextBox
    Public WithEvents TxtXAScaleMax1 As System.Windows.Forms.TextBox
    Public WithEvents OptAutoScaleDisplFlg1 As System.Windows.Forms.RadioButton
    Public WithEvents TxtXAScaleMin2 As System.Windows.Forms.TextBox
    Public WithEvents TxtXAScaleMax2 As System.Windows.Forms.TextBox
    Public WithEvents LblDisplUnit3 As System.Windows.Forms.Label
    Public WithEvents LblMin2 As System.Windows.Forms.Label
    Public WithEvents LblMax2 As System.Windows.Forms.Label
    Public WithEvents LblDisplUnit1 As System.Windows.Forms.Label
    Public WithEvents Frm_Disp As System.Windows.Forms.GroupBox
    Public WithEvents OptAutoScaleForceFlg2 As System.Windows.Forms.RadioButton
    Public WithEvents TxtYAScaleMin1 As System.Windows.Forms.TextBox
    Public WithEvents TxtYAScaleMax1 As System.Windows.Forms.TextBox
    Public WithEvents OptAutoScaleForceFlg1 As System.Windows.Forms.RadioButton
    Public WithEvents TxtYAScaleMax2 As System.Windows.Forms.TextBox
    Public WithEvents TxtYAScaleMin2 As System.Windows.Forms.TextBox
    Public WithEvents LblForceUnit3 As System.Windows.Forms.Label
    Public WithEvents LblMax1 As System.Windows.Forms.Label
    Public WithEvents LblMin1 As System.Windows.Forms.Label
    Public WithEvents LblForceUnit1 As System.Windows.Forms.Label
    Public WithEvents Frm_Force As System.Windows.Forms.GroupBox
    Public WithEvents Frm_Scale As System.Windows.Forms.GroupBox
    Public WithEvents TxtYAGradMain As System.Windows.Forms.TextBox
    Public WithEvents TxtYAGradSub As System.Windows.Forms.TextBox
    Public WithEvents TxtXAGradMain As System.Windows.Forms.TextBox
    Public WithEvents TxtXAGradSub As System.Windows.Forms.TextBox
    Public WithEvents Lbl_Disp As System.Windows.Forms.Label
    Public WithEvents Lbl_Force As System.Windows.Forms.Label
    Public WithEvents LblDisplUnit2 As System.Windows.Forms.Label
    Public WithEvents LblForceUnit2 As System.Windows.Forms.Label
    Public WithEvents Lbl_GradMain As System.Windows.Forms.Label
    Public WithEvents Lbl_GradSub As System.Windows.Forms.Label
    Public WithEvents Frm_Graduation As System.Windows.Forms.GroupBox

End Class
