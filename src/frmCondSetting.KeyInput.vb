' Handles key entry, one-page printing and control locking for the frmCondSetting dialog. Each
' KeyPress handler sends the key through clsTextC.TextKeyCheck, and Return moves focus around one
' of two rings: TxtTester → TxtTestItem → TxtMemo → TxtTester, and TxtTestTime → TxtApriCount →
' TxtMoveAvrage → TxtTestTime. The pd PrintPage handler lays out the current conditions from lVal,
' NomalMsg and the form's own controls. SetObjectAttr uses GetAttrControls to reach every control,
' including those inside group boxes, and keeps lLockedControls between calls so that unlocking
' undoes only its own locking.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Printing
Imports System.Math

Partial Friend Class frmCondSetting
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region

	'*******************************************************************************
	'* 機能　 :　テスタ名フィールド、キー入力処理
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtTester_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTester.KeyPress
		' Asc yields the character code as a Short, the form that TextKeyCheck takes and that is
		' compared with Keys.Return; pressing Enter gives code 13, the value of Keys.Return.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		' The field and KeyAscii are passed to clsTextC.TextKeyCheck. The lines after it read
		' KeyAscii again, so the value it holds after the call decides both the focus move and the
		' character the box receives.
		Call clsTextC.TextKeyCheck(TxtTester, 0, KeyAscii, 0)
		' Return moves on to the test item field, the next stop in the first focus ring.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtTestItem.Focus()
		End If

		' Writing the code back into KeyChar means any changed value replaces the typed character.
		eventArgs.KeyChar = Chr(KeyAscii)
		' A zero code marks the event handled, which stops the TextBox from inserting the
		' character.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TxtTestItem_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTestItem.Enter
		' The field is passed to TextValSaveSelect whenever it gains focus; TxtTester has no Enter
		' handler here.
		Call clsTextC.TextValSaveSelect(TxtTestItem)
	End Sub
	'*******************************************************************************
	'* 機能　 :　テスト項目フィールド内キー入力
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtTestItem_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTestItem.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Call clsTextC.TextKeyCheck(TxtTestItem, 0, KeyAscii, 0)
		' Return continues the first ring from the test item to the memo field.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtMemo.Focus()
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TxtMemo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtMemo.Enter
		Call clsTextC.TextValSaveSelect(TxtMemo)
	End Sub
	'*******************************************************************************
	'* 機能　 :　Memoフィールド内押下キー処理
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtMemo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtMemo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Call clsTextC.TextKeyCheck(TxtMemo, 0, KeyAscii, 0)
		' Return on the memo field closes the first ring back at the tester field.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtTester.Focus()
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TxtTestTime_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTestTime.Enter
		Call clsTextC.TextValSaveSelect(TxtTestTime)
	End Sub
	'*******************************************************************************
	'* 機能　 :　テスト時間フィールド内キー入力処理
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtTestTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTestTime.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Call clsTextC.TextKeyCheck(TxtTestTime, 0, KeyAscii, 0)
		' Return starts the second ring, moving from the test time to TxtApriCount.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtApriCount.Focus()
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	'*******************************************************************************
	'* 機能　 :　測定時間２
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtApriCount_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtApriCount.KeyPress
		' TxtApriCount follows the same key path but, unlike its neighbours in the ring, has no
		' Enter handler here.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Call clsTextC.TextKeyCheck(TxtApriCount, 0, KeyAscii, 0)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtMoveAvrage.Focus()
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TxtMoveAvrage_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtMoveAvrage.Enter
		Call clsTextC.TextValSaveSelect(TxtMoveAvrage)
	End Sub
	'*******************************************************************************
	'* 機能　 :　移動平均回数キー入力処理
	'*-----------------------------------------------------------------------------
	'* 引数　 :　ARG1 - イベントが発生したコントロールを識別するインスタンスが渡される
	'*           ARG2 - KeyPress で発生するKeyPressイベントの詳細が渡される
	'*******************************************************************************
	Private Sub TxtMoveAvrage_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtMoveAvrage.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Call clsTextC.TextKeyCheck(TxtMoveAvrage, 0, KeyAscii, 0)
		' Return on the moving-average field closes the second ring back at the test time field.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			TxtTestTime.Focus()
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter

		' Text1 gets the same entry treatment, although no KeyPress handler for it appears here.
		Call clsTextC.TextValSaveSelect(Text1)

	End Sub


	Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

		Dim mojiretu As String = ""
		Dim gP As Graphics
		gP = e.Graphics

		Dim KeySt As Short
		Dim lRow As Short

		' Millimetres apply to everything drawn on gP afterwards, including what the helper
		' routines draw with it.
		gP.PageUnit = GraphicsUnit.Millimeter

		' These two calls run before the title or any value is drawn. Anything they set is
		' therefore in place when the page reads lVal and the controls.
		Call SetStandCondition()
		Call SetTestCondition()

		' The title is drawn with the form's own caption, Me.Text.
		Call TitlePrint(gP, Text, 1, 1, False)

		lRow = 20

		' The two fixed blocks sit at column 20, rows 20 and 32, above the table that starts at
		' KeySt.
		Call TestCondPrint(gP, 20, 20)
		Call ApriCondPrint(gP, 20, 32)

		' KeySt (50) is the top row of the condition table, and each line sits 3 below the last,
		' so the final line, KeySt + 60, lands at 110. Captions go in column 20, values in column
		' 58 (20 + 38) and units in column 77 (20 + 57). The fourth argument is 1 only for numeric
		' value entries.
		KeySt = 50
		'テストコンデイション
		lRow = SetPrintOut(gP, NomalMsg(DefStatusStr).StrMessage, 24, 0, 20, KeySt)     'テストコンデイション
		lRow = SetPrintOut(gP, frmTestMain.Label6.Text, 24, 0, 20, KeySt + 3)
		lRow = SetPrintOut(gP, lVal.TestCount, 12, 1, 20 + 38, KeySt + 3)
		lRow = SetPrintOut(gP, Label26.Text, 12, 0, 20 + 57, KeySt + 3)
		lRow = SetPrintOut(gP, NomalMsg(DefOutPutReat).StrMessage, 24, 0, 20, KeySt + 6)
		lRow = SetPrintOut(gP, lVal.OutPutRate, 12, 1, 20 + 38, KeySt + 6)
		lRow = SetPrintOut(gP, lVal.TimeItem(0).cUnit, 12, 0, 20 + 57, KeySt + 6)
		lRow = SetPrintOut(gP, NomalMsg(DefTestUnit).StrMessage, 24, 0, 20, KeySt + 9)
		lRow = SetPrintOut(gP, NomalMsg(DefMsgDisplItem).StrMessage, 12, 0, 20 + 38, KeySt + 9)
		lRow = SetPrintOut(gP, lVal.DisplItem(0).cUnit, 12, 0, 20 + 57, KeySt + 9)
		lRow = SetPrintOut(gP, " ", 24, 0, 20, KeySt + 12)
		lRow = SetPrintOut(gP, NomalMsg(DefMsgForceItem).StrMessage, 12, 0, 20 + 38, KeySt + 12)
		lRow = SetPrintOut(gP, lVal.ForceItem(0).cUnit, 12, 0, 20 + 57, KeySt + 12)


		lRow = SetPrintOut(gP, Frame1.Text, 24, 0, 20, KeySt + 15)

		lRow = SetPrintOut(gP, Frame10.Text, 24, 0, 20, KeySt + 18)
		lRow = SetPrintOut(gP, lVal.LANLALIN(20).StrData, 12, 1, 20 + 38, KeySt + 18)

		lRow = SetPrintOut(gP, NomalMsg(DefLoadCellFS).StrMessage, 24, 0, 20, KeySt + 21)
		lRow = SetPrintOut(gP, lVal.UnitFullScal, 12, 1, 20 + 38, KeySt + 21)
		lRow = SetPrintOut(gP, lVal.ForceItem(0).cUnit, 12, 0, 20 + 57, KeySt + 21)

		' The stored setting, compared with 0 and 1, chooses which CmbTestMode item text is
		' printed. The page therefore shows the list wording instead of the raw number.
		Select Case lVal.LANLALIN(0).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbTestMode, 0))

			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbTestMode, 1))
		End Select
		lRow = SetPrintOut(gP, Frame6.Text, 24, 0, 20, KeySt + 24)
		lRow = SetPrintOut(gP, mojiretu, 24, 0, 20 + 38, KeySt + 24)
		lRow = SetPrintOut(gP, Label14.Text, 24, 0, 20, KeySt + 27)
		lRow = SetPrintOut(gP, TxtTestSpeed.Text, 12, 1, 20 + 38, KeySt + 27)
		lRow = SetPrintOut(gP, Label15.Text, 12, 0, 20 + 57, KeySt + 27)

		lRow = SetPrintOut(gP, Label16.Text, 24, 0, 20, KeySt + 30)
		lRow = SetPrintOut(gP, TxtReturnSpeed.Text, 12, 1, 20 + 38, KeySt + 30)
		lRow = SetPrintOut(gP, Label17.Text, 12, 0, 20 + 57, KeySt + 30)
		lRow = SetPrintOut(gP, Label18.Text, 24, 0, 20, KeySt + 33)
		lRow = SetPrintOut(gP, TxtManualSpeed.Text, 12, 1, 20 + 38, KeySt + 33)
		lRow = SetPrintOut(gP, Label19.Text, 12, 0, 20 + 57, KeySt + 33)

		' The return selection has three choices, 0 to 2, each mapped to the matching
		' CmbReturnSelect item.
		Select Case lVal.LANLALIN(4).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbReturnSelect, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbReturnSelect, 1))
			Case 2
				mojiretu = Trim(VB6.GetItemString(CmbReturnSelect, 2))
		End Select

		lRow = SetPrintOut(gP, Label21.Text, 24, 0, 20, KeySt + 36)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 38, KeySt + 36)

		Select Case lVal.LANLALIN(5).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbTestDir, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbTestDir, 1))
		End Select

		lRow = SetPrintOut(gP, Label12.Text, 24, 0, 20, KeySt + 39)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 38, KeySt + 39)

		Select Case lVal.LANLALIN(6).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbReturnTest, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbReturnTest, 1))
		End Select

		lRow = SetPrintOut(gP, Label13.Text, 24, 0, 20, KeySt + 42)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 38, KeySt + 42)

		lRow = SetPrintOut(gP, NomalMsg(DefCompForce).StrMessage, 24, 0, 20, KeySt + 45)
		lRow = SetPrintOut(gP, TxtCompForceValue.Text, 12, 1, 20 + 38, KeySt + 45)
		lRow = SetPrintOut(gP, lVal.ForceItem(0).cUnit, 12, 0, 20 + 57, KeySt + 45)

		Select Case lVal.LANLALIN(8).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 1))
			Case 2
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 2))
		End Select

		' The movement choice for the compression force goes in a second column pair, 96 and 134,
		' on the same row as the force value, KeySt + 45.
		lRow = SetPrintOut(gP, Label22.Text, 24, 0, 20 + 76, KeySt + 45)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 114, KeySt + 45)

		lRow = SetPrintOut(gP, NomalMsg(DefCompDispl).StrMessage, 24, 0, 20, KeySt + 48)
		lRow = SetPrintOut(gP, TxtCompDispValue.Text, 12, 1, 20 + 38, KeySt + 48)
		lRow = SetPrintOut(gP, lVal.DisplItem(0).cUnit, 12, 0, 20 + 57, KeySt + 48)

		Select Case lVal.LANLALIN(10).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 1))
			Case 2
				mojiretu = Trim(VB6.GetItemString(CmbCompForceMove, 2))
		End Select

		' The displacement row uses the same second column pair on row KeySt + 48, taking the item
		' text from CmbCompForceMove by LANLALIN(10).
		lRow = SetPrintOut(gP, Label24.Text, 24, 0, 20 + 76, KeySt + 48)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 114, KeySt + 48)

		'移動平均
		lRow = SetPrintOut(gP, Frame12.Text, 24, 0, 20, KeySt + 51)
		lRow = SetPrintOut(gP, lVal.LANLALIN(11).StrData, 12, 1, 20 + 38, KeySt + 51)
		lRow = SetPrintOut(gP, Label26.Text, 12, 0, 20 + 57, KeySt + 51)
		'トリガ検出

		Select Case lVal.LANLALIN(12).StrData
			Case 0
				mojiretu = Trim(VB6.GetItemString(CmbTriggerSorce, 0))
			Case 1
				mojiretu = Trim(VB6.GetItemString(CmbTriggerSorce, 1))
			Case 2
				mojiretu = Trim(VB6.GetItemString(CmbTriggerSorce, 2))
		End Select

		' This row prints the CmbTriggerSorce text chosen just above by LANLALIN(12).
		lRow = SetPrintOut(gP, NomalMsg(DefTrggerSorce).StrMessage, 24, 0, 20, KeySt + 54)
		lRow = SetPrintOut(gP, mojiretu, 12, 0, 20 + 38, KeySt + 54)
		lRow = SetPrintOut(gP, NomalMsg(DefTrggerForce).StrMessage, 24, 0, 20, KeySt + 57)
		lRow = SetPrintOut(gP, TxtTriggerForce.Text, 12, 1, 20 + 38, KeySt + 57)
		lRow = SetPrintOut(gP, lVal.ForceItem(0).cUnit, 12, 0, 20 + 57, KeySt + 57)

		lRow = SetPrintOut(gP, NomalMsg(DefTrggerDispl).StrMessage, 24, 0, 20, KeySt + 60)
		lRow = SetPrintOut(gP, TxtTriggerDispl.Text, 12, 1, 20 + 38, KeySt + 60)
		lRow = SetPrintOut(gP, lVal.DisplItem(0).cUnit, 12, 0, 20 + 57, KeySt + 60)


		' The lines are drawn after all the text. HasMorePages set to False ends the print job
		' after this single page.
		Call GraphLineDraw(gP)
		e.HasMorePages = False
		gP.Dispose()

	End Sub
	Private Sub CmdSetPath_Click()
		' The method has no parameters and no Handles clause; it only passes 89 to
		' frmAppMain.JobFlgSet.
		My.Forms.frmAppMain.JobFlgSet(89)
	End Sub

	''' <summary>
	''' The controls inside the frames that SetObjectAttr disabled. Unlocking enables only these,
	''' so the states that the dialog's own rules set stay as they are.
	''' </summary>
	Private lLockedControls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)

	''' <summary>
	''' With lFlg 0 the controls are always enabled; any other lFlg enables them only while
	''' gNowTestCount is 0. For example, lFlg 1 with gNowTestCount 3 gives lEnFlg False and locks
	''' the input controls.
	''' </summary>
	Private Sub SetObjectAttr(ByVal lFlg As Short)
		' Declaring the variable as Object relies on Option Strict Off, so Name, Enabled and
		' Parent are resolved late on each control.
		Dim MySub As Object
		Dim lPWord As Boolean
		Dim lEnFlg As Boolean

		If lFlg = 0 Then
			lEnFlg = True
		ElseIf gNowTestCount = 0 Then
			lEnFlg = True
		Else
			lEnFlg = False
		End If
		' Me.Controls holds only the form's direct children, so the controls placed inside each
		' GroupBox are gathered as well and visited by this loop.
		For Each MySub In GetAttrControls(Me)
			' Each control starts from lEnFlg, and the checks below force certain names to stay
			' enabled.
			lPWord = lEnFlg
			'ラベルの時
			If InStr(MySub.Name, "Label") > 0 Then
				lPWord = True
			End If
			' Frames staying enabled means a control inside one is governed by its own Enabled
			' setting, which the nested branch below manages.
			If InStr(MySub.Name, "Frame") > 0 Then
				lPWord = True
			End If
			If MySub.Name = "CmbSettingSelect" Then
				lPWord = True
			End If
			If MySub.Name = "CmdSendCondition" Then
				lPWord = True
			End If
			If MySub.Name = "LblTestData" Then
				lPWord = True
			End If
			' Direct children of the form are set to lPWord both ways, without any record being
			' kept.
			If MySub.Parent Is Me Then
				MySub.Enabled = lPWord
			ElseIf Not lPWord Then
				' A nested control is recorded only if it is enabled when locked. One already
				' disabled is not added, so the list never holds a duplicate even across repeated
				' locks.
				If MySub.Enabled Then lLockedControls.Add(MySub)
				MySub.Enabled = False
			ElseIf lLockedControls.Remove(MySub) Then
				MySub.Enabled = True
			End If
		Next
	End Sub

	''' <summary>
	''' Walks the children depth first, adding each control before its contents, and descends only
	''' into GroupBox controls, including group boxes nested in others. A parent with no children
	''' yields an empty list.
	''' </summary>
	Private Function GetAttrControls(ByVal lParent As System.Windows.Forms.Control) As System.Collections.Generic.List(Of System.Windows.Forms.Control)
		Dim lList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
		For Each lCtl As System.Windows.Forms.Control In lParent.Controls
			lList.Add(lCtl)
			If TypeOf lCtl Is System.Windows.Forms.GroupBox Then
				lList.AddRange(GetAttrControls(lCtl))
			End If
		Next
		Return lList
	End Function

End Class
