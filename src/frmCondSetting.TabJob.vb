' Shows and edits the condition-setting job tab. The standard page is filled from the
' lVal.LANLALIN slot table, and the test page is copied both ways between its controls and fields
' of lVal. TestConditionTabJob fills both pages and then polls. Each pass it takes an exit code
' from frmAppMain.MainMenuJob and acts on lJobFlg: receive, send, switch panels, check a password,
' or change the load-cell channel. When lTabSelect no longer equals 2, the on-screen values are
' written back into lVal. CheckSendStatus counts slots that are in a given status.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmCondSetting
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills the standard-conditions page from lVal.LANLALIN. DFlg is False while the controls are
	''' filled and becomes True only at the end. If DFlg2 is False, nothing is shown and DFlg stays
	''' False.
	''' </summary>
	Private Sub DispStandCondition()
		Dim i As Short
		Dim FulScl As Single
		
		' i starts at slot 0 and rises by exactly one per field, so each control reads the slot at
		' its fixed position in the table.
		i = 0
		DFlg = False
		If DFlg2 = False Then Exit Sub
        
		TxtFullScal.Text = lVal.UnitFullScal
		
		' i is the slot in lVal.LANLALIN, so the order of these steps must match that table. A
		' SelectedIndex outside the combo's item range throws.
		CmbTestMode.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbTestMode, lVal.LANLALIN(i).Status)
		i = i + 1
		' Val reads leading digits and gives 0 for text with none, so bad data shows as a number
		' instead of throwing. For example, "12abc" shows 12.
		TxtTestSpeed.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtTestSpeed, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtReturnSpeed.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtReturnSpeed, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtManualSpeed.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtManualSpeed, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbReturnSelect.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbReturnSelect, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbTestDir.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbTestDir, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbReturnTest.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbReturnTest, lVal.LANLALIN(i).Status)
		i = i + 1
		' The stored force is scaled by UnitMultiplier, made positive, then rounded to the decimal
		' places of ForceItem(0). For example, "-2.5" with multiplier 9.8 and 1 decimal shows
		' 24.5. CSng throws on text that is not a number, unlike Val.
		FulScl = System.Math.Round(System.Math.Abs(CSng(lVal.LANLALIN(i).StrData) * lVal.UnitMultiplier), lVal.ForceItem(0).cDecimalPont)
		TxtCompForceValue.Text = FulScl
		AttSet(TxtCompForceValue, lVal.LANLALIN(i).Status)
		i = i + 1
		' Displacement is shown without sign but with no unit scaling, unlike the force fields.
		TxtCompDispValue.Text = System.Math.Abs(Val(lVal.LANLALIN(i).StrData))
		AttSet(TxtCompDispValue, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCompForceMove.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCompForceMove, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCompDispMove.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCompDispMove, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtTestCount.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtTestCount, lVal.LANLALIN(i).Status)
		i = i + 1 '13
		CmbTriggerSorce.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbTriggerSorce, lVal.LANLALIN(i).Status)
		i = i + 1 '14
		FulScl = System.Math.Round(System.Math.Abs(CSng(lVal.LANLALIN(i).StrData) * lVal.UnitMultiplier), lVal.ForceItem(0).cDecimalPont)
		TxtTriggerForce.Text = FulScl
		AttSet(TxtTriggerForce, lVal.LANLALIN(i).Status)
		i = i + 1 '15
		TxtTriggerDispl.Text = System.Math.Abs(Val(lVal.LANLALIN(i).StrData))
		AttSet(TxtTriggerDispl, lVal.LANLALIN(i).Status)
		i = i + 1 '16
		' These combos pass the text through Val before it becomes an index; the other combos
		' convert StrData to an index implicitly, which throws on non-numeric text.
		CmbLS1Move.SelectedIndex = Val(lVal.LANLALIN(i).StrData)
		AttSet(CmbLS1Move, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbLS2Move.SelectedIndex = Val(lVal.LANLALIN(i).StrData)
		AttSet(CmbLS2Move, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbMAvrTime.SelectedIndex = Val(lVal.LANLALIN(i).StrData)
		AttSet(CmbMAvrTime, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbBreakSence.SelectedIndex = Val(lVal.LANLALIN(i).StrData)
		AttSet(CmbBreakSence, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbBreakMove.SelectedIndex = Val(lVal.LANLALIN(i).StrData)
		AttSet(CmbBreakMove, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCellCh.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCellCh, lVal.LANLALIN(i).Status)
		i = i + 1
		' Channel values are copied as raw text with no Val, so the stored formatting is shown
		' unchanged.
		TxtCH1FullScal.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH1FullScal, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH1ZeroPoint.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH1ZeroPoint, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH1CalPlus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH1CalPlus, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH1CalMinus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH1CalMinus, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH1CellSenc.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''' 2000/0519
		AttSet(CmbCH1CellSenc, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH2FullScal.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH2FullScal, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH2ZeroPoint.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH2ZeroPoint, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH2CalPlus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH2CalPlus, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH2CalMinus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH2CalMinus, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH2CellSenc.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2001/05/19
		AttSet(CmbCH2CellSenc, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH3FullScal.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH3FullScal, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH3ZeroPoint.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH3ZeroPoint, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH3CalPlus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH3CalPlus, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCH3CalMinus.Text = (lVal.LANLALIN(i).StrData)
		AttSet(TxtCH3CalMinus, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH3CellSenc.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2001/05/19
		AttSet(CmbCH3CellSenc, lVal.LANLALIN(i).Status)
		' When RomVersion does not contain "V800" (case-insensitive), the guarded controls keep
		' whatever they held. i still advances, so the later slots stay aligned.
		i = i + 1 '''''''''''''''''' 2000/06/05
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			CmbDisplSorce.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2000/06/05
			AttSet(CmbDisplSorce, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			CmbRiniaSesolt.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2000/06/05
			AttSet(CmbRiniaSesolt, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			TxtMaxStrok.Text = Val(lVal.LANLALIN(i).StrData) '''''''''''''''''' 2000/06/05
			AttSet(TxtMaxStrok, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		CmbSampleRate.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2001/05/19
		AttSet(CmbSampleRate, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbDispRate.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2000/06/05
		AttSet(CmbDispRate, lVal.LANLALIN(i).Status)
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			CmbCH1DAOut.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''' 2000/06/05
			AttSet(CmbCH1DAOut, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			' The slot is read as hexadecimal by prefixing "&H" before Val. For example, "1F"
			' shows 31.
			TxtCH1DAZeroPoint.Text = Val("&H" & lVal.LANLALIN(i).StrData)
			AttSet(TxtCH1DAZeroPoint, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			CmbCH2DAOut.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''' 2000/06/05
			AttSet(CmbCH2DAOut, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) Then
			TxtCH2DAZeroPoint.Text = Val("&H" & lVal.LANLALIN(i).StrData)
			AttSet(TxtCH2DAZeroPoint, lVal.LANLALIN(i).Status)
		End If
		i = i + 1
		TxtMotorPulse.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtMotorPulse, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtEncoderPulse.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtEncoderPulse, lVal.LANLALIN(i).Status)
		i = i + 1
		TxtCompPulse.Text = Val(lVal.LANLALIN(i).StrData)
		AttSet(TxtCompPulse, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbScrewPitch.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''' 2000/06/05
		AttSet(CmbScrewPitch, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbGearRatio.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''' 2000/06/05
		AttSet(CmbGearRatio, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbPulleyRatio.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''' 2000/06/05
		AttSet(CmbPulleyRatio, lVal.LANLALIN(i).Status)
		i = i + 1
		' The filter index is also stored in hex, so "A" selects item 10.
		CmbFilterSelect.SelectedIndex = Val("&H" & lVal.LANLALIN(i).StrData) '''''''''' 2000/06/14
		AttSet(CmbFilterSelect, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH1CalibUnit.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCH1CalibUnit, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH2CalibUnit.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCH2CalibUnit, lVal.LANLALIN(i).Status)
		i = i + 1
		CmbCH3CalibUnit.SelectedIndex = lVal.LANLALIN(i).StrData
		AttSet(CmbCH3CalibUnit, lVal.LANLALIN(i).Status)
		i = i + 1 '''''''''''''''''' 2000/06/19
        CmbForceUnitSelectOn.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2000/06/19
        AttSet(CmbForceUnitSelectOn, lVal.LANLALIN(i).Status) ''''''''''''''' 2000/06/19
        i = i + 1 '''''''''''''''''' 2000/07/19
        CmbDeyutiRatio.SelectedIndex = lVal.LANLALIN(i).StrData '''''''''''''''''' 2000/06/19
        AttSet(CmbDeyutiRatio, lVal.LANLALIN(i).Status) ''''''''''''''' 2000/06/19
        i = i + 1 '''''''''''''''''' 2000/07/19

        ' The unit labels come from the first force and displacement items, not from the slot
        ' table.
        LblForceUnit1.Text = lVal.ForceItem(0).cUnit
        LblForceUnit2.Text = lVal.ForceItem(0).cUnit
        LblForceUnit3.Text = lVal.ForceItem(0).cUnit
        LblForceUnit4.Text = lVal.ForceItem(0).cUnit
        LblForceUnit5.Text = lVal.ForceItem(0).cUnit
        LblForceUnit6.Text = lVal.ForceItem(0).cUnit
        LblDisplUnit1.Text = lVal.DisplItem(0).cUnit
        LblDisplUnit2.Text = lVal.DisplItem(0).cUnit
        LblDisplUnit3.Text = lVal.DisplItem(0).cUnit

        ' Because this runs last, an exception in any earlier assignment leaves DFlg False.
        DFlg = True
	End Sub
	
	''' <summary>
	''' Runs while this tab is selected and returns the last exit code: from MainMenuJob, or 2 after
	''' a successful cell-channel change.
	''' </summary>
	Function TestConditionTabJob() As Short
		Dim iRet As Short
		Dim iCode As Short
		Dim bufP As String

        iCode = 0

		Me.BringToFront()

        ' Send and receive are only usable once CommPortInit is at least 1.
        If GFlg.CommPortInit >= 1 Then
            CmdSendCondition.Enabled = True
            CmdRecvCondition.Enabled = True
        Else
            CmdSendCondition.Enabled = False
            CmdRecvCondition.Enabled = False
        End If
		SetObjectAttr(lVal.flgConditionRock)
		' Both pages are filled before polling starts, so the tab opens showing the current lVal.
		DispStandCondition()
		DispTestCondition()
		
        ' Sleep(1) plus DoEvents keeps the form responsive while polling. The loop ends when
        ' MainMenuJob returns nonzero or lTabSelect leaves 2.
        Do 
            Sleep(1)
            System.Windows.Forms.Application.DoEvents()
            iCode = frmAppMain.MainMenuJob()

            If iCode <> 0 Then Exit Do
            ' Most cases reset lJobFlg through frmAppMain.JobFlgSet, so the same job does not run
            ' again on the next pass.
            Select Case lJobFlg

                ' After re-reading and redisplaying, a receive that followed job 88 returns to job
                ' 88; otherwise the tab goes idle.
                Case 81
                    RecvLANLALINCondition()
                    DispStandCondition()
                    If lOldJobFlg = 88 Then
                        frmAppMain.JobFlgSet(88)
                    Else
                        frmAppMain.JobFlgSet(0)
                    End If
                Case 80
                    ' Controls must be copied into lVal before sending, or the device would get
                    ' the old values instead of what is on screen.
                    SetStandCondition()
                    SendLANLALINCondition()
                    DispStandCondition()
                    frmAppMain.JobFlgSet(0)
                Case 82
                    FamCondition1.BringToFront()
                    frmAppMain.JobFlgSet(0)
                Case 83
                    FamCondition2.BringToFront()
                    frmAppMain.JobFlgSet(0)
                Case 84
                    FamCondition3.BringToFront()
                    frmAppMain.JobFlgSet(0)
                Case 85
                    ' The InputBox defaults to 0. Any text other than StandVal.PassWord sends the
                    ' selector back to item 0 and calls its change handler directly, so the shown
                    ' panel follows, and then reports a password error.
                    bufP = InputBox(NomalMsg(4).StrMessage, NomalMsg(5).StrMessage, 0)
                    If bufP = LANLALIN1Base.StandVal.PassWord Then
                        FamCondition4.BringToFront()
                        frmAppMain.JobFlgSet(0)
                    Else
                        CmbSettingSelect.SelectedIndex = 0
                        CmbSettingSelect_SelectedIndexChanged(CmbSettingSelect, New System.EventArgs())
						SetDefErrMessage(DefPasswordErr, "")
					End If
                Case 88

                    ' Nothing is sent unless the chosen channel differs from the last one
                    ' accepted, lSavFSCh.
                    If lSavFSCh <> CmbCellCh.SelectedIndex Then
                        ' Confirmation is asked only while bolMsgFlag is True; the flag is set
                        ' True again at the end of every job 88 pass.
                        If bolMsgFlag Then
                            If SetDefMessage(DefrmDispChangeCellCH, "") <> vbYes Then
                                ' Declining skips the device call and the status update and goes
                                ' straight to restoring the saved channel.
                                GoTo jobsetselcellend
                            End If
                        End If

                        ' The channel is kept only when both the set command and the following
                        ' StatusRead return 0. Then lSavFSCh takes the new index and slot 20, the
                        ' slot DispStandCondition shows in CmbCellCh, gets status 4.
                        iRet = LANLALIN1SetCellSelCh(lVal.TimeOut, CmbCellCh.SelectedIndex)
                        If iRet = 0 Then
                            iRet = StatusRead(lVal.TimeOut)
                            If iRet = 0 Then
                                iCode = 2
                                frmAppMain.LocalValueSet2()
                                lSavFSCh = CmbCellCh.SelectedIndex
                                lVal.LANLALIN(20).Status = 4
                            End If
                        End If
                        If iRet = 0 Then
                            ' On success job 81 is queued, so the conditions are received and
                            ' redisplayed on the next pass.
                            frmAppMain.JobFlgSet(81)
                        Else
                            ' On failure the port is reinitialised, the combo returns to the saved
                            ' channel, slot 20 gets status 6, and the error code is shown.
                            ComInitJob(0)
                            CmbCellCh.SelectedIndex = lSavFSCh
                            lVal.LANLALIN(20).Status = 6
                            SetMessage(CStr(iRet), 0, "")
                            frmAppMain.JobFlgSet(0)
                        End If
                        AttSet(CmbCellCh, lVal.LANLALIN(20).Status)
' Reached both by falling through and by the decline jump. After a success lSavFSCh already holds
' the new channel, so this reselects it unchanged.
jobsetselcellend: 
                        CmbCellCh.SelectedIndex = lSavFSCh
                    Else
                        frmAppMain.JobFlgSet(0)
                    End If
                    bolMsgFlag = True
            End Select

        Loop While lTabSelect = 2
        ' The test is false only when the loop ended through Exit Do while the tab was still
        ' selected; leaving the tab writes every control back into lVal and resets the panel
        ' selector.
        If lTabSelect <> 2 Then
            FamCondition1.BringToFront()
            CmbSettingSelect.SelectedIndex = 0
            SetStandCondition()
            SetTestCondition()
        End If
        ' iCode is reassigned from MainMenuJob on each pass, so a 2 set by job 88 survives only if
        ' the loop ends before the next pass.
        TestConditionTabJob = iCode
    End Function
	
	Sub DispAll()
		DispStandCondition()
		DispTestCondition()
	End Sub
	
	Sub SetAll()
		SetStandCondition()
		SetTestCondition()
	End Sub
	
	''' <summary>
	''' Copies the test page back into lVal, the reverse of DispTestCondition, except that the test
	''' date is not written back.
	''' </summary>
	Private Sub SetTestCondition()
		lVal.TestItem = TxtTestItem.Text
		lVal.Tester = TxtTester.Text
		lVal.Memo = TxtMemo.Text
		' Any state other than OptTestType1 checked is stored as 1.
		If OptTestType1.Checked = True Then
			lVal.TestType = 0
		Else
			lVal.TestType = 1
			lVal.TestType = 1
		End If
		lVal.StandControl = ChkStandControl.CheckState
		lVal.TestTime = Val(TxtTestTime.Text)
		lVal.ApriCount = Val(TxtApriCount.Text)
		lVal.MoveAvrage = TxtMoveAvrage.Text
		' The rate is stored as the selected item's text, not its index; DispTestCondition
		' restores it by setting the combo's Text.
		lVal.ApriRate = VB6.GetItemString(CmbApriRate, CmbApriRate.SelectedIndex)
		If OptMultForce1.Checked = True Then
			lVal.MultForceIndex = 0
		Else
			lVal.MultForceIndex = 1
		End If
		' Val gives 0 when the multiplier box does not start with a number.
		lVal.MultiplierForce = Val(Text1.Text)
		lVal.DiplResolution = Combo1.SelectedIndex
	End Sub
	
	Private Sub DispTestCondition()
		' The test date is only displayed here and is never taken from the form.
		LblTestData.Text = lVal.TestDate
		TxtTestItem.Text = lVal.TestItem
		TxtTester.Text = lVal.Tester
		TxtMemo.Text = lVal.Memo
		If lVal.TestType = 0 Then
			OptTestType1.Checked = True
		Else
			OptTestType2.Checked = True
		End If
		ChkStandControl.CheckState = lVal.StandControl
		TxtTestTime.Text = lVal.TestTime
		TxtApriCount.Text = lVal.ApriCount
		TxtMoveAvrage.Text = lVal.MoveAvrage
		CmbApriRate.Text = lVal.ApriRate
		Text1.Text = lVal.MultiplierForce
		If lVal.MultForceIndex = 0 Then
			OptMultForce1.Checked = True
		Else
			OptMultForce2.Checked = True
		End If
		' DiplResolution is used directly as an index, so a value outside the item range throws.
		Combo1.SelectedIndex = lVal.DiplResolution
	End Sub
	
	''' <summary>
	''' Counts the slots among 0..119 whose CommandNo is not negative and whose Status equals lStat.
	''' lVal.LANLALIN must hold at least 120 entries.
	''' </summary>
	Function CheckSendStatus(ByVal lStat As Short) As Short
		Dim i As Short
		Dim iCnt As Short
		Dim iComand As Short
		
		iCnt = 0
		
		For i = 0 To 119
			iComand = lVal.LANLALIN(i).CommandNo
			' Slots with a negative CommandNo are never counted. For example, three slots in
			' status 4 with one of them at CommandNo -1 give 2.
			If iComand >= 0 Then
				If lStat = lVal.LANLALIN(i).Status Then
					iCnt = iCnt + 1
				End If
			End If
		Next 
		CheckSendStatus = iCnt
	End Function
End Class
