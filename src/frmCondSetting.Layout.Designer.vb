Partial Class frmCondSetting
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCondSetting))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame29 = New System.Windows.Forms.GroupBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.TxtTester = New System.Windows.Forms.TextBox
        Me.TxtTestItem = New System.Windows.Forms.TextBox
        Me.TxtMemo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblTestData = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbSettingSelect = New System.Windows.Forms.ComboBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Frame21 = New System.Windows.Forms.GroupBox
        Me.OptMultForce2 = New System.Windows.Forms.RadioButton
        Me.OptMultForce1 = New System.Windows.Forms.RadioButton
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Frame18 = New System.Windows.Forms.GroupBox
        Me.CmbApriRate = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.TxtMoveAvrage = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.TxtApriCount = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame28 = New System.Windows.Forms.GroupBox
        Me.TxtTestTime = New System.Windows.Forms.TextBox
        Me.OptTestType1 = New System.Windows.Forms.RadioButton
        Me.ChkStandControl = New System.Windows.Forms.CheckBox
        Me.OptTestType2 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame13 = New System.Windows.Forms.GroupBox
        Me.CmdSendCondition = New System.Windows.Forms.Button
        Me.CmdRecvCondition = New System.Windows.Forms.Button
        Me.Frame14 = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.FamCondition1 = New System.Windows.Forms.Panel
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.CmbTriggerSorce = New System.Windows.Forms.ComboBox
        Me.TxtTriggerDispl = New System.Windows.Forms.TextBox
        Me.TxtTriggerForce = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.LblDisplUnit2 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.LblForceUnit3 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me.TxtCompDispValue = New System.Windows.Forms.TextBox
        Me.CmbCompDispMove = New System.Windows.Forms.ComboBox
        Me.TxtCompForceValue = New System.Windows.Forms.TextBox
        Me.CmbCompForceMove = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.LblDisplUnit1 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LblForceUnit2 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.CmbReturnTest = New System.Windows.Forms.ComboBox
        Me.CmbTestDir = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.CmbTestMode = New System.Windows.Forms.ComboBox
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me.CmbCellCh = New System.Windows.Forms.ComboBox
        Me.TxtFullScal = New System.Windows.Forms.TextBox
        Me.LelNone1 = New System.Windows.Forms.Label
        Me.LblForceUnit1 = New System.Windows.Forms.Label
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me.CmbReturnSelect = New System.Windows.Forms.ComboBox
        Me.TxtManualSpeed = New System.Windows.Forms.TextBox
        Me.TxtReturnSpeed = New System.Windows.Forms.TextBox
        Me.TxtTestSpeed = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.FamCondition2 = New System.Windows.Forms.Panel
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.TxtTestCount = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Frame24 = New System.Windows.Forms.GroupBox
        Me.CmbFilterSelect = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Frame17 = New System.Windows.Forms.GroupBox
        Me.CmbBreakMove = New System.Windows.Forms.ComboBox
        Me.CmbBreakSence = New System.Windows.Forms.ComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Frame16 = New System.Windows.Forms.GroupBox
        Me.CmbMAvrTime = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Frame15 = New System.Windows.Forms.GroupBox
        Me.CmbLS2Move = New System.Windows.Forms.ComboBox
        Me.CmbLS1Move = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.FamCondition3 = New System.Windows.Forms.Panel
        Me.Frame23 = New System.Windows.Forms.GroupBox
        Me.CmbCH1CalibUnit = New System.Windows.Forms.ComboBox
        Me.TxtCH1FullScal = New System.Windows.Forms.TextBox
        Me.CmbCH1CellSenc = New System.Windows.Forms.ComboBox
        Me.TxtCH1ZeroPoint = New System.Windows.Forms.TextBox
        Me.TxtCH1CalPlus = New System.Windows.Forms.TextBox
        Me.TxtCH1CalMinus = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.LblForceUnit4 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Frame20 = New System.Windows.Forms.GroupBox
        Me.CmbCH3CalibUnit = New System.Windows.Forms.ComboBox
        Me.TxtCH3FullScal = New System.Windows.Forms.TextBox
        Me.CmbCH3CellSenc = New System.Windows.Forms.ComboBox
        Me.TxtCH3ZeroPoint = New System.Windows.Forms.TextBox
        Me.TxtCH3CalPlus = New System.Windows.Forms.TextBox
        Me.TxtCH3CalMinus = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.LblForceUnit6 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Frame19 = New System.Windows.Forms.GroupBox
        Me.CmbDisplSorce = New System.Windows.Forms.ComboBox
        Me.CmbRiniaSesolt = New System.Windows.Forms.ComboBox
        Me.TxtMaxStrok = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.LblDisplUnit3 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.LelRiniaUnit = New System.Windows.Forms.Label
        Me.Frame22 = New System.Windows.Forms.GroupBox
        Me.CmbCH2CalibUnit = New System.Windows.Forms.ComboBox
        Me.TxtCH2CalMinus = New System.Windows.Forms.TextBox
        Me.TxtCH2CalPlus = New System.Windows.Forms.TextBox
        Me.TxtCH2ZeroPoint = New System.Windows.Forms.TextBox
        Me.CmbCH2CellSenc = New System.Windows.Forms.ComboBox
        Me.TxtCH2FullScal = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.LblForceUnit5 = New System.Windows.Forms.Label
        Me.FamCondition4 = New System.Windows.Forms.Panel
        Me.Frame27 = New System.Windows.Forms.GroupBox
        Me.CmbForceUnitSelectOn = New System.Windows.Forms.ComboBox
        Me.CmbSampleRate = New System.Windows.Forms.ComboBox
        Me.CmbDispRate = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.LblDisplUnit4 = New System.Windows.Forms.Label
        Me.LblForceUnit7 = New System.Windows.Forms.Label
        Me.Frame25 = New System.Windows.Forms.GroupBox
        Me.CmbDeyutiRatio = New System.Windows.Forms.ComboBox
        Me.TxtMotorPulse = New System.Windows.Forms.TextBox
        Me.TxtEncoderPulse = New System.Windows.Forms.TextBox
        Me.TxtCompPulse = New System.Windows.Forms.TextBox
        Me.CmbScrewPitch = New System.Windows.Forms.ComboBox
        Me.CmbGearRatio = New System.Windows.Forms.ComboBox
        Me.CmbPulleyRatio = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Frame26 = New System.Windows.Forms.GroupBox
        Me.CmbCH1DAOut = New System.Windows.Forms.ComboBox
        Me.TxtCH1DAZeroPoint = New System.Windows.Forms.TextBox
        Me.CmbCH2DAOut = New System.Windows.Forms.ComboBox
        Me.TxtCH2DAZeroPoint = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.pv = New System.Windows.Forms.PrintPreviewDialog
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.Frame29.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame21.SuspendLayout()
        Me.Frame18.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame28.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me.FamCondition1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.FamCondition2.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.Frame24.SuspendLayout()
        Me.Frame17.SuspendLayout()
        Me.Frame16.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.FamCondition3.SuspendLayout()
        Me.Frame23.SuspendLayout()
        Me.Frame20.SuspendLayout()
        Me.Frame19.SuspendLayout()
        Me.Frame22.SuspendLayout()
        Me.FamCondition4.SuspendLayout()
        Me.Frame27.SuspendLayout()
        Me.Frame25.SuspendLayout()
        Me.Frame26.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame29
        '
        Me.Frame29.AccessibleDescription = Nothing
        Me.Frame29.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame29, "Frame29")
        Me.Frame29.BackColor = System.Drawing.SystemColors.Control
        Me.Frame29.BackgroundImage = Nothing
        Me.Frame29.Controls.Add(Me.Combo1)
        Me.Frame29.Controls.Add(Me.Label11)
        Me.Frame29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame29.Name = "Frame29"
        Me.Frame29.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame29, resources.GetString("Frame29.ToolTip"))
        '
        'Combo1
        '
        Me.Combo1.AccessibleDescription = Nothing
        Me.Combo1.AccessibleName = Nothing
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.BackgroundImage = Nothing
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Items.AddRange(New Object() {resources.GetString("Combo1.Items"), resources.GetString("Combo1.Items1"), resources.GetString("Combo1.Items2"), resources.GetString("Combo1.Items3")})
        Me.Combo1.Name = "Combo1"
        Me.Combo1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Combo1, resources.GetString("Combo1.ToolTip"))
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Frame2
        '
        Me.Frame2.AccessibleDescription = Nothing
        Me.Frame2.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.BackgroundImage = Nothing
        Me.Frame2.Controls.Add(Me.TxtTester)
        Me.Frame2.Controls.Add(Me.TxtTestItem)
        Me.Frame2.Controls.Add(Me.TxtMemo)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.LblTestData)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, resources.GetString("Frame2.ToolTip"))
        '
        'TxtTester
        '
        Me.TxtTester.AcceptsReturn = True
        Me.TxtTester.AccessibleDescription = Nothing
        Me.TxtTester.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTester, "TxtTester")
        Me.TxtTester.BackColor = System.Drawing.Color.White
        Me.TxtTester.BackgroundImage = Nothing
        Me.TxtTester.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTester.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTester.Name = "TxtTester"
        Me.ToolTip1.SetToolTip(Me.TxtTester, resources.GetString("TxtTester.ToolTip"))
        '
        'TxtTestItem
        '
        Me.TxtTestItem.AcceptsReturn = True
        Me.TxtTestItem.AccessibleDescription = Nothing
        Me.TxtTestItem.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTestItem, "TxtTestItem")
        Me.TxtTestItem.BackColor = System.Drawing.Color.White
        Me.TxtTestItem.BackgroundImage = Nothing
        Me.TxtTestItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTestItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTestItem.Name = "TxtTestItem"
        Me.ToolTip1.SetToolTip(Me.TxtTestItem, resources.GetString("TxtTestItem.ToolTip"))
        '
        'TxtMemo
        '
        Me.TxtMemo.AcceptsReturn = True
        Me.TxtMemo.AccessibleDescription = Nothing
        Me.TxtMemo.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMemo, "TxtMemo")
        Me.TxtMemo.BackColor = System.Drawing.Color.White
        Me.TxtMemo.BackgroundImage = Nothing
        Me.TxtMemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMemo.Name = "TxtMemo"
        Me.ToolTip1.SetToolTip(Me.TxtMemo, resources.GetString("TxtMemo.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'LblTestData
        '
        Me.LblTestData.AccessibleDescription = Nothing
        Me.LblTestData.AccessibleName = Nothing
        resources.ApplyResources(Me.LblTestData, "LblTestData")
        Me.LblTestData.BackColor = System.Drawing.SystemColors.Control
        Me.LblTestData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTestData.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTestData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTestData.Name = "LblTestData"
        Me.ToolTip1.SetToolTip(Me.LblTestData, resources.GetString("LblTestData.ToolTip"))
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'CmbSettingSelect
        '
        Me.CmbSettingSelect.AccessibleDescription = Nothing
        Me.CmbSettingSelect.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbSettingSelect, "CmbSettingSelect")
        Me.CmbSettingSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbSettingSelect.BackgroundImage = Nothing
        Me.CmbSettingSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbSettingSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSettingSelect.ForeColor = System.Drawing.Color.Black
        Me.CmbSettingSelect.Name = "CmbSettingSelect"
        Me.CmbSettingSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbSettingSelect, resources.GetString("CmbSettingSelect.ToolTip"))
        '
        'Frame4
        '
        Me.Frame4.AccessibleDescription = Nothing
        Me.Frame4.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.BackgroundImage = Nothing
        Me.Frame4.Controls.Add(Me.Frame21)
        Me.Frame4.Controls.Add(Me.Frame18)
        Me.Frame4.Controls.Add(Me.Frame8)
        Me.Frame4.Controls.Add(Me.Frame5)
        Me.Frame4.Controls.Add(Me.Frame28)
        Me.Frame4.ForeColor = System.Drawing.Color.Blue
        Me.Frame4.Name = "Frame4"
        Me.Frame4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame4, resources.GetString("Frame4.ToolTip"))
        '
        'Frame21
        '
        Me.Frame21.AccessibleDescription = Nothing
        Me.Frame21.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame21, "Frame21")
        Me.Frame21.BackColor = System.Drawing.SystemColors.Control
        Me.Frame21.BackgroundImage = Nothing
        Me.Frame21.Controls.Add(Me.OptMultForce2)
        Me.Frame21.Controls.Add(Me.OptMultForce1)
        Me.Frame21.Controls.Add(Me.Text1)
        Me.Frame21.ForeColor = System.Drawing.Color.Black
        Me.Frame21.Name = "Frame21"
        Me.Frame21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame21, resources.GetString("Frame21.ToolTip"))
        '
        'OptMultForce2
        '
        Me.OptMultForce2.AccessibleDescription = Nothing
        Me.OptMultForce2.AccessibleName = Nothing
        resources.ApplyResources(Me.OptMultForce2, "OptMultForce2")
        Me.OptMultForce2.BackColor = System.Drawing.SystemColors.Control
        Me.OptMultForce2.BackgroundImage = Nothing
        Me.OptMultForce2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptMultForce2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptMultForce2.Name = "OptMultForce2"
        Me.ToolTip1.SetToolTip(Me.OptMultForce2, resources.GetString("OptMultForce2.ToolTip"))
        Me.OptMultForce2.UseVisualStyleBackColor = False
        '
        'OptMultForce1
        '
        Me.OptMultForce1.AccessibleDescription = Nothing
        Me.OptMultForce1.AccessibleName = Nothing
        resources.ApplyResources(Me.OptMultForce1, "OptMultForce1")
        Me.OptMultForce1.BackColor = System.Drawing.SystemColors.Control
        Me.OptMultForce1.BackgroundImage = Nothing
        Me.OptMultForce1.Checked = True
        Me.OptMultForce1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptMultForce1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptMultForce1.Name = "OptMultForce1"
        Me.OptMultForce1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.OptMultForce1, resources.GetString("OptMultForce1.ToolTip"))
        Me.OptMultForce1.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.AccessibleDescription = Nothing
        Me.Text1.AccessibleName = Nothing
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BackgroundImage = Nothing
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Name = "Text1"
        Me.Text1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Text1, resources.GetString("Text1.ToolTip"))
        '
        'Frame18
        '
        Me.Frame18.AccessibleDescription = Nothing
        Me.Frame18.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame18, "Frame18")
        Me.Frame18.BackColor = System.Drawing.SystemColors.Control
        Me.Frame18.BackgroundImage = Nothing
        Me.Frame18.Controls.Add(Me.CmbApriRate)
        Me.Frame18.Controls.Add(Me.Label8)
        Me.Frame18.ForeColor = System.Drawing.Color.Black
        Me.Frame18.Name = "Frame18"
        Me.Frame18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame18, resources.GetString("Frame18.ToolTip"))
        '
        'CmbApriRate
        '
        Me.CmbApriRate.AccessibleDescription = Nothing
        Me.CmbApriRate.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbApriRate, "CmbApriRate")
        Me.CmbApriRate.BackColor = System.Drawing.SystemColors.Window
        Me.CmbApriRate.BackgroundImage = Nothing
        Me.CmbApriRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbApriRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbApriRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbApriRate.Name = "CmbApriRate"
        Me.CmbApriRate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbApriRate, resources.GetString("CmbApriRate.ToolTip"))
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Frame8
        '
        Me.Frame8.AccessibleDescription = Nothing
        Me.Frame8.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame8, "Frame8")
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.BackgroundImage = Nothing
        Me.Frame8.Controls.Add(Me.TxtMoveAvrage)
        Me.Frame8.Controls.Add(Me.Label5)
        Me.Frame8.ForeColor = System.Drawing.Color.Black
        Me.Frame8.Name = "Frame8"
        Me.Frame8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame8, resources.GetString("Frame8.ToolTip"))
        '
        'TxtMoveAvrage
        '
        Me.TxtMoveAvrage.AcceptsReturn = True
        Me.TxtMoveAvrage.AccessibleDescription = Nothing
        Me.TxtMoveAvrage.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMoveAvrage, "TxtMoveAvrage")
        Me.TxtMoveAvrage.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMoveAvrage.BackgroundImage = Nothing
        Me.TxtMoveAvrage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMoveAvrage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMoveAvrage.Name = "TxtMoveAvrage"
        Me.ToolTip1.SetToolTip(Me.TxtMoveAvrage, resources.GetString("TxtMoveAvrage.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Frame5
        '
        Me.Frame5.AccessibleDescription = Nothing
        Me.Frame5.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame5, "Frame5")
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.BackgroundImage = Nothing
        Me.Frame5.Controls.Add(Me.TxtApriCount)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.ForeColor = System.Drawing.Color.Black
        Me.Frame5.Name = "Frame5"
        Me.Frame5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame5, resources.GetString("Frame5.ToolTip"))
        '
        'TxtApriCount
        '
        Me.TxtApriCount.AcceptsReturn = True
        Me.TxtApriCount.AccessibleDescription = Nothing
        Me.TxtApriCount.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtApriCount, "TxtApriCount")
        Me.TxtApriCount.BackColor = System.Drawing.SystemColors.Window
        Me.TxtApriCount.BackgroundImage = Nothing
        Me.TxtApriCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtApriCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtApriCount.Name = "TxtApriCount"
        Me.ToolTip1.SetToolTip(Me.TxtApriCount, resources.GetString("TxtApriCount.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Frame28
        '
        Me.Frame28.AccessibleDescription = Nothing
        Me.Frame28.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame28, "Frame28")
        Me.Frame28.BackColor = System.Drawing.SystemColors.Control
        Me.Frame28.BackgroundImage = Nothing
        Me.Frame28.Controls.Add(Me.Frame29)
        Me.Frame28.Controls.Add(Me.TxtTestTime)
        Me.Frame28.Controls.Add(Me.OptTestType1)
        Me.Frame28.Controls.Add(Me.ChkStandControl)
        Me.Frame28.Controls.Add(Me.OptTestType2)
        Me.Frame28.Controls.Add(Me.Label4)
        Me.Frame28.ForeColor = System.Drawing.Color.Black
        Me.Frame28.Name = "Frame28"
        Me.Frame28.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame28, resources.GetString("Frame28.ToolTip"))
        '
        'TxtTestTime
        '
        Me.TxtTestTime.AcceptsReturn = True
        Me.TxtTestTime.AccessibleDescription = Nothing
        Me.TxtTestTime.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTestTime, "TxtTestTime")
        Me.TxtTestTime.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTestTime.BackgroundImage = Nothing
        Me.TxtTestTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTestTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTestTime.Name = "TxtTestTime"
        Me.ToolTip1.SetToolTip(Me.TxtTestTime, resources.GetString("TxtTestTime.ToolTip"))
        '
        'OptTestType1
        '
        Me.OptTestType1.AccessibleDescription = Nothing
        Me.OptTestType1.AccessibleName = Nothing
        resources.ApplyResources(Me.OptTestType1, "OptTestType1")
        Me.OptTestType1.BackColor = System.Drawing.SystemColors.Control
        Me.OptTestType1.BackgroundImage = Nothing
        Me.OptTestType1.Checked = True
        Me.OptTestType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptTestType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptTestType1.Name = "OptTestType1"
        Me.OptTestType1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.OptTestType1, resources.GetString("OptTestType1.ToolTip"))
        Me.OptTestType1.UseVisualStyleBackColor = False
        '
        'ChkStandControl
        '
        Me.ChkStandControl.AccessibleDescription = Nothing
        Me.ChkStandControl.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkStandControl, "ChkStandControl")
        Me.ChkStandControl.BackColor = System.Drawing.SystemColors.Control
        Me.ChkStandControl.BackgroundImage = Nothing
        Me.ChkStandControl.Checked = True
        Me.ChkStandControl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkStandControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkStandControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkStandControl.Name = "ChkStandControl"
        Me.ChkStandControl.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkStandControl, resources.GetString("ChkStandControl.ToolTip"))
        Me.ChkStandControl.UseVisualStyleBackColor = False
        '
        'OptTestType2
        '
        Me.OptTestType2.AccessibleDescription = Nothing
        Me.OptTestType2.AccessibleName = Nothing
        resources.ApplyResources(Me.OptTestType2, "OptTestType2")
        Me.OptTestType2.BackColor = System.Drawing.SystemColors.Control
        Me.OptTestType2.BackgroundImage = Nothing
        Me.OptTestType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptTestType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptTestType2.Name = "OptTestType2"
        Me.ToolTip1.SetToolTip(Me.OptTestType2, resources.GetString("OptTestType2.ToolTip"))
        Me.OptTestType2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Frame1
        '
        Me.Frame1.AccessibleDescription = Nothing
        Me.Frame1.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.BackgroundImage = Nothing
        Me.Frame1.Controls.Add(Me.Frame13)
        Me.Frame1.Controls.Add(Me.Frame14)
        Me.Frame1.Controls.Add(Me.FamCondition1)
        Me.Frame1.Controls.Add(Me.FamCondition2)
        Me.Frame1.Controls.Add(Me.FamCondition3)
        Me.Frame1.Controls.Add(Me.FamCondition4)
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame1, resources.GetString("Frame1.ToolTip"))
        '
        'Frame13
        '
        Me.Frame13.AccessibleDescription = Nothing
        Me.Frame13.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame13, "Frame13")
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.BackgroundImage = Nothing
        Me.Frame13.Controls.Add(Me.CmdSendCondition)
        Me.Frame13.Controls.Add(Me.CmdRecvCondition)
        Me.Frame13.ForeColor = System.Drawing.Color.Blue
        Me.Frame13.Name = "Frame13"
        Me.Frame13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame13, resources.GetString("Frame13.ToolTip"))
        '
        'CmdSendCondition
        '
        Me.CmdSendCondition.AccessibleDescription = Nothing
        Me.CmdSendCondition.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSendCondition, "CmdSendCondition")
        Me.CmdSendCondition.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSendCondition.BackgroundImage = Nothing
        Me.CmdSendCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSendCondition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSendCondition.Name = "CmdSendCondition"
        Me.CmdSendCondition.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdSendCondition, resources.GetString("CmdSendCondition.ToolTip"))
        Me.CmdSendCondition.UseVisualStyleBackColor = False
        '
        'CmdRecvCondition
        '
        Me.CmdRecvCondition.AccessibleDescription = Nothing
        Me.CmdRecvCondition.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdRecvCondition, "CmdRecvCondition")
        Me.CmdRecvCondition.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRecvCondition.BackgroundImage = Nothing
        Me.CmdRecvCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRecvCondition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRecvCondition.Name = "CmdRecvCondition"
        Me.CmdRecvCondition.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdRecvCondition, resources.GetString("CmdRecvCondition.ToolTip"))
        Me.CmdRecvCondition.UseVisualStyleBackColor = False
        '
        'Frame14
        '
        Me.Frame14.AccessibleDescription = Nothing
        Me.Frame14.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame14, "Frame14")
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.BackgroundImage = Nothing
        Me.Frame14.Controls.Add(Me.Label61)
        Me.Frame14.Controls.Add(Me.Label28)
        Me.Frame14.Controls.Add(Me.Label27)
        Me.Frame14.Controls.Add(Me.Label29)
        Me.Frame14.Controls.Add(Me.Label30)
        Me.Frame14.Controls.Add(Me.Label31)
        Me.Frame14.Controls.Add(Me.Label32)
        Me.Frame14.ForeColor = System.Drawing.Color.Blue
        Me.Frame14.Name = "Frame14"
        Me.Frame14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame14, resources.GetString("Frame14.ToolTip"))
        '
        'Label61
        '
        Me.Label61.AccessibleDescription = Nothing
        Me.Label61.AccessibleName = Nothing
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Name = "Label61"
        Me.ToolTip1.SetToolTip(Me.Label61, resources.GetString("Label61.ToolTip"))
        '
        'Label28
        '
        Me.Label28.AccessibleDescription = Nothing
        Me.Label28.AccessibleName = Nothing
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Yellow
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Name = "Label28"
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'Label27
        '
        Me.Label27.AccessibleDescription = Nothing
        Me.Label27.AccessibleName = Nothing
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Name = "Label27"
        Me.ToolTip1.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'Label29
        '
        Me.Label29.AccessibleDescription = Nothing
        Me.Label29.AccessibleName = Nothing
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'Label30
        '
        Me.Label30.AccessibleDescription = Nothing
        Me.Label30.AccessibleName = Nothing
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'Label31
        '
        Me.Label31.AccessibleDescription = Nothing
        Me.Label31.AccessibleName = Nothing
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Name = "Label31"
        Me.ToolTip1.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        '
        'Label32
        '
        Me.Label32.AccessibleDescription = Nothing
        Me.Label32.AccessibleName = Nothing
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.SystemColors.Window
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Name = "Label32"
        Me.ToolTip1.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
        '
        'FamCondition1
        '
        Me.FamCondition1.AccessibleDescription = Nothing
        Me.FamCondition1.AccessibleName = Nothing
        resources.ApplyResources(Me.FamCondition1, "FamCondition1")
        Me.FamCondition1.BackColor = System.Drawing.SystemColors.Control
        Me.FamCondition1.BackgroundImage = Nothing
        Me.FamCondition1.Controls.Add(Me.Frame3)
        Me.FamCondition1.Controls.Add(Me.Frame11)
        Me.FamCondition1.Controls.Add(Me.Frame7)
        Me.FamCondition1.Controls.Add(Me.Frame6)
        Me.FamCondition1.Controls.Add(Me.Frame10)
        Me.FamCondition1.Controls.Add(Me.Frame9)
        Me.FamCondition1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FamCondition1.Font = Nothing
        Me.FamCondition1.ForeColor = System.Drawing.Color.Blue
        Me.FamCondition1.Name = "FamCondition1"
        Me.ToolTip1.SetToolTip(Me.FamCondition1, resources.GetString("FamCondition1.ToolTip"))
        '
        'Frame3
        '
        Me.Frame3.AccessibleDescription = Nothing
        Me.Frame3.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame3, "Frame3")
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.BackgroundImage = Nothing
        Me.Frame3.Controls.Add(Me.CmbTriggerSorce)
        Me.Frame3.Controls.Add(Me.TxtTriggerDispl)
        Me.Frame3.Controls.Add(Me.TxtTriggerForce)
        Me.Frame3.Controls.Add(Me.Label35)
        Me.Frame3.Controls.Add(Me.LblDisplUnit2)
        Me.Frame3.Controls.Add(Me.Label34)
        Me.Frame3.Controls.Add(Me.LblForceUnit3)
        Me.Frame3.Controls.Add(Me.Label33)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Name = "Frame3"
        Me.Frame3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame3, resources.GetString("Frame3.ToolTip"))
        '
        'CmbTriggerSorce
        '
        Me.CmbTriggerSorce.AccessibleDescription = Nothing
        Me.CmbTriggerSorce.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbTriggerSorce, "CmbTriggerSorce")
        Me.CmbTriggerSorce.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTriggerSorce.BackgroundImage = Nothing
        Me.CmbTriggerSorce.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTriggerSorce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTriggerSorce.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTriggerSorce.Items.AddRange(New Object() {resources.GetString("CmbTriggerSorce.Items"), resources.GetString("CmbTriggerSorce.Items1"), resources.GetString("CmbTriggerSorce.Items2")})
        Me.CmbTriggerSorce.Name = "CmbTriggerSorce"
        Me.CmbTriggerSorce.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbTriggerSorce, resources.GetString("CmbTriggerSorce.ToolTip"))
        '
        'TxtTriggerDispl
        '
        Me.TxtTriggerDispl.AcceptsReturn = True
        Me.TxtTriggerDispl.AccessibleDescription = Nothing
        Me.TxtTriggerDispl.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTriggerDispl, "TxtTriggerDispl")
        Me.TxtTriggerDispl.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTriggerDispl.BackgroundImage = Nothing
        Me.TxtTriggerDispl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTriggerDispl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTriggerDispl.Name = "TxtTriggerDispl"
        Me.ToolTip1.SetToolTip(Me.TxtTriggerDispl, resources.GetString("TxtTriggerDispl.ToolTip"))
        '
        'TxtTriggerForce
        '
        Me.TxtTriggerForce.AcceptsReturn = True
        Me.TxtTriggerForce.AccessibleDescription = Nothing
        Me.TxtTriggerForce.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTriggerForce, "TxtTriggerForce")
        Me.TxtTriggerForce.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTriggerForce.BackgroundImage = Nothing
        Me.TxtTriggerForce.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTriggerForce.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTriggerForce.Name = "TxtTriggerForce"
        Me.ToolTip1.SetToolTip(Me.TxtTriggerForce, resources.GetString("TxtTriggerForce.ToolTip"))
        '
        'Label35
        '
        Me.Label35.AccessibleDescription = Nothing
        Me.Label35.AccessibleName = Nothing
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Name = "Label35"
        Me.ToolTip1.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'LblDisplUnit2
        '
        Me.LblDisplUnit2.AccessibleDescription = Nothing
        Me.LblDisplUnit2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit2, "LblDisplUnit2")
        Me.LblDisplUnit2.BackColor = System.Drawing.SystemColors.Control
        Me.LblDisplUnit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDisplUnit2.Name = "LblDisplUnit2"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit2, resources.GetString("LblDisplUnit2.ToolTip"))
        '
        'Label34
        '
        Me.Label34.AccessibleDescription = Nothing
        Me.Label34.AccessibleName = Nothing
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Name = "Label34"
        Me.ToolTip1.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        '
        'LblForceUnit3
        '
        Me.LblForceUnit3.AccessibleDescription = Nothing
        Me.LblForceUnit3.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit3, "LblForceUnit3")
        Me.LblForceUnit3.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit3.Name = "LblForceUnit3"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit3, resources.GetString("LblForceUnit3.ToolTip"))
        '
        'Label33
        '
        Me.Label33.AccessibleDescription = Nothing
        Me.Label33.AccessibleName = Nothing
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Name = "Label33"
        Me.ToolTip1.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'Frame11
        '
        Me.Frame11.AccessibleDescription = Nothing
        Me.Frame11.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame11, "Frame11")
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.BackgroundImage = Nothing
        Me.Frame11.Controls.Add(Me.TxtCompDispValue)
        Me.Frame11.Controls.Add(Me.CmbCompDispMove)
        Me.Frame11.Controls.Add(Me.TxtCompForceValue)
        Me.Frame11.Controls.Add(Me.CmbCompForceMove)
        Me.Frame11.Controls.Add(Me.Label25)
        Me.Frame11.Controls.Add(Me.LblDisplUnit1)
        Me.Frame11.Controls.Add(Me.Label24)
        Me.Frame11.Controls.Add(Me.Label23)
        Me.Frame11.Controls.Add(Me.LblForceUnit2)
        Me.Frame11.Controls.Add(Me.Label22)
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Name = "Frame11"
        Me.Frame11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame11, resources.GetString("Frame11.ToolTip"))
        '
        'TxtCompDispValue
        '
        Me.TxtCompDispValue.AcceptsReturn = True
        Me.TxtCompDispValue.AccessibleDescription = Nothing
        Me.TxtCompDispValue.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCompDispValue, "TxtCompDispValue")
        Me.TxtCompDispValue.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCompDispValue.BackgroundImage = Nothing
        Me.TxtCompDispValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCompDispValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCompDispValue.Name = "TxtCompDispValue"
        Me.ToolTip1.SetToolTip(Me.TxtCompDispValue, resources.GetString("TxtCompDispValue.ToolTip"))
        '
        'CmbCompDispMove
        '
        Me.CmbCompDispMove.AccessibleDescription = Nothing
        Me.CmbCompDispMove.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCompDispMove, "CmbCompDispMove")
        Me.CmbCompDispMove.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCompDispMove.BackgroundImage = Nothing
        Me.CmbCompDispMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCompDispMove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompDispMove.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCompDispMove.Items.AddRange(New Object() {resources.GetString("CmbCompDispMove.Items"), resources.GetString("CmbCompDispMove.Items1"), resources.GetString("CmbCompDispMove.Items2")})
        Me.CmbCompDispMove.Name = "CmbCompDispMove"
        Me.CmbCompDispMove.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCompDispMove, resources.GetString("CmbCompDispMove.ToolTip"))
        '
        'TxtCompForceValue
        '
        Me.TxtCompForceValue.AcceptsReturn = True
        Me.TxtCompForceValue.AccessibleDescription = Nothing
        Me.TxtCompForceValue.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCompForceValue, "TxtCompForceValue")
        Me.TxtCompForceValue.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCompForceValue.BackgroundImage = Nothing
        Me.TxtCompForceValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCompForceValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCompForceValue.Name = "TxtCompForceValue"
        Me.ToolTip1.SetToolTip(Me.TxtCompForceValue, resources.GetString("TxtCompForceValue.ToolTip"))
        '
        'CmbCompForceMove
        '
        Me.CmbCompForceMove.AccessibleDescription = Nothing
        Me.CmbCompForceMove.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCompForceMove, "CmbCompForceMove")
        Me.CmbCompForceMove.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCompForceMove.BackgroundImage = Nothing
        Me.CmbCompForceMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCompForceMove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompForceMove.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCompForceMove.Name = "CmbCompForceMove"
        Me.CmbCompForceMove.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCompForceMove, resources.GetString("CmbCompForceMove.ToolTip"))
        '
        'Label25
        '
        Me.Label25.AccessibleDescription = Nothing
        Me.Label25.AccessibleName = Nothing
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'LblDisplUnit1
        '
        Me.LblDisplUnit1.AccessibleDescription = Nothing
        Me.LblDisplUnit1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit1, "LblDisplUnit1")
        Me.LblDisplUnit1.BackColor = System.Drawing.SystemColors.Control
        Me.LblDisplUnit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDisplUnit1.Name = "LblDisplUnit1"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit1, resources.GetString("LblDisplUnit1.ToolTip"))
        '
        'Label24
        '
        Me.Label24.AccessibleDescription = Nothing
        Me.Label24.AccessibleName = Nothing
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'Label23
        '
        Me.Label23.AccessibleDescription = Nothing
        Me.Label23.AccessibleName = Nothing
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'LblForceUnit2
        '
        Me.LblForceUnit2.AccessibleDescription = Nothing
        Me.LblForceUnit2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit2, "LblForceUnit2")
        Me.LblForceUnit2.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit2.Name = "LblForceUnit2"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit2, resources.GetString("LblForceUnit2.ToolTip"))
        '
        'Label22
        '
        Me.Label22.AccessibleDescription = Nothing
        Me.Label22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Frame7
        '
        Me.Frame7.AccessibleDescription = Nothing
        Me.Frame7.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame7, "Frame7")
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.BackgroundImage = Nothing
        Me.Frame7.Controls.Add(Me.CmbReturnTest)
        Me.Frame7.Controls.Add(Me.CmbTestDir)
        Me.Frame7.Controls.Add(Me.Label13)
        Me.Frame7.Controls.Add(Me.Label12)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Name = "Frame7"
        Me.Frame7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame7, resources.GetString("Frame7.ToolTip"))
        '
        'CmbReturnTest
        '
        Me.CmbReturnTest.AccessibleDescription = Nothing
        Me.CmbReturnTest.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbReturnTest, "CmbReturnTest")
        Me.CmbReturnTest.BackColor = System.Drawing.SystemColors.Window
        Me.CmbReturnTest.BackgroundImage = Nothing
        Me.CmbReturnTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbReturnTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReturnTest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbReturnTest.Name = "CmbReturnTest"
        Me.CmbReturnTest.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbReturnTest, resources.GetString("CmbReturnTest.ToolTip"))
        '
        'CmbTestDir
        '
        Me.CmbTestDir.AccessibleDescription = Nothing
        Me.CmbTestDir.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbTestDir, "CmbTestDir")
        Me.CmbTestDir.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTestDir.BackgroundImage = Nothing
        Me.CmbTestDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTestDir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTestDir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTestDir.Name = "CmbTestDir"
        Me.CmbTestDir.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbTestDir, resources.GetString("CmbTestDir.ToolTip"))
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'Frame6
        '
        Me.Frame6.AccessibleDescription = Nothing
        Me.Frame6.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame6, "Frame6")
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.BackgroundImage = Nothing
        Me.Frame6.Controls.Add(Me.CmbTestMode)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Name = "Frame6"
        Me.Frame6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame6, resources.GetString("Frame6.ToolTip"))
        '
        'CmbTestMode
        '
        Me.CmbTestMode.AccessibleDescription = Nothing
        Me.CmbTestMode.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbTestMode, "CmbTestMode")
        Me.CmbTestMode.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTestMode.BackgroundImage = Nothing
        Me.CmbTestMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTestMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTestMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTestMode.Items.AddRange(New Object() {resources.GetString("CmbTestMode.Items"), resources.GetString("CmbTestMode.Items1")})
        Me.CmbTestMode.Name = "CmbTestMode"
        Me.CmbTestMode.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbTestMode, resources.GetString("CmbTestMode.ToolTip"))
        '
        'Frame10
        '
        Me.Frame10.AccessibleDescription = Nothing
        Me.Frame10.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame10, "Frame10")
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.BackgroundImage = Nothing
        Me.Frame10.Controls.Add(Me.CmbCellCh)
        Me.Frame10.Controls.Add(Me.TxtFullScal)
        Me.Frame10.Controls.Add(Me.LelNone1)
        Me.Frame10.Controls.Add(Me.LblForceUnit1)
        Me.Frame10.ForeColor = System.Drawing.Color.Black
        Me.Frame10.Name = "Frame10"
        Me.Frame10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame10, resources.GetString("Frame10.ToolTip"))
        '
        'CmbCellCh
        '
        Me.CmbCellCh.AccessibleDescription = Nothing
        Me.CmbCellCh.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCellCh, "CmbCellCh")
        Me.CmbCellCh.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCellCh.BackgroundImage = Nothing
        Me.CmbCellCh.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCellCh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCellCh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCellCh.Name = "CmbCellCh"
        Me.CmbCellCh.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCellCh, resources.GetString("CmbCellCh.ToolTip"))
        '
        'TxtFullScal
        '
        Me.TxtFullScal.AcceptsReturn = True
        Me.TxtFullScal.AccessibleDescription = Nothing
        Me.TxtFullScal.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtFullScal, "TxtFullScal")
        Me.TxtFullScal.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFullScal.BackgroundImage = Nothing
        Me.TxtFullScal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtFullScal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFullScal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFullScal.Name = "TxtFullScal"
        Me.TxtFullScal.ReadOnly = True
        Me.TxtFullScal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtFullScal, resources.GetString("TxtFullScal.ToolTip"))
        '
        'LelNone1
        '
        Me.LelNone1.AccessibleDescription = Nothing
        Me.LelNone1.AccessibleName = Nothing
        resources.ApplyResources(Me.LelNone1, "LelNone1")
        Me.LelNone1.BackColor = System.Drawing.SystemColors.Control
        Me.LelNone1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LelNone1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LelNone1.Name = "LelNone1"
        Me.ToolTip1.SetToolTip(Me.LelNone1, resources.GetString("LelNone1.ToolTip"))
        '
        'LblForceUnit1
        '
        Me.LblForceUnit1.AccessibleDescription = Nothing
        Me.LblForceUnit1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit1, "LblForceUnit1")
        Me.LblForceUnit1.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit1.Name = "LblForceUnit1"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit1, resources.GetString("LblForceUnit1.ToolTip"))
        '
        'Frame9
        '
        Me.Frame9.AccessibleDescription = Nothing
        Me.Frame9.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame9, "Frame9")
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.BackgroundImage = Nothing
        Me.Frame9.Controls.Add(Me.CmbReturnSelect)
        Me.Frame9.Controls.Add(Me.TxtManualSpeed)
        Me.Frame9.Controls.Add(Me.TxtReturnSpeed)
        Me.Frame9.Controls.Add(Me.TxtTestSpeed)
        Me.Frame9.Controls.Add(Me.Label21)
        Me.Frame9.Controls.Add(Me.Label19)
        Me.Frame9.Controls.Add(Me.Label18)
        Me.Frame9.Controls.Add(Me.Label17)
        Me.Frame9.Controls.Add(Me.Label16)
        Me.Frame9.Controls.Add(Me.Label15)
        Me.Frame9.Controls.Add(Me.Label14)
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Name = "Frame9"
        Me.Frame9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame9, resources.GetString("Frame9.ToolTip"))
        '
        'CmbReturnSelect
        '
        Me.CmbReturnSelect.AccessibleDescription = Nothing
        Me.CmbReturnSelect.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbReturnSelect, "CmbReturnSelect")
        Me.CmbReturnSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbReturnSelect.BackgroundImage = Nothing
        Me.CmbReturnSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbReturnSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReturnSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbReturnSelect.Items.AddRange(New Object() {resources.GetString("CmbReturnSelect.Items"), resources.GetString("CmbReturnSelect.Items1"), resources.GetString("CmbReturnSelect.Items2")})
        Me.CmbReturnSelect.Name = "CmbReturnSelect"
        Me.CmbReturnSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbReturnSelect, resources.GetString("CmbReturnSelect.ToolTip"))
        '
        'TxtManualSpeed
        '
        Me.TxtManualSpeed.AcceptsReturn = True
        Me.TxtManualSpeed.AccessibleDescription = Nothing
        Me.TxtManualSpeed.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtManualSpeed, "TxtManualSpeed")
        Me.TxtManualSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.TxtManualSpeed.BackgroundImage = Nothing
        Me.TxtManualSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtManualSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtManualSpeed.Name = "TxtManualSpeed"
        Me.ToolTip1.SetToolTip(Me.TxtManualSpeed, resources.GetString("TxtManualSpeed.ToolTip"))
        '
        'TxtReturnSpeed
        '
        Me.TxtReturnSpeed.AcceptsReturn = True
        Me.TxtReturnSpeed.AccessibleDescription = Nothing
        Me.TxtReturnSpeed.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtReturnSpeed, "TxtReturnSpeed")
        Me.TxtReturnSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.TxtReturnSpeed.BackgroundImage = Nothing
        Me.TxtReturnSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtReturnSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtReturnSpeed.Name = "TxtReturnSpeed"
        Me.ToolTip1.SetToolTip(Me.TxtReturnSpeed, resources.GetString("TxtReturnSpeed.ToolTip"))
        '
        'TxtTestSpeed
        '
        Me.TxtTestSpeed.AcceptsReturn = True
        Me.TxtTestSpeed.AccessibleDescription = Nothing
        Me.TxtTestSpeed.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTestSpeed, "TxtTestSpeed")
        Me.TxtTestSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTestSpeed.BackgroundImage = Nothing
        Me.TxtTestSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTestSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTestSpeed.Name = "TxtTestSpeed"
        Me.ToolTip1.SetToolTip(Me.TxtTestSpeed, resources.GetString("TxtTestSpeed.ToolTip"))
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = Nothing
        Me.Label21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Name = "Label21"
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = Nothing
        Me.Label19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'FamCondition2
        '
        Me.FamCondition2.AccessibleDescription = Nothing
        Me.FamCondition2.AccessibleName = Nothing
        resources.ApplyResources(Me.FamCondition2, "FamCondition2")
        Me.FamCondition2.BackColor = System.Drawing.SystemColors.Control
        Me.FamCondition2.BackgroundImage = Nothing
        Me.FamCondition2.Controls.Add(Me.Frame12)
        Me.FamCondition2.Controls.Add(Me.Frame24)
        Me.FamCondition2.Controls.Add(Me.Frame17)
        Me.FamCondition2.Controls.Add(Me.Frame16)
        Me.FamCondition2.Controls.Add(Me.Frame15)
        Me.FamCondition2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FamCondition2.ForeColor = System.Drawing.Color.Blue
        Me.FamCondition2.Name = "FamCondition2"
        Me.ToolTip1.SetToolTip(Me.FamCondition2, resources.GetString("FamCondition2.ToolTip"))
        '
        'Frame12
        '
        Me.Frame12.AccessibleDescription = Nothing
        Me.Frame12.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame12, "Frame12")
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.BackgroundImage = Nothing
        Me.Frame12.Controls.Add(Me.TxtTestCount)
        Me.Frame12.Controls.Add(Me.Label26)
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Name = "Frame12"
        Me.Frame12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame12, resources.GetString("Frame12.ToolTip"))
        '
        'TxtTestCount
        '
        Me.TxtTestCount.AcceptsReturn = True
        Me.TxtTestCount.AccessibleDescription = Nothing
        Me.TxtTestCount.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtTestCount, "TxtTestCount")
        Me.TxtTestCount.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTestCount.BackgroundImage = Nothing
        Me.TxtTestCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTestCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTestCount.Name = "TxtTestCount"
        Me.ToolTip1.SetToolTip(Me.TxtTestCount, resources.GetString("TxtTestCount.ToolTip"))
        '
        'Label26
        '
        Me.Label26.AccessibleDescription = Nothing
        Me.Label26.AccessibleName = Nothing
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Name = "Label26"
        Me.ToolTip1.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'Frame24
        '
        Me.Frame24.AccessibleDescription = Nothing
        Me.Frame24.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame24, "Frame24")
        Me.Frame24.BackColor = System.Drawing.SystemColors.Control
        Me.Frame24.BackgroundImage = Nothing
        Me.Frame24.Controls.Add(Me.CmbFilterSelect)
        Me.Frame24.Controls.Add(Me.Label9)
        Me.Frame24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame24.Name = "Frame24"
        Me.Frame24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame24, resources.GetString("Frame24.ToolTip"))
        '
        'CmbFilterSelect
        '
        Me.CmbFilterSelect.AccessibleDescription = Nothing
        Me.CmbFilterSelect.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbFilterSelect, "CmbFilterSelect")
        Me.CmbFilterSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbFilterSelect.BackgroundImage = Nothing
        Me.CmbFilterSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbFilterSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFilterSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbFilterSelect.Name = "CmbFilterSelect"
        Me.CmbFilterSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbFilterSelect, resources.GetString("CmbFilterSelect.ToolTip"))
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'Frame17
        '
        Me.Frame17.AccessibleDescription = Nothing
        Me.Frame17.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame17, "Frame17")
        Me.Frame17.BackColor = System.Drawing.SystemColors.Control
        Me.Frame17.BackgroundImage = Nothing
        Me.Frame17.Controls.Add(Me.CmbBreakMove)
        Me.Frame17.Controls.Add(Me.CmbBreakSence)
        Me.Frame17.Controls.Add(Me.Label73)
        Me.Frame17.Controls.Add(Me.Label40)
        Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame17.Name = "Frame17"
        Me.Frame17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame17, resources.GetString("Frame17.ToolTip"))
        '
        'CmbBreakMove
        '
        Me.CmbBreakMove.AccessibleDescription = Nothing
        Me.CmbBreakMove.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbBreakMove, "CmbBreakMove")
        Me.CmbBreakMove.BackColor = System.Drawing.SystemColors.Window
        Me.CmbBreakMove.BackgroundImage = Nothing
        Me.CmbBreakMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbBreakMove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBreakMove.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbBreakMove.Name = "CmbBreakMove"
        Me.CmbBreakMove.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbBreakMove, resources.GetString("CmbBreakMove.ToolTip"))
        '
        'CmbBreakSence
        '
        Me.CmbBreakSence.AccessibleDescription = Nothing
        Me.CmbBreakSence.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbBreakSence, "CmbBreakSence")
        Me.CmbBreakSence.BackColor = System.Drawing.SystemColors.Window
        Me.CmbBreakSence.BackgroundImage = Nothing
        Me.CmbBreakSence.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbBreakSence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBreakSence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbBreakSence.Name = "CmbBreakSence"
        Me.CmbBreakSence.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbBreakSence, resources.GetString("CmbBreakSence.ToolTip"))
        '
        'Label73
        '
        Me.Label73.AccessibleDescription = Nothing
        Me.Label73.AccessibleName = Nothing
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.SystemColors.Control
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Name = "Label73"
        Me.ToolTip1.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        '
        'Label40
        '
        Me.Label40.AccessibleDescription = Nothing
        Me.Label40.AccessibleName = Nothing
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Name = "Label40"
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'Frame16
        '
        Me.Frame16.AccessibleDescription = Nothing
        Me.Frame16.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame16, "Frame16")
        Me.Frame16.BackColor = System.Drawing.SystemColors.Control
        Me.Frame16.BackgroundImage = Nothing
        Me.Frame16.Controls.Add(Me.CmbMAvrTime)
        Me.Frame16.Controls.Add(Me.Label39)
        Me.Frame16.Controls.Add(Me.Label38)
        Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame16.Name = "Frame16"
        Me.Frame16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame16, resources.GetString("Frame16.ToolTip"))
        '
        'CmbMAvrTime
        '
        Me.CmbMAvrTime.AccessibleDescription = Nothing
        Me.CmbMAvrTime.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbMAvrTime, "CmbMAvrTime")
        Me.CmbMAvrTime.BackColor = System.Drawing.SystemColors.Window
        Me.CmbMAvrTime.BackgroundImage = Nothing
        Me.CmbMAvrTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbMAvrTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMAvrTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbMAvrTime.Name = "CmbMAvrTime"
        Me.CmbMAvrTime.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbMAvrTime, resources.GetString("CmbMAvrTime.ToolTip"))
        '
        'Label39
        '
        Me.Label39.AccessibleDescription = Nothing
        Me.Label39.AccessibleName = Nothing
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Name = "Label39"
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'Label38
        '
        Me.Label38.AccessibleDescription = Nothing
        Me.Label38.AccessibleName = Nothing
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Name = "Label38"
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        '
        'Frame15
        '
        Me.Frame15.AccessibleDescription = Nothing
        Me.Frame15.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame15, "Frame15")
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.BackgroundImage = Nothing
        Me.Frame15.Controls.Add(Me.CmbLS2Move)
        Me.Frame15.Controls.Add(Me.CmbLS1Move)
        Me.Frame15.Controls.Add(Me.Label37)
        Me.Frame15.Controls.Add(Me.Label36)
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Name = "Frame15"
        Me.Frame15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame15, resources.GetString("Frame15.ToolTip"))
        '
        'CmbLS2Move
        '
        Me.CmbLS2Move.AccessibleDescription = Nothing
        Me.CmbLS2Move.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbLS2Move, "CmbLS2Move")
        Me.CmbLS2Move.BackColor = System.Drawing.SystemColors.Window
        Me.CmbLS2Move.BackgroundImage = Nothing
        Me.CmbLS2Move.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbLS2Move.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLS2Move.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbLS2Move.Name = "CmbLS2Move"
        Me.CmbLS2Move.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbLS2Move, resources.GetString("CmbLS2Move.ToolTip"))
        '
        'CmbLS1Move
        '
        Me.CmbLS1Move.AccessibleDescription = Nothing
        Me.CmbLS1Move.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbLS1Move, "CmbLS1Move")
        Me.CmbLS1Move.BackColor = System.Drawing.SystemColors.Window
        Me.CmbLS1Move.BackgroundImage = Nothing
        Me.CmbLS1Move.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbLS1Move.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLS1Move.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbLS1Move.Name = "CmbLS1Move"
        Me.CmbLS1Move.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbLS1Move, resources.GetString("CmbLS1Move.ToolTip"))
        '
        'Label37
        '
        Me.Label37.AccessibleDescription = Nothing
        Me.Label37.AccessibleName = Nothing
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Name = "Label37"
        Me.ToolTip1.SetToolTip(Me.Label37, resources.GetString("Label37.ToolTip"))
        '
        'Label36
        '
        Me.Label36.AccessibleDescription = Nothing
        Me.Label36.AccessibleName = Nothing
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Name = "Label36"
        Me.ToolTip1.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        '
        'FamCondition3
        '
        Me.FamCondition3.AccessibleDescription = Nothing
        Me.FamCondition3.AccessibleName = Nothing
        resources.ApplyResources(Me.FamCondition3, "FamCondition3")
        Me.FamCondition3.BackColor = System.Drawing.SystemColors.Control
        Me.FamCondition3.BackgroundImage = Nothing
        Me.FamCondition3.Controls.Add(Me.Frame23)
        Me.FamCondition3.Controls.Add(Me.Frame20)
        Me.FamCondition3.Controls.Add(Me.Frame19)
        Me.FamCondition3.Controls.Add(Me.Frame22)
        Me.FamCondition3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FamCondition3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FamCondition3.Name = "FamCondition3"
        Me.ToolTip1.SetToolTip(Me.FamCondition3, resources.GetString("FamCondition3.ToolTip"))
        '
        'Frame23
        '
        Me.Frame23.AccessibleDescription = Nothing
        Me.Frame23.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame23, "Frame23")
        Me.Frame23.BackColor = System.Drawing.SystemColors.Control
        Me.Frame23.BackgroundImage = Nothing
        Me.Frame23.Controls.Add(Me.CmbCH1CalibUnit)
        Me.Frame23.Controls.Add(Me.TxtCH1FullScal)
        Me.Frame23.Controls.Add(Me.CmbCH1CellSenc)
        Me.Frame23.Controls.Add(Me.TxtCH1ZeroPoint)
        Me.Frame23.Controls.Add(Me.TxtCH1CalPlus)
        Me.Frame23.Controls.Add(Me.TxtCH1CalMinus)
        Me.Frame23.Controls.Add(Me.Label74)
        Me.Frame23.Controls.Add(Me.LblForceUnit4)
        Me.Frame23.Controls.Add(Me.Label58)
        Me.Frame23.Controls.Add(Me.Label57)
        Me.Frame23.Controls.Add(Me.Label56)
        Me.Frame23.Controls.Add(Me.Label55)
        Me.Frame23.Controls.Add(Me.Label54)
        Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame23.Name = "Frame23"
        Me.Frame23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame23, resources.GetString("Frame23.ToolTip"))
        '
        'CmbCH1CalibUnit
        '
        Me.CmbCH1CalibUnit.AccessibleDescription = Nothing
        Me.CmbCH1CalibUnit.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH1CalibUnit, "CmbCH1CalibUnit")
        Me.CmbCH1CalibUnit.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH1CalibUnit.BackgroundImage = Nothing
        Me.CmbCH1CalibUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH1CalibUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH1CalibUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH1CalibUnit.Name = "CmbCH1CalibUnit"
        Me.CmbCH1CalibUnit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH1CalibUnit, resources.GetString("CmbCH1CalibUnit.ToolTip"))
        '
        'TxtCH1FullScal
        '
        Me.TxtCH1FullScal.AcceptsReturn = True
        Me.TxtCH1FullScal.AccessibleDescription = Nothing
        Me.TxtCH1FullScal.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH1FullScal, "TxtCH1FullScal")
        Me.TxtCH1FullScal.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH1FullScal.BackgroundImage = Nothing
        Me.TxtCH1FullScal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH1FullScal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH1FullScal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH1FullScal.Name = "TxtCH1FullScal"
        Me.TxtCH1FullScal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH1FullScal, resources.GetString("TxtCH1FullScal.ToolTip"))
        '
        'CmbCH1CellSenc
        '
        Me.CmbCH1CellSenc.AccessibleDescription = Nothing
        Me.CmbCH1CellSenc.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH1CellSenc, "CmbCH1CellSenc")
        Me.CmbCH1CellSenc.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH1CellSenc.BackgroundImage = Nothing
        Me.CmbCH1CellSenc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH1CellSenc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH1CellSenc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH1CellSenc.Name = "CmbCH1CellSenc"
        Me.CmbCH1CellSenc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH1CellSenc, resources.GetString("CmbCH1CellSenc.ToolTip"))
        '
        'TxtCH1ZeroPoint
        '
        Me.TxtCH1ZeroPoint.AcceptsReturn = True
        Me.TxtCH1ZeroPoint.AccessibleDescription = Nothing
        Me.TxtCH1ZeroPoint.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH1ZeroPoint, "TxtCH1ZeroPoint")
        Me.TxtCH1ZeroPoint.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH1ZeroPoint.BackgroundImage = Nothing
        Me.TxtCH1ZeroPoint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH1ZeroPoint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH1ZeroPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH1ZeroPoint.Name = "TxtCH1ZeroPoint"
        Me.TxtCH1ZeroPoint.ReadOnly = True
        Me.TxtCH1ZeroPoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH1ZeroPoint, resources.GetString("TxtCH1ZeroPoint.ToolTip"))
        '
        'TxtCH1CalPlus
        '
        Me.TxtCH1CalPlus.AcceptsReturn = True
        Me.TxtCH1CalPlus.AccessibleDescription = Nothing
        Me.TxtCH1CalPlus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH1CalPlus, "TxtCH1CalPlus")
        Me.TxtCH1CalPlus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH1CalPlus.BackgroundImage = Nothing
        Me.TxtCH1CalPlus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH1CalPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH1CalPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH1CalPlus.Name = "TxtCH1CalPlus"
        Me.TxtCH1CalPlus.ReadOnly = True
        Me.TxtCH1CalPlus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH1CalPlus, resources.GetString("TxtCH1CalPlus.ToolTip"))
        '
        'TxtCH1CalMinus
        '
        Me.TxtCH1CalMinus.AcceptsReturn = True
        Me.TxtCH1CalMinus.AccessibleDescription = Nothing
        Me.TxtCH1CalMinus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH1CalMinus, "TxtCH1CalMinus")
        Me.TxtCH1CalMinus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH1CalMinus.BackgroundImage = Nothing
        Me.TxtCH1CalMinus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH1CalMinus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH1CalMinus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH1CalMinus.Name = "TxtCH1CalMinus"
        Me.TxtCH1CalMinus.ReadOnly = True
        Me.TxtCH1CalMinus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH1CalMinus, resources.GetString("TxtCH1CalMinus.ToolTip"))
        '
        'Label74
        '
        Me.Label74.AccessibleDescription = Nothing
        Me.Label74.AccessibleName = Nothing
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Name = "Label74"
        Me.ToolTip1.SetToolTip(Me.Label74, resources.GetString("Label74.ToolTip"))
        '
        'LblForceUnit4
        '
        Me.LblForceUnit4.AccessibleDescription = Nothing
        Me.LblForceUnit4.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit4, "LblForceUnit4")
        Me.LblForceUnit4.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit4.Name = "LblForceUnit4"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit4, resources.GetString("LblForceUnit4.ToolTip"))
        '
        'Label58
        '
        Me.Label58.AccessibleDescription = Nothing
        Me.Label58.AccessibleName = Nothing
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Name = "Label58"
        Me.ToolTip1.SetToolTip(Me.Label58, resources.GetString("Label58.ToolTip"))
        '
        'Label57
        '
        Me.Label57.AccessibleDescription = Nothing
        Me.Label57.AccessibleName = Nothing
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Name = "Label57"
        Me.ToolTip1.SetToolTip(Me.Label57, resources.GetString("Label57.ToolTip"))
        '
        'Label56
        '
        Me.Label56.AccessibleDescription = Nothing
        Me.Label56.AccessibleName = Nothing
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Name = "Label56"
        Me.ToolTip1.SetToolTip(Me.Label56, resources.GetString("Label56.ToolTip"))
        '
        'Label55
        '
        Me.Label55.AccessibleDescription = Nothing
        Me.Label55.AccessibleName = Nothing
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Name = "Label55"
        Me.ToolTip1.SetToolTip(Me.Label55, resources.GetString("Label55.ToolTip"))
        '
        'Label54
        '
        Me.Label54.AccessibleDescription = Nothing
        Me.Label54.AccessibleName = Nothing
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Name = "Label54"
        Me.ToolTip1.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        '
        'Frame20
        '
        Me.Frame20.AccessibleDescription = Nothing
        Me.Frame20.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame20, "Frame20")
        Me.Frame20.BackColor = System.Drawing.SystemColors.Control
        Me.Frame20.BackgroundImage = Nothing
        Me.Frame20.Controls.Add(Me.CmbCH3CalibUnit)
        Me.Frame20.Controls.Add(Me.TxtCH3FullScal)
        Me.Frame20.Controls.Add(Me.CmbCH3CellSenc)
        Me.Frame20.Controls.Add(Me.TxtCH3ZeroPoint)
        Me.Frame20.Controls.Add(Me.TxtCH3CalPlus)
        Me.Frame20.Controls.Add(Me.TxtCH3CalMinus)
        Me.Frame20.Controls.Add(Me.Label75)
        Me.Frame20.Controls.Add(Me.LblForceUnit6)
        Me.Frame20.Controls.Add(Me.Label46)
        Me.Frame20.Controls.Add(Me.Label41)
        Me.Frame20.Controls.Add(Me.Label42)
        Me.Frame20.Controls.Add(Me.Label43)
        Me.Frame20.Controls.Add(Me.Label44)
        Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame20.Name = "Frame20"
        Me.Frame20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame20, resources.GetString("Frame20.ToolTip"))
        '
        'CmbCH3CalibUnit
        '
        Me.CmbCH3CalibUnit.AccessibleDescription = Nothing
        Me.CmbCH3CalibUnit.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH3CalibUnit, "CmbCH3CalibUnit")
        Me.CmbCH3CalibUnit.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH3CalibUnit.BackgroundImage = Nothing
        Me.CmbCH3CalibUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH3CalibUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH3CalibUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH3CalibUnit.Name = "CmbCH3CalibUnit"
        Me.CmbCH3CalibUnit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH3CalibUnit, resources.GetString("CmbCH3CalibUnit.ToolTip"))
        '
        'TxtCH3FullScal
        '
        Me.TxtCH3FullScal.AcceptsReturn = True
        Me.TxtCH3FullScal.AccessibleDescription = Nothing
        Me.TxtCH3FullScal.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH3FullScal, "TxtCH3FullScal")
        Me.TxtCH3FullScal.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH3FullScal.BackgroundImage = Nothing
        Me.TxtCH3FullScal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH3FullScal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH3FullScal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH3FullScal.Name = "TxtCH3FullScal"
        Me.TxtCH3FullScal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH3FullScal, resources.GetString("TxtCH3FullScal.ToolTip"))
        '
        'CmbCH3CellSenc
        '
        Me.CmbCH3CellSenc.AccessibleDescription = Nothing
        Me.CmbCH3CellSenc.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH3CellSenc, "CmbCH3CellSenc")
        Me.CmbCH3CellSenc.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH3CellSenc.BackgroundImage = Nothing
        Me.CmbCH3CellSenc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH3CellSenc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH3CellSenc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH3CellSenc.Name = "CmbCH3CellSenc"
        Me.CmbCH3CellSenc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH3CellSenc, resources.GetString("CmbCH3CellSenc.ToolTip"))
        '
        'TxtCH3ZeroPoint
        '
        Me.TxtCH3ZeroPoint.AcceptsReturn = True
        Me.TxtCH3ZeroPoint.AccessibleDescription = Nothing
        Me.TxtCH3ZeroPoint.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH3ZeroPoint, "TxtCH3ZeroPoint")
        Me.TxtCH3ZeroPoint.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH3ZeroPoint.BackgroundImage = Nothing
        Me.TxtCH3ZeroPoint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH3ZeroPoint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH3ZeroPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH3ZeroPoint.Name = "TxtCH3ZeroPoint"
        Me.TxtCH3ZeroPoint.ReadOnly = True
        Me.TxtCH3ZeroPoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH3ZeroPoint, resources.GetString("TxtCH3ZeroPoint.ToolTip"))
        '
        'TxtCH3CalPlus
        '
        Me.TxtCH3CalPlus.AcceptsReturn = True
        Me.TxtCH3CalPlus.AccessibleDescription = Nothing
        Me.TxtCH3CalPlus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH3CalPlus, "TxtCH3CalPlus")
        Me.TxtCH3CalPlus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH3CalPlus.BackgroundImage = Nothing
        Me.TxtCH3CalPlus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH3CalPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH3CalPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH3CalPlus.Name = "TxtCH3CalPlus"
        Me.TxtCH3CalPlus.ReadOnly = True
        Me.TxtCH3CalPlus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH3CalPlus, resources.GetString("TxtCH3CalPlus.ToolTip"))
        '
        'TxtCH3CalMinus
        '
        Me.TxtCH3CalMinus.AcceptsReturn = True
        Me.TxtCH3CalMinus.AccessibleDescription = Nothing
        Me.TxtCH3CalMinus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH3CalMinus, "TxtCH3CalMinus")
        Me.TxtCH3CalMinus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH3CalMinus.BackgroundImage = Nothing
        Me.TxtCH3CalMinus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH3CalMinus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH3CalMinus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH3CalMinus.Name = "TxtCH3CalMinus"
        Me.TxtCH3CalMinus.ReadOnly = True
        Me.TxtCH3CalMinus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH3CalMinus, resources.GetString("TxtCH3CalMinus.ToolTip"))
        '
        'Label75
        '
        Me.Label75.AccessibleDescription = Nothing
        Me.Label75.AccessibleName = Nothing
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.SystemColors.Control
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Name = "Label75"
        Me.ToolTip1.SetToolTip(Me.Label75, resources.GetString("Label75.ToolTip"))
        '
        'LblForceUnit6
        '
        Me.LblForceUnit6.AccessibleDescription = Nothing
        Me.LblForceUnit6.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit6, "LblForceUnit6")
        Me.LblForceUnit6.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit6.Name = "LblForceUnit6"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit6, resources.GetString("LblForceUnit6.ToolTip"))
        '
        'Label46
        '
        Me.Label46.AccessibleDescription = Nothing
        Me.Label46.AccessibleName = Nothing
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Name = "Label46"
        Me.ToolTip1.SetToolTip(Me.Label46, resources.GetString("Label46.ToolTip"))
        '
        'Label41
        '
        Me.Label41.AccessibleDescription = Nothing
        Me.Label41.AccessibleName = Nothing
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Name = "Label41"
        Me.ToolTip1.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
        '
        'Label42
        '
        Me.Label42.AccessibleDescription = Nothing
        Me.Label42.AccessibleName = Nothing
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Name = "Label42"
        Me.ToolTip1.SetToolTip(Me.Label42, resources.GetString("Label42.ToolTip"))
        '
        'Label43
        '
        Me.Label43.AccessibleDescription = Nothing
        Me.Label43.AccessibleName = Nothing
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Name = "Label43"
        Me.ToolTip1.SetToolTip(Me.Label43, resources.GetString("Label43.ToolTip"))
        '
        'Label44
        '
        Me.Label44.AccessibleDescription = Nothing
        Me.Label44.AccessibleName = Nothing
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Name = "Label44"
        Me.ToolTip1.SetToolTip(Me.Label44, resources.GetString("Label44.ToolTip"))
        '
        'Frame19
        '
        Me.Frame19.AccessibleDescription = Nothing
        Me.Frame19.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame19, "Frame19")
        Me.Frame19.BackColor = System.Drawing.SystemColors.Control
        Me.Frame19.BackgroundImage = Nothing
        Me.Frame19.Controls.Add(Me.CmbDisplSorce)
        Me.Frame19.Controls.Add(Me.CmbRiniaSesolt)
        Me.Frame19.Controls.Add(Me.TxtMaxStrok)
        Me.Frame19.Controls.Add(Me.Label45)
        Me.Frame19.Controls.Add(Me.Label47)
        Me.Frame19.Controls.Add(Me.LblDisplUnit3)
        Me.Frame19.Controls.Add(Me.Label48)
        Me.Frame19.Controls.Add(Me.LelRiniaUnit)
        Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame19.Name = "Frame19"
        Me.Frame19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame19, resources.GetString("Frame19.ToolTip"))
        '
        'CmbDisplSorce
        '
        Me.CmbDisplSorce.AccessibleDescription = Nothing
        Me.CmbDisplSorce.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbDisplSorce, "CmbDisplSorce")
        Me.CmbDisplSorce.BackColor = System.Drawing.SystemColors.Window
        Me.CmbDisplSorce.BackgroundImage = Nothing
        Me.CmbDisplSorce.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbDisplSorce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDisplSorce.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbDisplSorce.Name = "CmbDisplSorce"
        Me.CmbDisplSorce.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbDisplSorce, resources.GetString("CmbDisplSorce.ToolTip"))
        '
        'CmbRiniaSesolt
        '
        Me.CmbRiniaSesolt.AccessibleDescription = Nothing
        Me.CmbRiniaSesolt.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbRiniaSesolt, "CmbRiniaSesolt")
        Me.CmbRiniaSesolt.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRiniaSesolt.BackgroundImage = Nothing
        Me.CmbRiniaSesolt.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRiniaSesolt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRiniaSesolt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRiniaSesolt.Items.AddRange(New Object() {resources.GetString("CmbRiniaSesolt.Items"), resources.GetString("CmbRiniaSesolt.Items1"), resources.GetString("CmbRiniaSesolt.Items2")})
        Me.CmbRiniaSesolt.Name = "CmbRiniaSesolt"
        Me.CmbRiniaSesolt.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbRiniaSesolt, resources.GetString("CmbRiniaSesolt.ToolTip"))
        '
        'TxtMaxStrok
        '
        Me.TxtMaxStrok.AcceptsReturn = True
        Me.TxtMaxStrok.AccessibleDescription = Nothing
        Me.TxtMaxStrok.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMaxStrok, "TxtMaxStrok")
        Me.TxtMaxStrok.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMaxStrok.BackgroundImage = Nothing
        Me.TxtMaxStrok.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMaxStrok.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMaxStrok.Name = "TxtMaxStrok"
        Me.TxtMaxStrok.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtMaxStrok, resources.GetString("TxtMaxStrok.ToolTip"))
        '
        'Label45
        '
        Me.Label45.AccessibleDescription = Nothing
        Me.Label45.AccessibleName = Nothing
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Name = "Label45"
        Me.ToolTip1.SetToolTip(Me.Label45, resources.GetString("Label45.ToolTip"))
        '
        'Label47
        '
        Me.Label47.AccessibleDescription = Nothing
        Me.Label47.AccessibleName = Nothing
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Name = "Label47"
        Me.ToolTip1.SetToolTip(Me.Label47, resources.GetString("Label47.ToolTip"))
        '
        'LblDisplUnit3
        '
        Me.LblDisplUnit3.AccessibleDescription = Nothing
        Me.LblDisplUnit3.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit3, "LblDisplUnit3")
        Me.LblDisplUnit3.BackColor = System.Drawing.SystemColors.Control
        Me.LblDisplUnit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDisplUnit3.Name = "LblDisplUnit3"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit3, resources.GetString("LblDisplUnit3.ToolTip"))
        '
        'Label48
        '
        Me.Label48.AccessibleDescription = Nothing
        Me.Label48.AccessibleName = Nothing
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Name = "Label48"
        Me.ToolTip1.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        '
        'LelRiniaUnit
        '
        Me.LelRiniaUnit.AccessibleDescription = Nothing
        Me.LelRiniaUnit.AccessibleName = Nothing
        resources.ApplyResources(Me.LelRiniaUnit, "LelRiniaUnit")
        Me.LelRiniaUnit.BackColor = System.Drawing.SystemColors.Control
        Me.LelRiniaUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.LelRiniaUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LelRiniaUnit.Name = "LelRiniaUnit"
        Me.ToolTip1.SetToolTip(Me.LelRiniaUnit, resources.GetString("LelRiniaUnit.ToolTip"))
        '
        'Frame22
        '
        Me.Frame22.AccessibleDescription = Nothing
        Me.Frame22.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame22, "Frame22")
        Me.Frame22.BackColor = System.Drawing.SystemColors.Control
        Me.Frame22.BackgroundImage = Nothing
        Me.Frame22.Controls.Add(Me.CmbCH2CalibUnit)
        Me.Frame22.Controls.Add(Me.TxtCH2CalMinus)
        Me.Frame22.Controls.Add(Me.TxtCH2CalPlus)
        Me.Frame22.Controls.Add(Me.TxtCH2ZeroPoint)
        Me.Frame22.Controls.Add(Me.CmbCH2CellSenc)
        Me.Frame22.Controls.Add(Me.TxtCH2FullScal)
        Me.Frame22.Controls.Add(Me.Label76)
        Me.Frame22.Controls.Add(Me.Label53)
        Me.Frame22.Controls.Add(Me.Label52)
        Me.Frame22.Controls.Add(Me.Label51)
        Me.Frame22.Controls.Add(Me.Label50)
        Me.Frame22.Controls.Add(Me.Label49)
        Me.Frame22.Controls.Add(Me.LblForceUnit5)
        Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame22.Name = "Frame22"
        Me.Frame22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame22, resources.GetString("Frame22.ToolTip"))
        '
        'CmbCH2CalibUnit
        '
        Me.CmbCH2CalibUnit.AccessibleDescription = Nothing
        Me.CmbCH2CalibUnit.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH2CalibUnit, "CmbCH2CalibUnit")
        Me.CmbCH2CalibUnit.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH2CalibUnit.BackgroundImage = Nothing
        Me.CmbCH2CalibUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH2CalibUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH2CalibUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH2CalibUnit.Name = "CmbCH2CalibUnit"
        Me.CmbCH2CalibUnit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH2CalibUnit, resources.GetString("CmbCH2CalibUnit.ToolTip"))
        '
        'TxtCH2CalMinus
        '
        Me.TxtCH2CalMinus.AcceptsReturn = True
        Me.TxtCH2CalMinus.AccessibleDescription = Nothing
        Me.TxtCH2CalMinus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH2CalMinus, "TxtCH2CalMinus")
        Me.TxtCH2CalMinus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH2CalMinus.BackgroundImage = Nothing
        Me.TxtCH2CalMinus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH2CalMinus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH2CalMinus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH2CalMinus.Name = "TxtCH2CalMinus"
        Me.TxtCH2CalMinus.ReadOnly = True
        Me.TxtCH2CalMinus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH2CalMinus, resources.GetString("TxtCH2CalMinus.ToolTip"))
        '
        'TxtCH2CalPlus
        '
        Me.TxtCH2CalPlus.AcceptsReturn = True
        Me.TxtCH2CalPlus.AccessibleDescription = Nothing
        Me.TxtCH2CalPlus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH2CalPlus, "TxtCH2CalPlus")
        Me.TxtCH2CalPlus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH2CalPlus.BackgroundImage = Nothing
        Me.TxtCH2CalPlus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH2CalPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH2CalPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH2CalPlus.Name = "TxtCH2CalPlus"
        Me.TxtCH2CalPlus.ReadOnly = True
        Me.TxtCH2CalPlus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH2CalPlus, resources.GetString("TxtCH2CalPlus.ToolTip"))
        '
        'TxtCH2ZeroPoint
        '
        Me.TxtCH2ZeroPoint.AcceptsReturn = True
        Me.TxtCH2ZeroPoint.AccessibleDescription = Nothing
        Me.TxtCH2ZeroPoint.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH2ZeroPoint, "TxtCH2ZeroPoint")
        Me.TxtCH2ZeroPoint.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH2ZeroPoint.BackgroundImage = Nothing
        Me.TxtCH2ZeroPoint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH2ZeroPoint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH2ZeroPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH2ZeroPoint.Name = "TxtCH2ZeroPoint"
        Me.TxtCH2ZeroPoint.ReadOnly = True
        Me.TxtCH2ZeroPoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH2ZeroPoint, resources.GetString("TxtCH2ZeroPoint.ToolTip"))
        '
        'CmbCH2CellSenc
        '
        Me.CmbCH2CellSenc.AccessibleDescription = Nothing
        Me.CmbCH2CellSenc.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH2CellSenc, "CmbCH2CellSenc")
        Me.CmbCH2CellSenc.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH2CellSenc.BackgroundImage = Nothing
        Me.CmbCH2CellSenc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH2CellSenc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH2CellSenc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH2CellSenc.Name = "CmbCH2CellSenc"
        Me.CmbCH2CellSenc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH2CellSenc, resources.GetString("CmbCH2CellSenc.ToolTip"))
        '
        'TxtCH2FullScal
        '
        Me.TxtCH2FullScal.AcceptsReturn = True
        Me.TxtCH2FullScal.AccessibleDescription = Nothing
        Me.TxtCH2FullScal.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH2FullScal, "TxtCH2FullScal")
        Me.TxtCH2FullScal.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCH2FullScal.BackgroundImage = Nothing
        Me.TxtCH2FullScal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCH2FullScal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH2FullScal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH2FullScal.Name = "TxtCH2FullScal"
        Me.TxtCH2FullScal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH2FullScal, resources.GetString("TxtCH2FullScal.ToolTip"))
        '
        'Label76
        '
        Me.Label76.AccessibleDescription = Nothing
        Me.Label76.AccessibleName = Nothing
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Name = "Label76"
        Me.ToolTip1.SetToolTip(Me.Label76, resources.GetString("Label76.ToolTip"))
        '
        'Label53
        '
        Me.Label53.AccessibleDescription = Nothing
        Me.Label53.AccessibleName = Nothing
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Name = "Label53"
        Me.ToolTip1.SetToolTip(Me.Label53, resources.GetString("Label53.ToolTip"))
        '
        'Label52
        '
        Me.Label52.AccessibleDescription = Nothing
        Me.Label52.AccessibleName = Nothing
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Name = "Label52"
        Me.ToolTip1.SetToolTip(Me.Label52, resources.GetString("Label52.ToolTip"))
        '
        'Label51
        '
        Me.Label51.AccessibleDescription = Nothing
        Me.Label51.AccessibleName = Nothing
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Name = "Label51"
        Me.ToolTip1.SetToolTip(Me.Label51, resources.GetString("Label51.ToolTip"))
        '
        'Label50
        '
        Me.Label50.AccessibleDescription = Nothing
        Me.Label50.AccessibleName = Nothing
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Name = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label50, resources.GetString("Label50.ToolTip"))
        '
        'Label49
        '
        Me.Label49.AccessibleDescription = Nothing
        Me.Label49.AccessibleName = Nothing
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Name = "Label49"
        Me.ToolTip1.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'LblForceUnit5
        '
        Me.LblForceUnit5.AccessibleDescription = Nothing
        Me.LblForceUnit5.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit5, "LblForceUnit5")
        Me.LblForceUnit5.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit5.Name = "LblForceUnit5"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit5, resources.GetString("LblForceUnit5.ToolTip"))
        '
        'FamCondition4
        '
        Me.FamCondition4.AccessibleDescription = Nothing
        Me.FamCondition4.AccessibleName = Nothing
        resources.ApplyResources(Me.FamCondition4, "FamCondition4")
        Me.FamCondition4.BackColor = System.Drawing.SystemColors.Control
        Me.FamCondition4.BackgroundImage = Nothing
        Me.FamCondition4.Controls.Add(Me.Frame27)
        Me.FamCondition4.Controls.Add(Me.Frame25)
        Me.FamCondition4.Controls.Add(Me.Frame26)
        Me.FamCondition4.Cursor = System.Windows.Forms.Cursors.Default
        Me.FamCondition4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FamCondition4.Name = "FamCondition4"
        Me.ToolTip1.SetToolTip(Me.FamCondition4, resources.GetString("FamCondition4.ToolTip"))
        '
        'Frame27
        '
        Me.Frame27.AccessibleDescription = Nothing
        Me.Frame27.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame27, "Frame27")
        Me.Frame27.BackColor = System.Drawing.SystemColors.Control
        Me.Frame27.BackgroundImage = Nothing
        Me.Frame27.Controls.Add(Me.CmbForceUnitSelectOn)
        Me.Frame27.Controls.Add(Me.CmbSampleRate)
        Me.Frame27.Controls.Add(Me.CmbDispRate)
        Me.Frame27.Controls.Add(Me.Label20)
        Me.Frame27.Controls.Add(Me.Label72)
        Me.Frame27.Controls.Add(Me.Label71)
        Me.Frame27.Controls.Add(Me.LblDisplUnit4)
        Me.Frame27.Controls.Add(Me.LblForceUnit7)
        Me.Frame27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame27.Name = "Frame27"
        Me.Frame27.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame27, resources.GetString("Frame27.ToolTip"))
        '
        'CmbForceUnitSelectOn
        '
        Me.CmbForceUnitSelectOn.AccessibleDescription = Nothing
        Me.CmbForceUnitSelectOn.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbForceUnitSelectOn, "CmbForceUnitSelectOn")
        Me.CmbForceUnitSelectOn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbForceUnitSelectOn.BackgroundImage = Nothing
        Me.CmbForceUnitSelectOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbForceUnitSelectOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbForceUnitSelectOn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbForceUnitSelectOn.Name = "CmbForceUnitSelectOn"
        Me.CmbForceUnitSelectOn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbForceUnitSelectOn, resources.GetString("CmbForceUnitSelectOn.ToolTip"))
        '
        'CmbSampleRate
        '
        Me.CmbSampleRate.AccessibleDescription = Nothing
        Me.CmbSampleRate.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbSampleRate, "CmbSampleRate")
        Me.CmbSampleRate.BackColor = System.Drawing.SystemColors.Window
        Me.CmbSampleRate.BackgroundImage = Nothing
        Me.CmbSampleRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbSampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSampleRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbSampleRate.Name = "CmbSampleRate"
        Me.CmbSampleRate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbSampleRate, resources.GetString("CmbSampleRate.ToolTip"))
        '
        'CmbDispRate
        '
        Me.CmbDispRate.AccessibleDescription = Nothing
        Me.CmbDispRate.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbDispRate, "CmbDispRate")
        Me.CmbDispRate.BackColor = System.Drawing.SystemColors.Window
        Me.CmbDispRate.BackgroundImage = Nothing
        Me.CmbDispRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbDispRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDispRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbDispRate.Name = "CmbDispRate"
        Me.CmbDispRate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbDispRate, resources.GetString("CmbDispRate.ToolTip"))
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Name = "Label20"
        Me.ToolTip1.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'Label72
        '
        Me.Label72.AccessibleDescription = Nothing
        Me.Label72.AccessibleName = Nothing
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Name = "Label72"
        Me.ToolTip1.SetToolTip(Me.Label72, resources.GetString("Label72.ToolTip"))
        '
        'Label71
        '
        Me.Label71.AccessibleDescription = Nothing
        Me.Label71.AccessibleName = Nothing
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.BackColor = System.Drawing.SystemColors.Control
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Name = "Label71"
        Me.ToolTip1.SetToolTip(Me.Label71, resources.GetString("Label71.ToolTip"))
        '
        'LblDisplUnit4
        '
        Me.LblDisplUnit4.AccessibleDescription = Nothing
        Me.LblDisplUnit4.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit4, "LblDisplUnit4")
        Me.LblDisplUnit4.BackColor = System.Drawing.SystemColors.Control
        Me.LblDisplUnit4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDisplUnit4.Name = "LblDisplUnit4"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit4, resources.GetString("LblDisplUnit4.ToolTip"))
        '
        'LblForceUnit7
        '
        Me.LblForceUnit7.AccessibleDescription = Nothing
        Me.LblForceUnit7.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit7, "LblForceUnit7")
        Me.LblForceUnit7.BackColor = System.Drawing.SystemColors.Control
        Me.LblForceUnit7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblForceUnit7.Name = "LblForceUnit7"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit7, resources.GetString("LblForceUnit7.ToolTip"))
        '
        'Frame25
        '
        Me.Frame25.AccessibleDescription = Nothing
        Me.Frame25.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame25, "Frame25")
        Me.Frame25.BackColor = System.Drawing.SystemColors.Control
        Me.Frame25.BackgroundImage = Nothing
        Me.Frame25.Controls.Add(Me.CmbDeyutiRatio)
        Me.Frame25.Controls.Add(Me.TxtMotorPulse)
        Me.Frame25.Controls.Add(Me.TxtEncoderPulse)
        Me.Frame25.Controls.Add(Me.TxtCompPulse)
        Me.Frame25.Controls.Add(Me.CmbScrewPitch)
        Me.Frame25.Controls.Add(Me.CmbGearRatio)
        Me.Frame25.Controls.Add(Me.CmbPulleyRatio)
        Me.Frame25.Controls.Add(Me.Label10)
        Me.Frame25.Controls.Add(Me.Label66)
        Me.Frame25.Controls.Add(Me.Label65)
        Me.Frame25.Controls.Add(Me.Label64)
        Me.Frame25.Controls.Add(Me.Label63)
        Me.Frame25.Controls.Add(Me.Label62)
        Me.Frame25.Controls.Add(Me.Label60)
        Me.Frame25.Controls.Add(Me.Label59)
        Me.Frame25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame25.Name = "Frame25"
        Me.Frame25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame25, resources.GetString("Frame25.ToolTip"))
        '
        'CmbDeyutiRatio
        '
        Me.CmbDeyutiRatio.AccessibleDescription = Nothing
        Me.CmbDeyutiRatio.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbDeyutiRatio, "CmbDeyutiRatio")
        Me.CmbDeyutiRatio.BackColor = System.Drawing.SystemColors.Window
        Me.CmbDeyutiRatio.BackgroundImage = Nothing
        Me.CmbDeyutiRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbDeyutiRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDeyutiRatio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbDeyutiRatio.Items.AddRange(New Object() {resources.GetString("CmbDeyutiRatio.Items"), resources.GetString("CmbDeyutiRatio.Items1"), resources.GetString("CmbDeyutiRatio.Items2")})
        Me.CmbDeyutiRatio.Name = "CmbDeyutiRatio"
        Me.CmbDeyutiRatio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbDeyutiRatio, resources.GetString("CmbDeyutiRatio.ToolTip"))
        '
        'TxtMotorPulse
        '
        Me.TxtMotorPulse.AcceptsReturn = True
        Me.TxtMotorPulse.AccessibleDescription = Nothing
        Me.TxtMotorPulse.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMotorPulse, "TxtMotorPulse")
        Me.TxtMotorPulse.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMotorPulse.BackgroundImage = Nothing
        Me.TxtMotorPulse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMotorPulse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMotorPulse.Name = "TxtMotorPulse"
        Me.TxtMotorPulse.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtMotorPulse, resources.GetString("TxtMotorPulse.ToolTip"))
        '
        'TxtEncoderPulse
        '
        Me.TxtEncoderPulse.AcceptsReturn = True
        Me.TxtEncoderPulse.AccessibleDescription = Nothing
        Me.TxtEncoderPulse.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtEncoderPulse, "TxtEncoderPulse")
        Me.TxtEncoderPulse.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEncoderPulse.BackgroundImage = Nothing
        Me.TxtEncoderPulse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEncoderPulse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEncoderPulse.Name = "TxtEncoderPulse"
        Me.TxtEncoderPulse.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtEncoderPulse, resources.GetString("TxtEncoderPulse.ToolTip"))
        '
        'TxtCompPulse
        '
        Me.TxtCompPulse.AcceptsReturn = True
        Me.TxtCompPulse.AccessibleDescription = Nothing
        Me.TxtCompPulse.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCompPulse, "TxtCompPulse")
        Me.TxtCompPulse.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCompPulse.BackgroundImage = Nothing
        Me.TxtCompPulse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCompPulse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCompPulse.Name = "TxtCompPulse"
        Me.TxtCompPulse.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCompPulse, resources.GetString("TxtCompPulse.ToolTip"))
        '
        'CmbScrewPitch
        '
        Me.CmbScrewPitch.AccessibleDescription = Nothing
        Me.CmbScrewPitch.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbScrewPitch, "CmbScrewPitch")
        Me.CmbScrewPitch.BackColor = System.Drawing.SystemColors.Window
        Me.CmbScrewPitch.BackgroundImage = Nothing
        Me.CmbScrewPitch.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbScrewPitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbScrewPitch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbScrewPitch.Items.AddRange(New Object() {resources.GetString("CmbScrewPitch.Items"), resources.GetString("CmbScrewPitch.Items1"), resources.GetString("CmbScrewPitch.Items2")})
        Me.CmbScrewPitch.Name = "CmbScrewPitch"
        Me.CmbScrewPitch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbScrewPitch, resources.GetString("CmbScrewPitch.ToolTip"))
        '
        'CmbGearRatio
        '
        Me.CmbGearRatio.AccessibleDescription = Nothing
        Me.CmbGearRatio.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbGearRatio, "CmbGearRatio")
        Me.CmbGearRatio.BackColor = System.Drawing.SystemColors.Window
        Me.CmbGearRatio.BackgroundImage = Nothing
        Me.CmbGearRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbGearRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGearRatio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbGearRatio.Items.AddRange(New Object() {resources.GetString("CmbGearRatio.Items"), resources.GetString("CmbGearRatio.Items1"), resources.GetString("CmbGearRatio.Items2")})
        Me.CmbGearRatio.Name = "CmbGearRatio"
        Me.CmbGearRatio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbGearRatio, resources.GetString("CmbGearRatio.ToolTip"))
        '
        'CmbPulleyRatio
        '
        Me.CmbPulleyRatio.AccessibleDescription = Nothing
        Me.CmbPulleyRatio.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbPulleyRatio, "CmbPulleyRatio")
        Me.CmbPulleyRatio.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPulleyRatio.BackgroundImage = Nothing
        Me.CmbPulleyRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPulleyRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPulleyRatio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPulleyRatio.Items.AddRange(New Object() {resources.GetString("CmbPulleyRatio.Items"), resources.GetString("CmbPulleyRatio.Items1"), resources.GetString("CmbPulleyRatio.Items2")})
        Me.CmbPulleyRatio.Name = "CmbPulleyRatio"
        Me.CmbPulleyRatio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbPulleyRatio, resources.GetString("CmbPulleyRatio.ToolTip"))
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label66
        '
        Me.Label66.AccessibleDescription = Nothing
        Me.Label66.AccessibleName = Nothing
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.BackColor = System.Drawing.SystemColors.Control
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Name = "Label66"
        Me.ToolTip1.SetToolTip(Me.Label66, resources.GetString("Label66.ToolTip"))
        '
        'Label65
        '
        Me.Label65.AccessibleDescription = Nothing
        Me.Label65.AccessibleName = Nothing
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Name = "Label65"
        Me.ToolTip1.SetToolTip(Me.Label65, resources.GetString("Label65.ToolTip"))
        '
        'Label64
        '
        Me.Label64.AccessibleDescription = Nothing
        Me.Label64.AccessibleName = Nothing
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Name = "Label64"
        Me.ToolTip1.SetToolTip(Me.Label64, resources.GetString("Label64.ToolTip"))
        '
        'Label63
        '
        Me.Label63.AccessibleDescription = Nothing
        Me.Label63.AccessibleName = Nothing
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Name = "Label63"
        Me.ToolTip1.SetToolTip(Me.Label63, resources.GetString("Label63.ToolTip"))
        '
        'Label62
        '
        Me.Label62.AccessibleDescription = Nothing
        Me.Label62.AccessibleName = Nothing
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Name = "Label62"
        Me.ToolTip1.SetToolTip(Me.Label62, resources.GetString("Label62.ToolTip"))
        '
        'Label60
        '
        Me.Label60.AccessibleDescription = Nothing
        Me.Label60.AccessibleName = Nothing
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Name = "Label60"
        Me.ToolTip1.SetToolTip(Me.Label60, resources.GetString("Label60.ToolTip"))
        '
        'Label59
        '
        Me.Label59.AccessibleDescription = Nothing
        Me.Label59.AccessibleName = Nothing
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Name = "Label59"
        Me.ToolTip1.SetToolTip(Me.Label59, resources.GetString("Label59.ToolTip"))
        '
        'Frame26
        '
        Me.Frame26.AccessibleDescription = Nothing
        Me.Frame26.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame26, "Frame26")
        Me.Frame26.BackColor = System.Drawing.SystemColors.Control
        Me.Frame26.BackgroundImage = Nothing
        Me.Frame26.Controls.Add(Me.CmbCH1DAOut)
        Me.Frame26.Controls.Add(Me.TxtCH1DAZeroPoint)
        Me.Frame26.Controls.Add(Me.CmbCH2DAOut)
        Me.Frame26.Controls.Add(Me.TxtCH2DAZeroPoint)
        Me.Frame26.Controls.Add(Me.Label70)
        Me.Frame26.Controls.Add(Me.Label69)
        Me.Frame26.Controls.Add(Me.Label68)
        Me.Frame26.Controls.Add(Me.Label67)
        Me.Frame26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame26.Name = "Frame26"
        Me.Frame26.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame26, resources.GetString("Frame26.ToolTip"))
        '
        'CmbCH1DAOut
        '
        Me.CmbCH1DAOut.AccessibleDescription = Nothing
        Me.CmbCH1DAOut.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH1DAOut, "CmbCH1DAOut")
        Me.CmbCH1DAOut.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH1DAOut.BackgroundImage = Nothing
        Me.CmbCH1DAOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH1DAOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH1DAOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH1DAOut.Name = "CmbCH1DAOut"
        Me.CmbCH1DAOut.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH1DAOut, resources.GetString("CmbCH1DAOut.ToolTip"))
        '
        'TxtCH1DAZeroPoint
        '
        Me.TxtCH1DAZeroPoint.AcceptsReturn = True
        Me.TxtCH1DAZeroPoint.AccessibleDescription = Nothing
        Me.TxtCH1DAZeroPoint.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH1DAZeroPoint, "TxtCH1DAZeroPoint")
        Me.TxtCH1DAZeroPoint.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCH1DAZeroPoint.BackgroundImage = Nothing
        Me.TxtCH1DAZeroPoint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH1DAZeroPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH1DAZeroPoint.Name = "TxtCH1DAZeroPoint"
        Me.TxtCH1DAZeroPoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH1DAZeroPoint, resources.GetString("TxtCH1DAZeroPoint.ToolTip"))
        '
        'CmbCH2DAOut
        '
        Me.CmbCH2DAOut.AccessibleDescription = Nothing
        Me.CmbCH2DAOut.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbCH2DAOut, "CmbCH2DAOut")
        Me.CmbCH2DAOut.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCH2DAOut.BackgroundImage = Nothing
        Me.CmbCH2DAOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCH2DAOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCH2DAOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCH2DAOut.Items.AddRange(New Object() {resources.GetString("CmbCH2DAOut.Items"), resources.GetString("CmbCH2DAOut.Items1"), resources.GetString("CmbCH2DAOut.Items2")})
        Me.CmbCH2DAOut.Name = "CmbCH2DAOut"
        Me.CmbCH2DAOut.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbCH2DAOut, resources.GetString("CmbCH2DAOut.ToolTip"))
        '
        'TxtCH2DAZeroPoint
        '
        Me.TxtCH2DAZeroPoint.AcceptsReturn = True
        Me.TxtCH2DAZeroPoint.AccessibleDescription = Nothing
        Me.TxtCH2DAZeroPoint.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtCH2DAZeroPoint, "TxtCH2DAZeroPoint")
        Me.TxtCH2DAZeroPoint.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCH2DAZeroPoint.BackgroundImage = Nothing
        Me.TxtCH2DAZeroPoint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCH2DAZeroPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCH2DAZeroPoint.Name = "TxtCH2DAZeroPoint"
        Me.TxtCH2DAZeroPoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TxtCH2DAZeroPoint, resources.GetString("TxtCH2DAZeroPoint.ToolTip"))
        '
        'Label70
        '
        Me.Label70.AccessibleDescription = Nothing
        Me.Label70.AccessibleName = Nothing
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.SystemColors.Control
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Name = "Label70"
        Me.ToolTip1.SetToolTip(Me.Label70, resources.GetString("Label70.ToolTip"))
        '
        'Label69
        '
        Me.Label69.AccessibleDescription = Nothing
        Me.Label69.AccessibleName = Nothing
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BackColor = System.Drawing.SystemColors.Control
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Name = "Label69"
        Me.ToolTip1.SetToolTip(Me.Label69, resources.GetString("Label69.ToolTip"))
        '
        'Label68
        '
        Me.Label68.AccessibleDescription = Nothing
        Me.Label68.AccessibleName = Nothing
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.SystemColors.Control
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Name = "Label68"
        Me.ToolTip1.SetToolTip(Me.Label68, resources.GetString("Label68.ToolTip"))
        '
        'Label67
        '
        Me.Label67.AccessibleDescription = Nothing
        Me.Label67.AccessibleName = Nothing
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.BackColor = System.Drawing.SystemColors.Control
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Name = "Label67"
        Me.ToolTip1.SetToolTip(Me.Label67, resources.GetString("Label67.ToolTip"))
        '
        'pv
        '
        Me.pv.AccessibleDescription = Nothing
        Me.pv.AccessibleName = Nothing
        resources.ApplyResources(Me.pv, "pv")
        Me.pv.BackgroundImage = Nothing
        Me.pv.Font = Nothing
        Me.pv.Name = "pv"
        Me.ToolTip1.SetToolTip(Me.pv, resources.GetString("pv.ToolTip"))
        '
        'frmCondSetting
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CmbSettingSelect)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.Name = "frmCondSetting"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Frame29.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame21.ResumeLayout(False)
        Me.Frame21.PerformLayout()
        Me.Frame18.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame28.ResumeLayout(False)
        Me.Frame28.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.FamCondition1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.FamCondition2.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        Me.Frame24.ResumeLayout(False)
        Me.Frame17.ResumeLayout(False)
        Me.Frame16.ResumeLayout(False)
        Me.Frame15.ResumeLayout(False)
        Me.FamCondition3.ResumeLayout(False)
        Me.Frame23.ResumeLayout(False)
        Me.Frame23.PerformLayout()
        Me.Frame20.ResumeLayout(False)
        Me.Frame20.PerformLayout()
        Me.Frame19.ResumeLayout(False)
        Me.Frame19.PerformLayout()
        Me.Frame22.ResumeLayout(False)
        Me.Frame22.PerformLayout()
        Me.FamCondition4.ResumeLayout(False)
        Me.Frame27.ResumeLayout(False)
        Me.Frame25.ResumeLayout(False)
        Me.Frame25.PerformLayout()
        Me.Frame26.ResumeLayout(False)
        Me.Frame26.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
