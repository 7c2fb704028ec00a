Partial Class frmCondSetting
    Inherits System.Windows.Forms.Form

    Public WithEvents TxtTestItem As System.Windows.Forms.TextBox
    Public WithEvents TxtMemo As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LblTestData As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents CmbSettingSelect As System.Windows.Forms.ComboBox
    Public WithEvents OptMultForce2 As System.Windows.Forms.RadioButton
    Public WithEvents OptMultForce1 As System.Windows.Forms.RadioButton
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Frame21 As System.Windows.Forms.GroupBox
    Public WithEvents CmbApriRate As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame18 As System.Windows.Forms.GroupBox
    Public WithEvents TxtMoveAvrage As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents TxtApriCount As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Frame29 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTestTime As System.Windows.Forms.TextBox
    Public WithEvents OptTestType1 As System.Windows.Forms.RadioButton
    Public WithEvents ChkStandControl As System.Windows.Forms.CheckBox
    Public WithEvents OptTestType2 As System.Windows.Forms.RadioButton
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame28 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents CmdSendCondition As System.Windows.Forms.Button
    Public WithEvents CmdRecvCondition As System.Windows.Forms.Button
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
End Class
