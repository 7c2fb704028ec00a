' Shows and edits the program's serial-port and system settings, loading them from lComm and lVal
' when the form opens and writing them back when Register is pressed. FrmSystem_Load fills the
' combo boxes and controls from the stored values. FrmSystem_Activated switches between a compact
' layout and a detailed one, driven by DispFlg. ReloadSystem copies every control back into lComm
' and lVal, calls SystemFileMake, and may re-run ComInitJob. The Txt_System handlers pass each
' text box through clsTextC on enter, key press, text change and leave.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Friend Class frmSystemSetting
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Indexes into the Txt_System control array, used by both FrmSystem_Load and ReloadSystem so
	''' each box maps to the same lVal field.
	''' </summary>
	Private Const DefTimeOut As Short = 0
	Private Const DefDispTime As Short = 1
	Private Const DefConnect As Short = 2
	Private Const DefSysTimer As Short = 3
	Private Const SystemRegist As Short = 0
	Private Const SystemCancel As Short = 1
	''' <summary>
	''' 0 selects the compact layout and 1 the detailed one; it is reset to 0 on every load and
	''' raised to 1 by CmdDetailed or by GFlg.Debug = 1.
	''' </summary>
	Private DispFlg As Short '0:簡便モード
	Private Const DefStringFrmSystem As Short = 0
	
	Private Sub Cmd_Operation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Operation.Click
		' Cmd_Operation is a control array: index 0 saves the settings and closes, index 1 closes
		' without saving.
		Dim Index As Short = Cmd_Operation.GetIndex(eventSender)
		
		Select Case Index
			'登録
			Case SystemRegist
				ReloadSystem()
				'機内変数のリロード
				Me.Close()
			Case SystemCancel
				Me.Close()
		End Select
	End Sub
	
	Private Sub ReloadSystem()
		' Each combo stores both its text and its SelectedIndex, and FrmSystem_Load restores the
		' selection from the Index value alone.
		lComm.PortNo.Data = Cmb_Comport.Text
		lComm.PortNo.Index = CShort(Cmb_Comport.SelectedIndex)
		lComm.BaundRate.Data = Cmb_ComBaud.Text
		lComm.BaundRate.Index = CShort(Cmb_ComBaud.SelectedIndex)
		lComm.DataBits.Data = Cmb_Datalen.Text
		lComm.DataBits.Index = CShort(Cmb_Datalen.SelectedIndex)
		lComm.StopBit.Data = Cmb_StopBit.Text
		lComm.StopBit.Index = CShort(Cmb_StopBit.SelectedIndex)
		lComm.Parity.Data = Cmb_ComParity.Text
		lComm.Parity.Index = CShort(Cmb_ComParity.SelectedIndex)
		' CShort raises an exception if the text is empty, not a number, or outside the Short
		' range.
		lVal.TimeOut = CShort(Txt_System(DefTimeOut).Text)
		lVal.DispTimer = CShort(Txt_System(DefDispTime).Text)
		lVal.OfflineCount = CShort(Txt_System(DefConnect).Text)
		lVal.SysTimer = CShort(Txt_System(DefSysTimer).Text)
		' CheckState converts to 0 for Unchecked, 1 for Checked and 2 for Indeterminate.
		lVal.flgScreenFront = CShort(chkScreenFront.CheckState)
		lVal.flgPanelRock = CShort(chkPanelRock.CheckState)
		lVal.flgInchingKeyRock = CShort(chkInchingKeyRock.CheckState)
		lVal.flgLogFileInitial = CShort(chkLogFileInitial.CheckState)
		lVal.flgRealTimeGraph = CShort(chkRealTimeGraph.CheckState)
		lVal.flgDataClear = CShort(chkDataClear.CheckState)
		lVal.flgConditionRock = CShort(chkConditionRock.CheckState)
		lVal.flgForceZero = CShort(chkForceZero.CheckState)
		lVal.flgDisplZero = CShort(chkDisplZero.CheckState)
		'３言語設定
		lVal.LanguageFlg = CShort(CmbLanguage.SelectedIndex + 1)
		If ChkLanguage.CheckState = System.Windows.Forms.CheckState.Unchecked Then
		Else
			lVal.LanguageFlg = 0
		End If
		'デフォルト設定
		If ChkUnitDefult.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' Same one-based scheme: the fourth unit gives index 3, which is stored as 4, and 0
			' means the default checkbox is ticked.
			lVal.ForceUnitFlg = CShort(CmbForceUniteSelect.SelectedIndex + 1)
		Else
			lVal.ForceUnitFlg = 0
		End If
		
		SystemFileMake()
		' The port is re-initialised only when InitDisp is not 20 and CommPortInit is already at
		' least 1. ComInitJob is called with 0, pending messages are processed, then it is called
		' with 1, so the flag ends at 1.
		If (GFlg.InitDisp <> 20) Then
			If GFlg.CommPortInit >= 1 Then
				GFlg.CommPortInit = 0
				ComInitJob(GFlg.CommPortInit)
				System.Windows.Forms.Application.DoEvents()
				GFlg.CommPortInit = 1
				ComInitJob(GFlg.CommPortInit)
			End If
		End If
	End Sub
	
	Private Sub CmdDetailed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdDetailed.Click
		' Re-running the Activated logic enlarges the form and enables the detailed serial
		' controls at once.
		DispFlg = 1
		FrmSystem_Activated(Me, New System.EventArgs())
	End Sub
	
	Private Sub FrmSystem_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Static YenBefore As Byte
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim StInputBox As String
		' The modifier bits sit above the key code, so Control (&H20000) becomes 2 here, and that
		' is the bit tested below.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If (Shift And 2) Then
			' YenBefore is Static, so it remembers the previous Control keystroke: Ctrl+P followed
			' by Ctrl+V opens the input box. Only keystrokes made while Control is held update it.
			If YenBefore = &H50S And KeyCode = &H56S Then
				StInputBox = InputBox(BaseObjectString.NomalMsg(4).StrMessage, BaseObjectString.NomalMsg(5).StrMessage, 0)
				' The typed text is compared with a fixed code; a match sets GFlg.FullVersion to
				' 0, and anything else shows error message 17.
				If StInputBox = "430818" Then
					GFlg.FullVersion = 0
					Call SetDefMessage(6, "")
				Else
					Call SetDefErrMessage(17, "")
				End If
			End If
			If KeyCode = &H50S Then
				YenBefore = CByte(KeyCode)
			Else
				YenBefore = 0
			End If
		End If
		' The layout is reapplied after every key press.
		FrmSystem_Activated(Me, New System.EventArgs())
	End Sub
	
	Private Sub FrmSystem_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Nothing is False for a Boolean, so the compact layout leaves the detailed serial
		' controls disabled.
		Dim Enable As Boolean = Nothing
		
		If GFlg.Debug = 1 Then
			DispFlg = 1
		End If
		
		If DispFlg = 0 Then
			Me.Width = 468
			Me.Height = 219
		Else
			Me.Width = 468
			Me.Height = 531
			Enable = True
		End If
		System.Windows.Forms.Application.DoEvents()
		Lbl_ComBaud.Enabled = Enable
		Cmb_ComBaud.Enabled = Enable
		Lbl_Datalen.Enabled = Enable
		Cmb_Datalen.Enabled = Enable
		Lbl_StopBit.Enabled = Enable
		Cmb_StopBit.Enabled = Enable
		Lbl_ComParity.Enabled = Enable
		Cmb_ComParity.Enabled = Enable
		Lbl_ComTimeOut.Enabled = Enable
		Txt_System(DefTimeOut).Enabled = Enable
		Lbl_ComTimeOutLabel.Enabled = Enable
	End Sub
	
	Private Sub FrmSystem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Centres the form over frmAppMain: (main width − form width) / 2 + main left, done in
		' twips. For example, a main window 1000 pixels wide at left 100 and a form 468 pixels
		' wide give 266 + 100 = 366.
		Me.Left = VB6.TwipsToPixelsX(((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2) + VB6.PixelsToTwipsX(frmAppMain.Left))
		Me.Top = VB6.TwipsToPixelsY(((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2) + VB6.PixelsToTwipsY(frmAppMain.Top))
		
		'簡便モードで開く
		DispFlg = 0
		
		Cmb_Comport.Items.Clear()
		Cmb_Comport.Items.Add(CStr(1))
		Cmb_Comport.Items.Add(CStr(2))
		Cmb_Comport.Items.Add(CStr(3))
		Cmb_Comport.Items.Add(CStr(4))
		Cmb_Comport.Items.Add(CStr(5))
		Cmb_Comport.Items.Add(CStr(6))
		Cmb_Comport.Items.Add(CStr(7))
		Cmb_Comport.Items.Add(CStr(8))
		Cmb_Comport.Items.Add(CStr(9))
		Cmb_Comport.Items.Add(CStr(10))
		
		Cmb_ComBaud.Items.Clear()
		Cmb_ComBaud.Items.Add(CStr(38400))
		Cmb_ComBaud.Items.Add(CStr(57600))
		Cmb_ComBaud.Items.Add(CStr(115200))
		
		Cmb_Datalen.Items.Clear()
		Cmb_Datalen.Items.Add(CStr(7))
		Cmb_Datalen.Items.Add(CStr(8))
		
		Cmb_StopBit.Items.Clear()
		Cmb_StopBit.Items.Add(CStr(1))
		Cmb_StopBit.Items.Add(CStr(2))
		
		Cmb_ComParity.Items.Clear()
		Cmb_ComParity.Items.Add("N")
		Cmb_ComParity.Items.Add("O")
		Cmb_ComParity.Items.Add("E")
		
		' Each stored Index must be within the item counts just added (10, 3, 2, 2 and 3);
		' otherwise assigning SelectedIndex throws.
		Cmb_Comport.SelectedIndex = lComm.PortNo.Index
		Cmb_ComBaud.SelectedIndex = lComm.BaundRate.Index
		Cmb_Datalen.SelectedIndex = lComm.DataBits.Index
		Cmb_StopBit.SelectedIndex = lComm.StopBit.Index
		Cmb_ComParity.SelectedIndex = lComm.Parity.Index
		
		Txt_System(DefTimeOut).Text = CStr(lVal.TimeOut)
		Txt_System(DefDispTime).Text = CStr(lVal.DispTimer)
		Txt_System(DefConnect).Text = CStr(lVal.OfflineCount)
		Txt_System(DefSysTimer).Text = CStr(lVal.SysTimer)
		chkScreenFront.CheckState = CShort(lVal.flgScreenFront)
		chkPanelRock.CheckState = CShort(lVal.flgPanelRock)
		chkInchingKeyRock.CheckState = CShort(lVal.flgInchingKeyRock)
		chkLogFileInitial.CheckState = CShort(lVal.flgLogFileInitial)
		chkRealTimeGraph.CheckState = CShort(lVal.flgRealTimeGraph)
		chkDataClear.CheckState = CShort(lVal.flgDataClear)
		chkConditionRock.CheckState = CShort(lVal.flgConditionRock)
		chkForceZero.CheckState = CShort(lVal.flgForceZero)
		chkDisplZero.CheckState = CShort(lVal.flgDisplZero)
		'３言語対応（コンボセット）
		Dim i As Short
		CmbLanguage.Items.Clear()
		' Lists languages 0 to LanguageRegNo − 1. Ticking ChkLanguage fires its handler, which
		' enables or disables the combo to match.
		For i = 0 To clsLngC.LanguageRegNo - 1
			CmbLanguage.Items.Add(clsLngC.GetLanguageStr(i))
		Next 
		If lVal.LanguageFlg = 0 Then
			ChkLanguage.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			ChkLanguage.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		' The selection comes from lVal.LanguageNo, while ReloadSystem saves to LanguageFlg.
		CmbLanguage.SelectedIndex = lVal.LanguageNo
		
		'デフォルト設定
		CmbForceUniteSelect.Items.Clear()
		For i = 1 To 4
			CmbForceUniteSelect.Items.Add(lVal.ForceItem(i).cUnit)
		Next 
		If lVal.ForceUnitFlg = 0 Then
			ChkUnitDefult.CheckState = System.Windows.Forms.CheckState.Checked
			' A flag of 0 selects the first unit (index 0); a flag n from 1 to 4 selects index n −
			' 1.
			i = lVal.ForceUnitFlg
		Else
			ChkUnitDefult.CheckState = System.Windows.Forms.CheckState.Unchecked
			i = lVal.ForceUnitFlg - 1
		End If
		CmbForceUniteSelect.SelectedIndex = i
		
	End Sub
	
	Private Sub ChkLanguage_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkLanguage.CheckStateChanged
		If ChkLanguage.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			CmbLanguage.Enabled = True
		Else
			CmbLanguage.Enabled = False
		End If
	End Sub
	
	Private Sub ChkUnitDefult_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkUnitDefult.CheckStateChanged
		If ChkUnitDefult.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			CmbForceUniteSelect.Enabled = True
			Label1.Enabled = True
			Frame1.Enabled = True
		Else
			CmbForceUniteSelect.Enabled = False
			Label1.Enabled = False
			Frame1.Enabled = False
		End If
	End Sub
	
	Private Sub CmbForceUniteSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbForceUniteSelect.SelectedIndexChanged
		' The combo index is zero-based while ForceItem is read here as 1 to 4, hence the + 1.
		TxtForceUnitSelect.Text = lVal.ForceItem(CmbForceUniteSelect.SelectedIndex + 1).cFormat
	End Sub
	
	Private Sub Txt_System_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_System.TextChanged
		Dim Index As Short = Txt_System.GetIndex(eventSender)
		
		'文字数制御
		clsTextC.StrLenCheck(Txt_System(Index), 5)
		
		'数値チェック
		clsTextC.fTextBoxNumberCheck(Txt_System(Index))
	End Sub
	
	Private Sub Txt_System_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_System.Enter
		Dim Index As Short = Txt_System.GetIndex(eventSender)
		
		' Called on each focus entry, before the matching TextValReturn call in Txt_System_Leave.
		clsTextC.TextValSave(Txt_System(Index))
	End Sub
	
	Private Sub Txt_System_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt_System.KeyPress
		Dim Index As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Index = Txt_System.GetIndex(eventSender)
		
		clsTextC.TextKeyCheck(Txt_System(Index), Index, KeyAscii, False)
		
		' If TextKeyCheck leaves KeyAscii at 0, the keystroke is marked handled and so is dropped.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Txt_System_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_System.Leave
		Dim Index As Short = Txt_System.GetIndex(eventSender)
		
		clsTextC.TextValReturn(Txt_System(Index))
		
	End Sub
End Class
