<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAmpCondition
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
		Me.MdiParent = frmAppMain
		frmAppMain.Show()
	End Sub
	'フォームは Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents TxtDispNanualSpeed As System.Windows.Forms.TextBox
    Public WithEvents TxtDispReturnSpeed As System.Windows.Forms.TextBox
    Public WithEvents TxtDispTestSpeed As System.Windows.Forms.TextBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents CmdDZKey As System.Windows.Forms.Button
    Public WithEvents CmdFZKey As System.Windows.Forms.Button
    Public WithEvents CmdDownKey As System.Windows.Forms.Button
    Public WithEvents CmdUpKey As System.Windows.Forms.Button
    Public WithEvents stsInchingDown As System.Windows.Forms.Label
    Public WithEvents stsInchingUp As System.Windows.Forms.Label
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LblOnLineDisp As System.Windows.Forms.Label
    Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LblTestTime As System.Windows.Forms.Label
    Public WithEvents LblDispTestTime As System.Windows.Forms.Label
    Public WithEvents LblCompression As System.Windows.Forms.Label
    Public WithEvents lblTension As System.Windows.Forms.Label
    Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LblDispTestCondition As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LblSpeed As System.Windows.Forms.Label
    Public WithEvents LblManualSpeed As System.Windows.Forms.Label
    Public WithEvents LblReturnSpeed As System.Windows.Forms.Label
    Public WithEvents LblTestSpeed As System.Windows.Forms.Label
    Public WithEvents LblTestModeDisp As System.Windows.Forms.Label
    Public WithEvents LblSettingModeDisp As System.Windows.Forms.Label
    Public WithEvents LblNormalTestDsip As System.Windows.Forms.Label
    Public WithEvents LblBreakTestDsip As System.Windows.Forms.Label
    Public WithEvents LblDisplValue As System.Windows.Forms.Label
    Public WithEvents LblForceValue As System.Windows.Forms.Label
    Public WithEvents LblOffLineDisp As System.Windows.Forms.Label
    Public WithEvents LblForceUnit As System.Windows.Forms.Label
    Public WithEvents LblDisplUnit As System.Windows.Forms.Label
    Public WithEvents LblForce As System.Windows.Forms.Label
    Public WithEvents LblDispl As System.Windows.Forms.Label
    Public WithEvents LblDispOverLoad As System.Windows.Forms.Label
    Public WithEvents LblDispUpLimit As System.Windows.Forms.Label
    Public WithEvents LblDispDownLimit As System.Windows.Forms.Label
    Public WithEvents LblDispEmergencyStop As System.Windows.Forms.Label
    Public WithEvents ShpTestDirDown As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Public WithEvents ShpTestDirUp As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAmpCondition))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShpTestDirDown = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ShpTestDirUp = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.TxtDispNanualSpeed = New System.Windows.Forms.TextBox
        Me.TxtDispReturnSpeed = New System.Windows.Forms.TextBox
        Me.TxtDispTestSpeed = New System.Windows.Forms.TextBox
        Me.CmdDZKey = New System.Windows.Forms.Button
        Me.CmdFZKey = New System.Windows.Forms.Button
        Me.CmdDownKey = New System.Windows.Forms.Button
        Me.CmdUpKey = New System.Windows.Forms.Button
        Me.stsInchingDown = New System.Windows.Forms.Label
        Me.stsInchingUp = New System.Windows.Forms.Label
        Me.LblOnLineDisp = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblTestTime = New System.Windows.Forms.Label
        Me.LblDispTestTime = New System.Windows.Forms.Label
        Me.LblCompression = New System.Windows.Forms.Label
        Me.lblTension = New System.Windows.Forms.Label
        Me.LblDispTestCondition = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblSpeed = New System.Windows.Forms.Label
        Me.LblManualSpeed = New System.Windows.Forms.Label
        Me.LblReturnSpeed = New System.Windows.Forms.Label
        Me.LblTestSpeed = New System.Windows.Forms.Label
        Me.LblTestModeDisp = New System.Windows.Forms.Label
        Me.LblSettingModeDisp = New System.Windows.Forms.Label
        Me.LblNormalTestDsip = New System.Windows.Forms.Label
        Me.LblBreakTestDsip = New System.Windows.Forms.Label
        Me.LblDisplValue = New System.Windows.Forms.Label
        Me.LblForceValue = New System.Windows.Forms.Label
        Me.LblOffLineDisp = New System.Windows.Forms.Label
        Me.LblForceUnit = New System.Windows.Forms.Label
        Me.LblDisplUnit = New System.Windows.Forms.Label
        Me.LblForce = New System.Windows.Forms.Label
        Me.LblDispl = New System.Windows.Forms.Label
        Me.LblDispOverLoad = New System.Windows.Forms.Label
        Me.LblDispUpLimit = New System.Windows.Forms.Label
        Me.LblDispDownLimit = New System.Windows.Forms.Label
        Me.LblDispEmergencyStop = New System.Windows.Forms.Label
        Me.lblDisplDummy = New System.Windows.Forms.Label
        Me.lblForceDummy = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1, Me.Line2, Me.Line4, Me.Line3, Me.ShpTestDirDown, Me.ShpTestDirUp})
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.Name = "Line1"
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.Name = "Line2"
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.Name = "Line4"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.Name = "Line3"
        '
        'ShpTestDirDown
        '
        Me.ShpTestDirDown.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.ShpTestDirDown, "ShpTestDirDown")
        Me.ShpTestDirDown.Name = "ShpTestDirDown"
        '
        'ShpTestDirUp
        '
        Me.ShpTestDirUp.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.ShpTestDirUp, "ShpTestDirUp")
        Me.ShpTestDirUp.Name = "ShpTestDirUp"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Name = "Text1"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Name = "Command1"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'TxtDispNanualSpeed
        '
        Me.TxtDispNanualSpeed.AcceptsReturn = True
        Me.TxtDispNanualSpeed.BackColor = System.Drawing.Color.Black
        Me.TxtDispNanualSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtDispNanualSpeed, "TxtDispNanualSpeed")
        Me.TxtDispNanualSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDispNanualSpeed.Name = "TxtDispNanualSpeed"
        Me.TxtDispNanualSpeed.ReadOnly = True
        Me.TxtDispNanualSpeed.TabStop = False
        '
        'TxtDispReturnSpeed
        '
        Me.TxtDispReturnSpeed.AcceptsReturn = True
        Me.TxtDispReturnSpeed.BackColor = System.Drawing.Color.Black
        Me.TxtDispReturnSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtDispReturnSpeed, "TxtDispReturnSpeed")
        Me.TxtDispReturnSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDispReturnSpeed.Name = "TxtDispReturnSpeed"
        Me.TxtDispReturnSpeed.ReadOnly = True
        Me.TxtDispReturnSpeed.TabStop = False
        '
        'TxtDispTestSpeed
        '
        Me.TxtDispTestSpeed.AcceptsReturn = True
        Me.TxtDispTestSpeed.BackColor = System.Drawing.Color.Black
        Me.TxtDispTestSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtDispTestSpeed, "TxtDispTestSpeed")
        Me.TxtDispTestSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDispTestSpeed.Name = "TxtDispTestSpeed"
        Me.TxtDispTestSpeed.ReadOnly = True
        Me.TxtDispTestSpeed.TabStop = False
        '
        'CmdDZKey
        '
        Me.CmdDZKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDZKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdDZKey, "CmdDZKey")
        Me.CmdDZKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDZKey.Name = "CmdDZKey"
        Me.CmdDZKey.TabStop = False
        Me.CmdDZKey.UseVisualStyleBackColor = False
        '
        'CmdFZKey
        '
        Me.CmdFZKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFZKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdFZKey, "CmdFZKey")
        Me.CmdFZKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFZKey.Name = "CmdFZKey"
        Me.CmdFZKey.TabStop = False
        Me.CmdFZKey.UseVisualStyleBackColor = False
        '
        'CmdDownKey
        '
        Me.CmdDownKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDownKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdDownKey, "CmdDownKey")
        Me.CmdDownKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDownKey.Name = "CmdDownKey"
        Me.CmdDownKey.TabStop = False
        Me.CmdDownKey.UseVisualStyleBackColor = False
        '
        'CmdUpKey
        '
        Me.CmdUpKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdUpKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdUpKey, "CmdUpKey")
        Me.CmdUpKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdUpKey.Name = "CmdUpKey"
        Me.CmdUpKey.TabStop = False
        Me.CmdUpKey.UseVisualStyleBackColor = False
        '
        'stsInchingDown
        '
        Me.stsInchingDown.BackColor = System.Drawing.SystemColors.Control
        Me.stsInchingDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.stsInchingDown.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.stsInchingDown, "stsInchingDown")
        Me.stsInchingDown.Name = "stsInchingDown"
        '
        'stsInchingUp
        '
        Me.stsInchingUp.BackColor = System.Drawing.SystemColors.Control
        Me.stsInchingUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.stsInchingUp.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.stsInchingUp, "stsInchingUp")
        Me.stsInchingUp.Name = "stsInchingUp"
        '
        'LblOnLineDisp
        '
        Me.LblOnLineDisp.BackColor = System.Drawing.Color.Black
        Me.LblOnLineDisp.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblOnLineDisp, "LblOnLineDisp")
        Me.LblOnLineDisp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblOnLineDisp.Name = "LblOnLineDisp"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'LblTestTime
        '
        Me.LblTestTime.BackColor = System.Drawing.Color.Black
        Me.LblTestTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblTestTime, "LblTestTime")
        Me.LblTestTime.ForeColor = System.Drawing.Color.White
        Me.LblTestTime.Name = "LblTestTime"
        '
        'LblDispTestTime
        '
        Me.LblDispTestTime.BackColor = System.Drawing.Color.Black
        Me.LblDispTestTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispTestTime, "LblDispTestTime")
        Me.LblDispTestTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDispTestTime.Name = "LblDispTestTime"
        '
        'LblCompression
        '
        Me.LblCompression.BackColor = System.Drawing.Color.Transparent
        Me.LblCompression.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblCompression, "LblCompression")
        Me.LblCompression.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblCompression.Name = "LblCompression"
        '
        'lblTension
        '
        Me.lblTension.BackColor = System.Drawing.Color.Transparent
        Me.lblTension.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblTension, "lblTension")
        Me.lblTension.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTension.Name = "lblTension"
        '
        'LblDispTestCondition
        '
        Me.LblDispTestCondition.BackColor = System.Drawing.Color.Transparent
        Me.LblDispTestCondition.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispTestCondition, "LblDispTestCondition")
        Me.LblDispTestCondition.ForeColor = System.Drawing.Color.Blue
        Me.LblDispTestCondition.Name = "LblDispTestCondition"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'LblSpeed
        '
        Me.LblSpeed.BackColor = System.Drawing.Color.Black
        Me.LblSpeed.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblSpeed, "LblSpeed")
        Me.LblSpeed.ForeColor = System.Drawing.Color.White
        Me.LblSpeed.Name = "LblSpeed"
        '
        'LblManualSpeed
        '
        Me.LblManualSpeed.BackColor = System.Drawing.Color.Black
        Me.LblManualSpeed.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblManualSpeed, "LblManualSpeed")
        Me.LblManualSpeed.ForeColor = System.Drawing.Color.White
        Me.LblManualSpeed.Name = "LblManualSpeed"
        '
        'LblReturnSpeed
        '
        Me.LblReturnSpeed.BackColor = System.Drawing.Color.Black
        Me.LblReturnSpeed.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblReturnSpeed, "LblReturnSpeed")
        Me.LblReturnSpeed.ForeColor = System.Drawing.Color.White
        Me.LblReturnSpeed.Name = "LblReturnSpeed"
        '
        'LblTestSpeed
        '
        Me.LblTestSpeed.BackColor = System.Drawing.Color.Black
        Me.LblTestSpeed.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblTestSpeed, "LblTestSpeed")
        Me.LblTestSpeed.ForeColor = System.Drawing.Color.White
        Me.LblTestSpeed.Name = "LblTestSpeed"
        '
        'LblTestModeDisp
        '
        Me.LblTestModeDisp.BackColor = System.Drawing.Color.Black
        Me.LblTestModeDisp.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblTestModeDisp, "LblTestModeDisp")
        Me.LblTestModeDisp.ForeColor = System.Drawing.Color.Green
        Me.LblTestModeDisp.Name = "LblTestModeDisp"
        '
        'LblSettingModeDisp
        '
        Me.LblSettingModeDisp.BackColor = System.Drawing.Color.Black
        Me.LblSettingModeDisp.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblSettingModeDisp, "LblSettingModeDisp")
        Me.LblSettingModeDisp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSettingModeDisp.Name = "LblSettingModeDisp"
        '
        'LblNormalTestDsip
        '
        Me.LblNormalTestDsip.BackColor = System.Drawing.Color.Black
        Me.LblNormalTestDsip.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblNormalTestDsip, "LblNormalTestDsip")
        Me.LblNormalTestDsip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNormalTestDsip.Name = "LblNormalTestDsip"
        '
        'LblBreakTestDsip
        '
        Me.LblBreakTestDsip.BackColor = System.Drawing.Color.Black
        Me.LblBreakTestDsip.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblBreakTestDsip, "LblBreakTestDsip")
        Me.LblBreakTestDsip.ForeColor = System.Drawing.Color.Blue
        Me.LblBreakTestDsip.Name = "LblBreakTestDsip"
        '
        'LblDisplValue
        '
        Me.LblDisplValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDisplValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.LblDisplValue, "LblDisplValue")
        Me.LblDisplValue.ForeColor = System.Drawing.Color.Black
        Me.LblDisplValue.Name = "LblDisplValue"
        '
        'LblForceValue
        '
        Me.LblForceValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblForceValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.LblForceValue, "LblForceValue")
        Me.LblForceValue.ForeColor = System.Drawing.Color.Black
        Me.LblForceValue.Name = "LblForceValue"
        '
        'LblOffLineDisp
        '
        Me.LblOffLineDisp.BackColor = System.Drawing.Color.Black
        Me.LblOffLineDisp.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblOffLineDisp, "LblOffLineDisp")
        Me.LblOffLineDisp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblOffLineDisp.Name = "LblOffLineDisp"
        '
        'LblForceUnit
        '
        Me.LblForceUnit.BackColor = System.Drawing.Color.Black
        Me.LblForceUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblForceUnit, "LblForceUnit")
        Me.LblForceUnit.ForeColor = System.Drawing.Color.White
        Me.LblForceUnit.Name = "LblForceUnit"
        '
        'LblDisplUnit
        '
        Me.LblDisplUnit.BackColor = System.Drawing.Color.Black
        Me.LblDisplUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDisplUnit, "LblDisplUnit")
        Me.LblDisplUnit.ForeColor = System.Drawing.Color.White
        Me.LblDisplUnit.Name = "LblDisplUnit"
        '
        'LblForce
        '
        Me.LblForce.BackColor = System.Drawing.Color.Black
        Me.LblForce.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblForce, "LblForce")
        Me.LblForce.ForeColor = System.Drawing.Color.White
        Me.LblForce.Name = "LblForce"
        '
        'LblDispl
        '
        Me.LblDispl.BackColor = System.Drawing.Color.Black
        Me.LblDispl.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispl, "LblDispl")
        Me.LblDispl.ForeColor = System.Drawing.Color.White
        Me.LblDispl.Name = "LblDispl"
        '
        'LblDispOverLoad
        '
        Me.LblDispOverLoad.BackColor = System.Drawing.Color.Black
        Me.LblDispOverLoad.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispOverLoad, "LblDispOverLoad")
        Me.LblDispOverLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDispOverLoad.Name = "LblDispOverLoad"
        '
        'LblDispUpLimit
        '
        Me.LblDispUpLimit.BackColor = System.Drawing.Color.Black
        Me.LblDispUpLimit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispUpLimit, "LblDispUpLimit")
        Me.LblDispUpLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDispUpLimit.Name = "LblDispUpLimit"
        '
        'LblDispDownLimit
        '
        Me.LblDispDownLimit.BackColor = System.Drawing.Color.Black
        Me.LblDispDownLimit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispDownLimit, "LblDispDownLimit")
        Me.LblDispDownLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDispDownLimit.Name = "LblDispDownLimit"
        '
        'LblDispEmergencyStop
        '
        Me.LblDispEmergencyStop.BackColor = System.Drawing.Color.Black
        Me.LblDispEmergencyStop.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblDispEmergencyStop, "LblDispEmergencyStop")
        Me.LblDispEmergencyStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDispEmergencyStop.Name = "LblDispEmergencyStop"
        '
        'lblDisplDummy
        '
        Me.lblDisplDummy.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lblDisplDummy, "lblDisplDummy")
        Me.lblDisplDummy.Name = "lblDisplDummy"
        '
        'lblForceDummy
        '
        Me.lblForceDummy.BackColor = System.Drawing.Color.Black
        Me.lblForceDummy.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblForceDummy, "lblForceDummy")
        Me.lblForceDummy.Name = "lblForceDummy"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'frmAmpCondition
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.lblForceDummy)
        Me.Controls.Add(Me.lblDisplDummy)
        Me.Controls.Add(Me.LblCompression)
        Me.Controls.Add(Me.lblTension)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.TxtDispNanualSpeed)
        Me.Controls.Add(Me.TxtDispReturnSpeed)
        Me.Controls.Add(Me.TxtDispTestSpeed)
        Me.Controls.Add(Me.CmdDZKey)
        Me.Controls.Add(Me.CmdFZKey)
        Me.Controls.Add(Me.CmdDownKey)
        Me.Controls.Add(Me.CmdUpKey)
        Me.Controls.Add(Me.stsInchingDown)
        Me.Controls.Add(Me.stsInchingUp)
        Me.Controls.Add(Me.LblOnLineDisp)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblTestTime)
        Me.Controls.Add(Me.LblDispTestTime)
        Me.Controls.Add(Me.LblDispTestCondition)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblSpeed)
        Me.Controls.Add(Me.LblManualSpeed)
        Me.Controls.Add(Me.LblReturnSpeed)
        Me.Controls.Add(Me.LblTestSpeed)
        Me.Controls.Add(Me.LblTestModeDisp)
        Me.Controls.Add(Me.LblSettingModeDisp)
        Me.Controls.Add(Me.LblNormalTestDsip)
        Me.Controls.Add(Me.LblBreakTestDsip)
        Me.Controls.Add(Me.LblDisplValue)
        Me.Controls.Add(Me.LblForceValue)
        Me.Controls.Add(Me.LblOffLineDisp)
        Me.Controls.Add(Me.LblForceUnit)
        Me.Controls.Add(Me.LblDisplUnit)
        Me.Controls.Add(Me.LblForce)
        Me.Controls.Add(Me.LblDispl)
        Me.Controls.Add(Me.LblDispOverLoad)
        Me.Controls.Add(Me.LblDispUpLimit)
        Me.Controls.Add(Me.LblDispDownLimit)
        Me.Controls.Add(Me.LblDispEmergencyStop)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmAmpCondition"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDisplDummy As System.Windows.Forms.Label
    Friend WithEvents lblForceDummy As System.Windows.Forms.Label
#End Region 
End Class
