<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemSetting
#Region "Windows フォーム デザイナで生成されたコード"
    Public ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Public WithEvents ChkLanguage As System.Windows.Forms.CheckBox
    Public WithEvents CmbLanguage As System.Windows.Forms.ComboBox
    Public WithEvents FrmLanguage As System.Windows.Forms.GroupBox
    Public WithEvents chkConditionRock As System.Windows.Forms.CheckBox
    Public WithEvents ChkUnitDefult As System.Windows.Forms.CheckBox
    Public WithEvents TxtForceUnitSelect As System.Windows.Forms.TextBox
    Public WithEvents CmbForceUniteSelect As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkDataClear As System.Windows.Forms.CheckBox
    Public WithEvents chkRealTimeGraph As System.Windows.Forms.CheckBox
    Public WithEvents chkLogFileInitial As System.Windows.Forms.CheckBox
    Public WithEvents chkInchingKeyRock As System.Windows.Forms.CheckBox
    Public WithEvents chkPanelRock As System.Windows.Forms.CheckBox
    Public WithEvents chkScreenFront As System.Windows.Forms.CheckBox
    Public WithEvents _Txt_System_3 As System.Windows.Forms.TextBox
    Public WithEvents _Txt_System_2 As System.Windows.Forms.TextBox
    Public WithEvents _Txt_System_1 As System.Windows.Forms.TextBox
    Public WithEvents Lbl_SysTimer_Name As System.Windows.Forms.Label
    Public WithEvents Lbl_SysTimer_Unit As System.Windows.Forms.Label
    Public WithEvents Lbl_OfflineCount_Unit As System.Windows.Forms.Label
    Public WithEvents Lbl_DispTime As System.Windows.Forms.Label
    Public WithEvents Lbl_Connect As System.Windows.Forms.Label
    Public WithEvents Lbl_TrackDispTime As System.Windows.Forms.Label
    Public WithEvents Frm_Detailed As System.Windows.Forms.GroupBox
    Public WithEvents CmdDetailed As System.Windows.Forms.Button
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdRegist As System.Windows.Forms.Button
    Public WithEvents Frm_Operation As System.Windows.Forms.GroupBox
    Public WithEvents Cmb_Comport As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_ComBaud As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_Datalen As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_ComParity As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_StopBit As System.Windows.Forms.ComboBox
    Public WithEvents TxtComTimeOut As System.Windows.Forms.TextBox
    Public WithEvents Lbl_Comport As System.Windows.Forms.Label
    Public WithEvents Lbl_ComBaud As System.Windows.Forms.Label
    Public WithEvents Lbl_Datalen As System.Windows.Forms.Label
    Public WithEvents Lbl_ComParity As System.Windows.Forms.Label
    Public WithEvents Lbl_StopBit As System.Windows.Forms.Label
    Public WithEvents Lbl_ComTimeOut As System.Windows.Forms.Label
    Public WithEvents Lbl_ComTimeOutLabel As System.Windows.Forms.Label
    Public WithEvents Frm_SerialPort As System.Windows.Forms.GroupBox
    Public WithEvents Cmd_Operation As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents Txt_System As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemSetting))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.FrmLanguage = New System.Windows.Forms.GroupBox
        Me.ChkLanguage = New System.Windows.Forms.CheckBox
        Me.CmbLanguage = New System.Windows.Forms.ComboBox
        Me.Frm_Detailed = New System.Windows.Forms.GroupBox
        Me.chkDisplZero = New System.Windows.Forms.CheckBox
        Me.chkForceZero = New System.Windows.Forms.CheckBox
        Me.chkConditionRock = New System.Windows.Forms.CheckBox
        Me.ChkUnitDefult = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.TxtForceUnitSelect = New System.Windows.Forms.TextBox
        Me.CmbForceUniteSelect = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkDataClear = New System.Windows.Forms.CheckBox
        Me.chkRealTimeGraph = New System.Windows.Forms.CheckBox
        Me.chkLogFileInitial = New System.Windows.Forms.CheckBox
        Me.chkInchingKeyRock = New System.Windows.Forms.CheckBox
        Me.chkPanelRock = New System.Windows.Forms.CheckBox
        Me.chkScreenFront = New System.Windows.Forms.CheckBox
        Me._Txt_System_3 = New System.Windows.Forms.TextBox
        Me._Txt_System_2 = New System.Windows.Forms.TextBox
        Me._Txt_System_1 = New System.Windows.Forms.TextBox
        Me.Lbl_SysTimer_Name = New System.Windows.Forms.Label
        Me.Lbl_SysTimer_Unit = New System.Windows.Forms.Label
        Me.Lbl_OfflineCount_Unit = New System.Windows.Forms.Label
        Me.Lbl_DispTime = New System.Windows.Forms.Label
        Me.Lbl_Connect = New System.Windows.Forms.Label
        Me.Lbl_TrackDispTime = New System.Windows.Forms.Label
        Me.Frm_Operation = New System.Windows.Forms.GroupBox
        Me.CmdDetailed = New System.Windows.Forms.Button
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.CmdRegist = New System.Windows.Forms.Button
        Me.Frm_SerialPort = New System.Windows.Forms.GroupBox
        Me.Cmb_Comport = New System.Windows.Forms.ComboBox
        Me.Cmb_ComBaud = New System.Windows.Forms.ComboBox
        Me.Cmb_Datalen = New System.Windows.Forms.ComboBox
        Me.Cmb_ComParity = New System.Windows.Forms.ComboBox
        Me.Cmb_StopBit = New System.Windows.Forms.ComboBox
        Me.TxtComTimeOut = New System.Windows.Forms.TextBox
        Me.Lbl_Comport = New System.Windows.Forms.Label
        Me.Lbl_ComBaud = New System.Windows.Forms.Label
        Me.Lbl_Datalen = New System.Windows.Forms.Label
        Me.Lbl_ComParity = New System.Windows.Forms.Label
        Me.Lbl_StopBit = New System.Windows.Forms.Label
        Me.Lbl_ComTimeOut = New System.Windows.Forms.Label
        Me.Lbl_ComTimeOutLabel = New System.Windows.Forms.Label
        Me.Cmd_Operation = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Txt_System = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.FrmLanguage.SuspendLayout()
        Me.Frm_Detailed.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frm_Operation.SuspendLayout()
        Me.Frm_SerialPort.SuspendLayout()
        CType(Me.Cmd_Operation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_System, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Red
        Me.Text1.Name = "Text1"
        '
        'FrmLanguage
        '
        Me.FrmLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.FrmLanguage.Controls.Add(Me.ChkLanguage)
        Me.FrmLanguage.Controls.Add(Me.CmbLanguage)
        resources.ApplyResources(Me.FrmLanguage, "FrmLanguage")
        Me.FrmLanguage.ForeColor = System.Drawing.Color.Blue
        Me.FrmLanguage.Name = "FrmLanguage"
        Me.FrmLanguage.TabStop = False
        '
        'ChkLanguage
        '
        Me.ChkLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.ChkLanguage.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ChkLanguage, "ChkLanguage")
        Me.ChkLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkLanguage.Name = "ChkLanguage"
        Me.ChkLanguage.UseVisualStyleBackColor = False
        '
        'CmbLanguage
        '
        Me.CmbLanguage.BackColor = System.Drawing.SystemColors.Window
        Me.CmbLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbLanguage, "CmbLanguage")
        Me.CmbLanguage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbLanguage.Name = "CmbLanguage"
        '
        'Frm_Detailed
        '
        Me.Frm_Detailed.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Detailed.Controls.Add(Me.chkDisplZero)
        Me.Frm_Detailed.Controls.Add(Me.chkForceZero)
        Me.Frm_Detailed.Controls.Add(Me.chkConditionRock)
        Me.Frm_Detailed.Controls.Add(Me.ChkUnitDefult)
        Me.Frm_Detailed.Controls.Add(Me.Frame1)
        Me.Frm_Detailed.Controls.Add(Me.chkDataClear)
        Me.Frm_Detailed.Controls.Add(Me.chkRealTimeGraph)
        Me.Frm_Detailed.Controls.Add(Me.chkLogFileInitial)
        Me.Frm_Detailed.Controls.Add(Me.chkInchingKeyRock)
        Me.Frm_Detailed.Controls.Add(Me.chkPanelRock)
        Me.Frm_Detailed.Controls.Add(Me.chkScreenFront)
        Me.Frm_Detailed.Controls.Add(Me._Txt_System_3)
        Me.Frm_Detailed.Controls.Add(Me._Txt_System_2)
        Me.Frm_Detailed.Controls.Add(Me._Txt_System_1)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_SysTimer_Name)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_SysTimer_Unit)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_OfflineCount_Unit)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_DispTime)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_Connect)
        Me.Frm_Detailed.Controls.Add(Me.Lbl_TrackDispTime)
        resources.ApplyResources(Me.Frm_Detailed, "Frm_Detailed")
        Me.Frm_Detailed.ForeColor = System.Drawing.Color.Blue
        Me.Frm_Detailed.Name = "Frm_Detailed"
        Me.Frm_Detailed.TabStop = False
        '
        'chkDisplZero
        '
        Me.chkDisplZero.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisplZero.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkDisplZero, "chkDisplZero")
        Me.chkDisplZero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisplZero.Name = "chkDisplZero"
        Me.chkDisplZero.UseVisualStyleBackColor = False
        '
        'chkForceZero
        '
        Me.chkForceZero.BackColor = System.Drawing.SystemColors.Control
        Me.chkForceZero.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkForceZero, "chkForceZero")
        Me.chkForceZero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForceZero.Name = "chkForceZero"
        Me.chkForceZero.UseVisualStyleBackColor = False
        '
        'chkConditionRock
        '
        Me.chkConditionRock.BackColor = System.Drawing.SystemColors.Control
        Me.chkConditionRock.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkConditionRock, "chkConditionRock")
        Me.chkConditionRock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConditionRock.Name = "chkConditionRock"
        Me.chkConditionRock.UseVisualStyleBackColor = False
        '
        'ChkUnitDefult
        '
        Me.ChkUnitDefult.BackColor = System.Drawing.SystemColors.Control
        Me.ChkUnitDefult.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ChkUnitDefult, "ChkUnitDefult")
        Me.ChkUnitDefult.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkUnitDefult.Name = "ChkUnitDefult"
        Me.ChkUnitDefult.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TxtForceUnitSelect)
        Me.Frame1.Controls.Add(Me.CmbForceUniteSelect)
        Me.Frame1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'TxtForceUnitSelect
        '
        Me.TxtForceUnitSelect.AcceptsReturn = True
        Me.TxtForceUnitSelect.BackColor = System.Drawing.SystemColors.Window
        Me.TxtForceUnitSelect.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtForceUnitSelect, "TxtForceUnitSelect")
        Me.TxtForceUnitSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtForceUnitSelect.Name = "TxtForceUnitSelect"
        '
        'CmbForceUniteSelect
        '
        Me.CmbForceUniteSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbForceUniteSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbForceUniteSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbForceUniteSelect, "CmbForceUniteSelect")
        Me.CmbForceUniteSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbForceUniteSelect.Name = "CmbForceUniteSelect"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'chkDataClear
        '
        Me.chkDataClear.BackColor = System.Drawing.SystemColors.Control
        Me.chkDataClear.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkDataClear, "chkDataClear")
        Me.chkDataClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDataClear.Name = "chkDataClear"
        Me.chkDataClear.UseVisualStyleBackColor = False
        '
        'chkRealTimeGraph
        '
        Me.chkRealTimeGraph.BackColor = System.Drawing.SystemColors.Control
        Me.chkRealTimeGraph.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkRealTimeGraph, "chkRealTimeGraph")
        Me.chkRealTimeGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRealTimeGraph.Name = "chkRealTimeGraph"
        Me.chkRealTimeGraph.UseVisualStyleBackColor = False
        '
        'chkLogFileInitial
        '
        Me.chkLogFileInitial.BackColor = System.Drawing.SystemColors.Control
        Me.chkLogFileInitial.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkLogFileInitial, "chkLogFileInitial")
        Me.chkLogFileInitial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogFileInitial.Name = "chkLogFileInitial"
        Me.chkLogFileInitial.UseVisualStyleBackColor = False
        '
        'chkInchingKeyRock
        '
        Me.chkInchingKeyRock.BackColor = System.Drawing.SystemColors.Control
        Me.chkInchingKeyRock.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkInchingKeyRock, "chkInchingKeyRock")
        Me.chkInchingKeyRock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInchingKeyRock.Name = "chkInchingKeyRock"
        Me.chkInchingKeyRock.UseVisualStyleBackColor = False
        '
        'chkPanelRock
        '
        Me.chkPanelRock.BackColor = System.Drawing.SystemColors.Control
        Me.chkPanelRock.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkPanelRock, "chkPanelRock")
        Me.chkPanelRock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPanelRock.Name = "chkPanelRock"
        Me.chkPanelRock.UseVisualStyleBackColor = False
        '
        'chkScreenFront
        '
        Me.chkScreenFront.BackColor = System.Drawing.SystemColors.Control
        Me.chkScreenFront.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkScreenFront, "chkScreenFront")
        Me.chkScreenFront.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScreenFront.Name = "chkScreenFront"
        Me.chkScreenFront.UseVisualStyleBackColor = False
        '
        '_Txt_System_3
        '
        Me._Txt_System_3.AcceptsReturn = True
        Me._Txt_System_3.BackColor = System.Drawing.SystemColors.Info
        Me._Txt_System_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Txt_System_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._Txt_System_3, "_Txt_System_3")
        Me._Txt_System_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_System.SetIndex(Me._Txt_System_3, CType(3, Short))
        Me._Txt_System_3.Name = "_Txt_System_3"
        '
        '_Txt_System_2
        '
        Me._Txt_System_2.AcceptsReturn = True
        Me._Txt_System_2.BackColor = System.Drawing.SystemColors.Info
        Me._Txt_System_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Txt_System_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._Txt_System_2, "_Txt_System_2")
        Me._Txt_System_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_System.SetIndex(Me._Txt_System_2, CType(2, Short))
        Me._Txt_System_2.Name = "_Txt_System_2"
        '
        '_Txt_System_1
        '
        Me._Txt_System_1.AcceptsReturn = True
        Me._Txt_System_1.BackColor = System.Drawing.SystemColors.Info
        Me._Txt_System_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Txt_System_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._Txt_System_1, "_Txt_System_1")
        Me._Txt_System_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_System.SetIndex(Me._Txt_System_1, CType(1, Short))
        Me._Txt_System_1.Name = "_Txt_System_1"
        '
        'Lbl_SysTimer_Name
        '
        Me.Lbl_SysTimer_Name.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_SysTimer_Name.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_SysTimer_Name, "Lbl_SysTimer_Name")
        Me.Lbl_SysTimer_Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_SysTimer_Name.Name = "Lbl_SysTimer_Name"
        '
        'Lbl_SysTimer_Unit
        '
        Me.Lbl_SysTimer_Unit.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_SysTimer_Unit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_SysTimer_Unit, "Lbl_SysTimer_Unit")
        Me.Lbl_SysTimer_Unit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_SysTimer_Unit.Name = "Lbl_SysTimer_Unit"
        '
        'Lbl_OfflineCount_Unit
        '
        Me.Lbl_OfflineCount_Unit.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_OfflineCount_Unit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_OfflineCount_Unit, "Lbl_OfflineCount_Unit")
        Me.Lbl_OfflineCount_Unit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_OfflineCount_Unit.Name = "Lbl_OfflineCount_Unit"
        '
        'Lbl_DispTime
        '
        Me.Lbl_DispTime.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_DispTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_DispTime, "Lbl_DispTime")
        Me.Lbl_DispTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_DispTime.Name = "Lbl_DispTime"
        '
        'Lbl_Connect
        '
        Me.Lbl_Connect.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Connect.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_Connect, "Lbl_Connect")
        Me.Lbl_Connect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Connect.Name = "Lbl_Connect"
        '
        'Lbl_TrackDispTime
        '
        Me.Lbl_TrackDispTime.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_TrackDispTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_TrackDispTime, "Lbl_TrackDispTime")
        Me.Lbl_TrackDispTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_TrackDispTime.Name = "Lbl_TrackDispTime"
        '
        'Frm_Operation
        '
        Me.Frm_Operation.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Operation.Controls.Add(Me.CmdDetailed)
        Me.Frm_Operation.Controls.Add(Me.CmdCancel)
        Me.Frm_Operation.Controls.Add(Me.CmdRegist)
        resources.ApplyResources(Me.Frm_Operation, "Frm_Operation")
        Me.Frm_Operation.ForeColor = System.Drawing.Color.Blue
        Me.Frm_Operation.Name = "Frm_Operation"
        Me.Frm_Operation.TabStop = False
        '
        'CmdDetailed
        '
        Me.CmdDetailed.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDetailed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDetailed.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.CmdDetailed, "CmdDetailed")
        Me.CmdDetailed.Name = "CmdDetailed"
        Me.CmdDetailed.UseVisualStyleBackColor = False
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Operation.SetIndex(Me.CmdCancel, CType(1, Short))
        resources.ApplyResources(Me.CmdCancel, "CmdCancel")
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.TabStop = False
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'CmdRegist
        '
        Me.CmdRegist.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRegist.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRegist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Operation.SetIndex(Me.CmdRegist, CType(0, Short))
        resources.ApplyResources(Me.CmdRegist, "CmdRegist")
        Me.CmdRegist.Name = "CmdRegist"
        Me.CmdRegist.TabStop = False
        Me.CmdRegist.UseVisualStyleBackColor = False
        '
        'Frm_SerialPort
        '
        Me.Frm_SerialPort.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_SerialPort.Controls.Add(Me.Cmb_Comport)
        Me.Frm_SerialPort.Controls.Add(Me.Cmb_ComBaud)
        Me.Frm_SerialPort.Controls.Add(Me.Cmb_Datalen)
        Me.Frm_SerialPort.Controls.Add(Me.Cmb_ComParity)
        Me.Frm_SerialPort.Controls.Add(Me.Cmb_StopBit)
        Me.Frm_SerialPort.Controls.Add(Me.TxtComTimeOut)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_Comport)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_ComBaud)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_Datalen)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_ComParity)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_StopBit)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_ComTimeOut)
        Me.Frm_SerialPort.Controls.Add(Me.Lbl_ComTimeOutLabel)
        resources.ApplyResources(Me.Frm_SerialPort, "Frm_SerialPort")
        Me.Frm_SerialPort.ForeColor = System.Drawing.Color.Blue
        Me.Frm_SerialPort.Name = "Frm_SerialPort"
        Me.Frm_SerialPort.TabStop = False
        '
        'Cmb_Comport
        '
        Me.Cmb_Comport.BackColor = System.Drawing.SystemColors.Window
        Me.Cmb_Comport.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmb_Comport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmb_Comport, "Cmb_Comport")
        Me.Cmb_Comport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_Comport.Name = "Cmb_Comport"
        '
        'Cmb_ComBaud
        '
        Me.Cmb_ComBaud.BackColor = System.Drawing.SystemColors.Window
        Me.Cmb_ComBaud.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Cmb_ComBaud, "Cmb_ComBaud")
        Me.Cmb_ComBaud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_ComBaud.Name = "Cmb_ComBaud"
        '
        'Cmb_Datalen
        '
        Me.Cmb_Datalen.BackColor = System.Drawing.SystemColors.Window
        Me.Cmb_Datalen.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Cmb_Datalen, "Cmb_Datalen")
        Me.Cmb_Datalen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_Datalen.Name = "Cmb_Datalen"
        '
        'Cmb_ComParity
        '
        Me.Cmb_ComParity.BackColor = System.Drawing.SystemColors.Window
        Me.Cmb_ComParity.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Cmb_ComParity, "Cmb_ComParity")
        Me.Cmb_ComParity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_ComParity.Name = "Cmb_ComParity"
        '
        'Cmb_StopBit
        '
        Me.Cmb_StopBit.BackColor = System.Drawing.SystemColors.Window
        Me.Cmb_StopBit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Cmb_StopBit, "Cmb_StopBit")
        Me.Cmb_StopBit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmb_StopBit.Name = "Cmb_StopBit"
        '
        'TxtComTimeOut
        '
        Me.TxtComTimeOut.AcceptsReturn = True
        Me.TxtComTimeOut.BackColor = System.Drawing.SystemColors.Info
        Me.TxtComTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtComTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtComTimeOut, "TxtComTimeOut")
        Me.TxtComTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_System.SetIndex(Me.TxtComTimeOut, CType(0, Short))
        Me.TxtComTimeOut.Name = "TxtComTimeOut"
        '
        'Lbl_Comport
        '
        Me.Lbl_Comport.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Comport.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_Comport, "Lbl_Comport")
        Me.Lbl_Comport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Comport.Name = "Lbl_Comport"
        '
        'Lbl_ComBaud
        '
        Me.Lbl_ComBaud.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_ComBaud.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_ComBaud, "Lbl_ComBaud")
        Me.Lbl_ComBaud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_ComBaud.Name = "Lbl_ComBaud"
        '
        'Lbl_Datalen
        '
        Me.Lbl_Datalen.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Datalen.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_Datalen, "Lbl_Datalen")
        Me.Lbl_Datalen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Datalen.Name = "Lbl_Datalen"
        '
        'Lbl_ComParity
        '
        Me.Lbl_ComParity.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_ComParity.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_ComParity, "Lbl_ComParity")
        Me.Lbl_ComParity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_ComParity.Name = "Lbl_ComParity"
        '
        'Lbl_StopBit
        '
        Me.Lbl_StopBit.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_StopBit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_StopBit, "Lbl_StopBit")
        Me.Lbl_StopBit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_StopBit.Name = "Lbl_StopBit"
        '
        'Lbl_ComTimeOut
        '
        Me.Lbl_ComTimeOut.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_ComTimeOut.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_ComTimeOut, "Lbl_ComTimeOut")
        Me.Lbl_ComTimeOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_ComTimeOut.Name = "Lbl_ComTimeOut"
        '
        'Lbl_ComTimeOutLabel
        '
        Me.Lbl_ComTimeOutLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_ComTimeOutLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lbl_ComTimeOutLabel, "Lbl_ComTimeOutLabel")
        Me.Lbl_ComTimeOutLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_ComTimeOutLabel.Name = "Lbl_ComTimeOutLabel"
        '
        'frmSystemSetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.FrmLanguage)
        Me.Controls.Add(Me.Frm_Detailed)
        Me.Controls.Add(Me.Frm_Operation)
        Me.Controls.Add(Me.Frm_SerialPort)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemSetting"
        Me.FrmLanguage.ResumeLayout(False)
        Me.Frm_Detailed.ResumeLayout(False)
        Me.Frm_Detailed.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frm_Operation.ResumeLayout(False)
        Me.Frm_SerialPort.ResumeLayout(False)
        Me.Frm_SerialPort.PerformLayout()
        CType(Me.Cmd_Operation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_System, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkDisplZero As System.Windows.Forms.CheckBox
    Public WithEvents chkForceZero As System.Windows.Forms.CheckBox
#End Region 
End Class
