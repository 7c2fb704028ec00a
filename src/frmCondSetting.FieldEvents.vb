' Validates and tracks the entries of a measurement-condition form. Each handler checks one
' control and then passes a status to AttSet for that control: 6 for an empty or out-of-range
' entry and 0 for an accepted one. Most handlers first store that status in a fixed slot of
' lVal.LANLALIN. Combo handlers only reset their slot to 0 when the selection moves away from the
' slot's StrData. Text handlers run clsTextC.fTextBoxNumberCheck before their range test, and the
' ones that write LANLALIN do nothing while DFlg is False. The buttons and the Ctrl+Shift+F9/F10
' keys queue numbered jobs through frmAppMain.JobFlgSet.
Option Strict Off
Option Explicit On
Partial Friend Class frmCondSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every combo handler in this file follows this pattern, each with its own fixed LANLALIN
    ''' slot. Here the slot is 9.
    ''' </summary>
    Private Sub CmbCompForceMove_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCompForceMove.SelectedIndexChanged
        ' StrData is the stored value for the slot, compared here with the new index. For example,
        ' if StrData is 2 and the user picks index 1, Status becomes 0 and AttSet is called.
        ' Picking index 2 again leaves Status and the control's attributes untouched, because
        ' nothing runs when the two match.
        If CmbCompForceMove.SelectedIndex <> lVal.LANLALIN(9).StrData Then
            lVal.LANLALIN(9).Status = 0
            AttSet(CmbCompForceMove, lVal.LANLALIN(9).Status)
        End If

    End Sub

    ''' <summary>
    ''' Uses slot 10. The status only ever moves to 0 here and is never raised, so any higher value
    ''' comes from code outside this handler.
    ''' </summary>
    Private Sub CmbCompDispMove_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCompDispMove.SelectedIndexChanged
        If CmbCompDispMove.SelectedIndex <> lVal.LANLALIN(10).StrData Then
            lVal.LANLALIN(10).Status = 0
            AttSet(CmbCompDispMove, lVal.LANLALIN(10).Status)

        End If

    End Sub

    Private Sub CmbTriggerSorce_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbTriggerSorce.SelectedIndexChanged
        If CmbTriggerSorce.SelectedIndex <> lVal.LANLALIN(12).StrData Then
            lVal.LANLALIN(12).Status = 0
            AttSet(CmbTriggerSorce, lVal.LANLALIN(12).Status)
        End If

    End Sub

    Private Sub CmbLS1Move_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbLS1Move.SelectedIndexChanged
        If CmbLS1Move.SelectedIndex <> lVal.LANLALIN(15).StrData Then
            lVal.LANLALIN(15).Status = 0
            AttSet(CmbLS1Move, lVal.LANLALIN(15).Status)
        End If

    End Sub

    Private Sub CmbLS2Move_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbLS2Move.SelectedIndexChanged
        If CmbLS2Move.SelectedIndex <> lVal.LANLALIN(16).StrData Then
            lVal.LANLALIN(16).Status = 0
            AttSet(CmbLS2Move, lVal.LANLALIN(16).Status)
        End If

    End Sub

    Private Sub CmbMAvrTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbMAvrTime.SelectedIndexChanged
        If CmbMAvrTime.SelectedIndex <> lVal.LANLALIN(17).StrData Then
            lVal.LANLALIN(17).Status = 0
            AttSet(CmbMAvrTime, lVal.LANLALIN(17).Status)
        End If

    End Sub

    Private Sub CmbBreakSence_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbBreakSence.SelectedIndexChanged
        If CmbBreakSence.SelectedIndex <> lVal.LANLALIN(18).StrData Then
            lVal.LANLALIN(18).Status = 0
            AttSet(CmbBreakSence, lVal.LANLALIN(18).Status)
        End If

    End Sub

    Private Sub CmbBreakMove_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbBreakMove.SelectedIndexChanged
        If CmbBreakMove.SelectedIndex <> lVal.LANLALIN(19).StrData Then

            lVal.LANLALIN(19).Status = 0
            AttSet(CmbBreakMove, lVal.LANLALIN(19).Status)
        End If

    End Sub

    ''' <summary>
    ''' The three cell-sensor combos are spaced five slots apart, at 25, 30 and 35.
    ''' </summary>
    Private Sub CmbCH1CellSenc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCH1CellSenc.SelectedIndexChanged
        If CmbCH1CellSenc.SelectedIndex <> lVal.LANLALIN(25).StrData Then
            lVal.LANLALIN(25).Status = 0
            AttSet(CmbCH1CellSenc, lVal.LANLALIN(25).Status)
        End If

    End Sub

    Private Sub CmbCH2CellSenc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCH2CellSenc.SelectedIndexChanged
        If CmbCH2CellSenc.SelectedIndex <> lVal.LANLALIN(30).StrData Then
            lVal.LANLALIN(30).Status = 0
            AttSet(CmbCH2CellSenc, lVal.LANLALIN(30).Status)
        End If

    End Sub

    Private Sub CmbCH3CellSenc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCH3CellSenc.SelectedIndexChanged
        If CmbCH3CellSenc.SelectedIndex <> lVal.LANLALIN(35).StrData Then
            lVal.LANLALIN(35).Status = 0
            AttSet(CmbCH3CellSenc, lVal.LANLALIN(35).Status)
        End If

    End Sub

    ''' <summary>
    ''' Uses slot 36, the slot just before the one that holds the displacement limit (38).
    ''' </summary>
    Private Sub CmbDisplSorce_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbDisplSorce.SelectedIndexChanged
        If CmbDisplSorce.SelectedIndex <> lVal.LANLALIN(36).StrData Then
            lVal.LANLALIN(36).Status = 0
            AttSet(CmbDisplSorce, lVal.LANLALIN(36).Status)
        End If


    End Sub

    Private Sub CmbRiniaSesolt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbRiniaSesolt.SelectedIndexChanged
        If CmbRiniaSesolt.SelectedIndex <> lVal.LANLALIN(37).StrData Then
            lVal.LANLALIN(37).Status = 0
            AttSet(CmbRiniaSesolt, lVal.LANLALIN(37).Status)
        End If

    End Sub

    Private Sub CmbSampleRate_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbSampleRate.SelectedIndexChanged
        If CmbSampleRate.SelectedIndex <> lVal.LANLALIN(39).StrData Then
            lVal.LANLALIN(39).Status = 0
            AttSet(CmbSampleRate, lVal.LANLALIN(39).Status)
        End If

    End Sub

    Private Sub CmbDispRate_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbDispRate.SelectedIndexChanged
        If CmbDispRate.SelectedIndex <> lVal.LANLALIN(40).StrData Then
            lVal.LANLALIN(40).Status = 0
            AttSet(CmbDispRate, lVal.LANLALIN(40).Status)
        End If

    End Sub

    Private Sub CmbCH1DAOut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCH1DAOut.SelectedIndexChanged
        If CmbCH1DAOut.SelectedIndex <> lVal.LANLALIN(41).StrData Then
            lVal.LANLALIN(41).Status = 0
            AttSet(CmbCH1DAOut, lVal.LANLALIN(41).Status)
        End If

    End Sub

    Private Sub CmbCH2DAOut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCH2DAOut.SelectedIndexChanged
        If CmbCH2DAOut.SelectedIndex <> lVal.LANLALIN(43).StrData Then
            lVal.LANLALIN(43).Status = 0
            AttSet(CmbCH2DAOut, lVal.LANLALIN(43).Status)
        End If

    End Sub

    ''' <summary>
    ''' The three mechanical-ratio combos use consecutive slots 46, 47 and 48.
    ''' </summary>
    Private Sub CmbScrewPitch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbScrewPitch.SelectedIndexChanged
        If CmbScrewPitch.SelectedIndex <> lVal.LANLALIN(46).StrData Then
            lVal.LANLALIN(46).Status = 0
            AttSet(CmbScrewPitch, lVal.LANLALIN(46).Status)
        End If

    End Sub

    Private Sub CmbGearRatio_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbGearRatio.SelectedIndexChanged
        If CmbGearRatio.SelectedIndex <> lVal.LANLALIN(47).StrData Then
            lVal.LANLALIN(47).Status = 0
            AttSet(CmbGearRatio, lVal.LANLALIN(47).Status)
        End If

    End Sub

    Private Sub CmbPulleyRatio_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbPulleyRatio.SelectedIndexChanged
        If CmbPulleyRatio.SelectedIndex <> lVal.LANLALIN(48).StrData Then
            lVal.LANLALIN(48).Status = 0
            AttSet(CmbPulleyRatio, lVal.LANLALIN(48).Status)
        End If

    End Sub

    ''' <summary>
    ''' Reads the device status first. A nonzero result from StatusRead ends the click with no
    ''' change and no job queued.
    ''' </summary>
    Private Sub CmdRecvCondition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdRecvCondition.Click
        Dim ret As Short
        ' lVal.TimeOut is passed straight to StatusRead, and only a return of 0 lets the click
        ' continue.
        ret = StatusRead(lVal.TimeOut)
        If ret = 0 Then
            ' When the channel shown in CmbCellCh differs from LANLALIN1Base.CellCh, the combo is
            ' brought into line first, and job 81 is not queued on this click.
            If LANLALIN1Base.CellCh <> CmbCellCh.SelectedIndex Then
                bolMsgFlag = False
                lSavFSCh = CmbCellCh.SelectedIndex
                ' Assigning SelectedIndex raises CmbCellCh's SelectedIndexChanged whenever the
                ' index actually changes. bolMsgFlag is cleared and the old on-screen index is
                ' kept in lSavFSCh beforehand, so both are already set when that event runs.
                CmbCellCh.SelectedIndex = LANLALIN1Base.CellCh
            Else
                ' Job 81 is queued only when StatusRead succeeded and the channel on screen
                ' already matches LANLALIN1Base.CellCh.
                frmAppMain.JobFlgSet(81)
            End If
        End If

    End Sub

    Private Sub CmdSendCondition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSendCondition.Click

        ' Unlike the receive button, sending queues job 80 without reading the status first.
        frmAppMain.JobFlgSet(80) '計測条件設定送信                    '80=set F/Send Condition

    End Sub

    ''' <summary>
    ''' Modifier keys are decoded from KeyData rather than from eventArgs.Shift or
    ''' eventArgs.Control.
    ''' </summary>
    Private Sub FrmTestCondition_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier flags down to the low bits: 1 is Shift, 2
        ' is Ctrl and 4 is Alt. For example, Ctrl+Shift+F9 gives KeyData &H30078, which becomes 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If (Shift And 1) = 1 Then
            If KeyCode = System.Windows.Forms.Keys.D Then
            End If
        End If
        ' Both Ctrl and Shift bits must be set. Alt is not tested, so Ctrl+Shift+Alt+F9 gives 7
        ' and also passes this check.
        If (Shift And 2) = 2 AndAlso (Shift And 1) = 1 Then
            If KeyCode = System.Windows.Forms.Keys.F9 Then 'F9

                frmAppMain.JobFlgSet(82) 'F9
            End If
            If KeyCode = System.Windows.Forms.Keys.F10 Then 'F10
                frmAppMain.JobFlgSet(83) 'F10
            End If
        End If

    End Sub


    ''' <summary>
    ''' Places the form at a fixed size and position, then runs initialization while DFlg2 is False.
    ''' </summary>
    Private Sub FrmTestCondition_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 1004
        Me.Height = 443
        Me.Left = 0
        Me.Top = 203
        ' DFlg2 stays False through TestConditionInit and through the selection of setting 0. Any
        ' handler that these steps trigger and that checks DFlg2 therefore sees initialization
        ' still under way.
        DFlg2 = False
        TestConditionInit()
        ' Setting SelectedIndex to 0 raises CmbSettingSelect's SelectedIndexChanged, provided the
        ' index was not already 0.
        CmbSettingSelect.SelectedIndex = 0
        DFlg2 = True

    End Sub


    ''' <summary>
    ''' Choosing test type 1 enables the controls tied to that type and disables TxtTestTime and
    ''' Label4. The type-2 handler sets the same controls the opposite way.
    ''' </summary>
    Private Sub OptTestType1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptTestType1.CheckedChanged
        ' CheckedChanged fires both for the option that gains the check and for the one that loses
        ' it. This test keeps only the newly checked one. eventSender is read late-bound under
        ' Option Strict Off.
        If eventSender.Checked Then
            ' While the option is disabled, checking it changes nothing on the form.
            If OptTestType1.Enabled = False Then Exit Sub
            ChkStandControl.Enabled = True
            TxtTestTime.Enabled = False
            Combo1.Enabled = True
            Label11.Enabled = True
            Frame29.Enabled = True
            Label4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Test type 2 is allowed only when gFlg.FullVersion is 0. Otherwise the choice is reverted to
    ''' type 1.
    ''' </summary>
    Private Sub OptTestType2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptTestType2.CheckedChanged
        If eventSender.Checked Then
            ' Like the type-1 handler, this gate reads OptTestType1.Enabled, so both options are
            ' inert while OptTestType1 is disabled.
            If OptTestType1.Enabled = False Then Exit Sub
            If gFlg.FullVersion = 0 Then
                ChkStandControl.Enabled = False
                TxtTestTime.Enabled = True
                Combo1.Enabled = False
                Label11.Enabled = False
                Frame29.Enabled = False
                Label4.Enabled = True
            Else
                ' Checking OptTestType1 raises its CheckedChanged, which restores the type-1
                ' control states. Message 3 is then shown through SetDefMessage.
                OptTestType1.Checked = True
                SetDefMessage(3, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Text1 is editable only while OptMultForce2 is the checked option.
    ''' </summary>
    Private Sub OptMultForce1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptMultForce1.CheckedChanged
        If eventSender.Checked Then
            Text1.Enabled = False
        End If

    End Sub

    Private Sub OptMultForce2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptMultForce2.CheckedChanged
        If eventSender.Checked Then
            Text1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Validates Text1 without storing anything in LANLALIN and without a DFlg gate. Only an empty
    ''' entry or zero is marked with 6.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        Dim Ret As Short = 0

        clsTextC.fTextBoxNumberCheck(Text1)
        ' OrElse skips CDbl for blank text, so CDbl only sees non-blank input. Any nonzero value,
        ' negatives included, leaves Ret at 0.
        If Trim(Text1.Text) = "" OrElse CDbl(Text1.Text) = 0 Then

            Ret = 6
        End If


        AttSet(Text1, Ret)

    End Sub

    ''' <summary>
    ''' When FullVersion is 0, TextValSaveSelect runs for the box on entry. Otherwise message 3 is
    ''' shown through SetDefMessage instead.
    ''' </summary>
    Private Sub TxtApriCount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtApriCount.Enter
        If gFlg.FullVersion = 0 Then
            clsTextC.TextValSaveSelect(TxtApriCount)
        Else
            SetDefMessage(3, "")
        End If

    End Sub

    ''' <summary>
    ''' Validates the test time as a non-negative value that still fits in a 32-bit signed integer
    ''' once multiplied by 1000. The result is not stored in LANLALIN.
    ''' </summary>
    Private Sub TxtTestTime_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTestTime.TextChanged
        Dim Ret As Short
        Dim wk As Double
        clsTextC.fTextBoxNumberCheck(TxtTestTime)
        If Trim(TxtTestTime.Text) = "" Then
            Ret = 6
        Else
            ' The entry is scaled by 1000 before the range test, so 2.5 becomes 2500. Any
            ' remaining fraction is rounded.
            wk = System.Math.Round(Val(TxtTestTime.Text) * 1000)
            ' The upper bound is Int32.MaxValue, so the largest accepted entry is 2147483.647. An
            ' entry of 2147483.648 scales to 2147483648 and gets status 6. A tiny negative such as
            ' -0.0004 rounds to zero and passes.
            If wk > 2147483647 Or wk < 0 Then
                Ret = 6
            Else
                Ret = 0
            End If
        End If

        AttSet(TxtTestTime, Ret)

    End Sub

    ''' <summary>
    ''' Accepts a count from 1 to 30000 inclusive. Like TxtTestTime, the result is shown only
    ''' through AttSet.
    ''' </summary>
    Private Sub TxtApriCount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtApriCount.TextChanged
        Dim Ret As Short
        clsTextC.fTextBoxNumberCheck(TxtApriCount)
        Dim wk As Integer
        If Trim(TxtApriCount.Text) = "" Then
            Ret = 6
        Else
            ' Val reads the leading number and stops at the first character it cannot parse.
            ' Assigning its Double result to an Integer rounds half to even, so 1.5 becomes 2 and
            ' 0.5 becomes 0, which is then rejected. A value beyond the Integer range makes this
            ' conversion throw.
            wk = Val(TxtApriCount.Text)
            If wk > 30000 Or wk < 1 Then
                Ret = 6
            Else
                Ret = 0
            End If
        End If

        AttSet(TxtApriCount, Ret)

    End Sub

    ''' <summary>
    ''' Accepts a whole number from 0 to 99 inclusive. Fractions are rounded by the Integer
    ''' assignment before the test.
    ''' </summary>
    Private Sub TxtMoveAvrage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtMoveAvrage.TextChanged
        Dim Ret As Short
        clsTextC.fTextBoxNumberCheck(TxtMoveAvrage)
        Dim wk As Integer
        If Trim(TxtMoveAvrage.Text) = "" Then
            Ret = 6
        Else
            wk = Val(TxtMoveAvrage.Text)
            If 0 > wk Or wk > 99 Then
                Ret = 6
            Else
                Ret = 0
            End If
        End If


        AttSet(TxtMoveAvrage, Ret)

    End Sub

    ''' <summary>
    ''' A fInputKeyCodeCheck result of 0 sets Handled, so the typed character never reaches the box.
    ''' The other numeric boxes in this file use the same filter with the same arguments.
    ''' </summary>
    Private Sub TxtTestSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTestSpeed.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Validates the test speed into LANLALIN slot 1.
    ''' </summary>
    Private Sub TxtTestSpeed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTestSpeed.TextChanged

        ' While DFlg is False, the text can change without any check, and slot 1 keeps whatever
        ' status it had before.
        If DFlg = False Then Exit Sub


        clsTextC.fTextBoxNumberCheck(TxtTestSpeed)
        Dim Ret As Single
        Dim SpdMin, SpdMax As Single
        Dim Index As Integer

        Index = 1
        If Trim(TxtTestSpeed.Text) = "" Then
            ' The status is stored in lVal.LANLALIN before AttSet reads it back, so the table and the
            ' control stay in agreement.
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtTestSpeed.Text)
            ' TxtFullScal.Text is parsed with CDbl here, so this line relies on that box holding a
            ' number. When the full scale is above 500 × UnitMultiplier, the top speed becomes 125
            ' in place of SpeedItem.cMaxValue, even where cMaxValue is lower. For example, with a
            ' multiplier of 1, a full scale of 1000 caps the speed at 125, while 500 keeps
            ' cMaxValue.
            If CDbl(TxtFullScal.Text) > 500 * lVal.UnitMultiplier Then
                SpdMax = 125
            Else
                SpdMax = lVal.SpeedItem.cMaxValue
            End If
            SpdMin = lVal.SpeedItem.cMinValue
            If Ret < SpdMin Or Ret > SpdMax Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtTestSpeed, lVal.LANLALIN(Index).Status)

    End Sub

    Private Sub TxtReturnSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReturnSpeed.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The return speed goes to slot 2. It is checked against the SpeedItem limits only, with no
    ''' full-scale cap.
    ''' </summary>
    Private Sub TxtReturnSpeed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtReturnSpeed.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtReturnSpeed)
        Dim Ret As Single
        Dim SpdMin, SpdMax As Single
        Dim Index As Integer

        Index = 2
        If Trim(TxtReturnSpeed.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtReturnSpeed.Text)
            SpdMax = lVal.SpeedItem.cMaxValue
            SpdMin = lVal.SpeedItem.cMinValue
            If Ret < SpdMin Or Ret > SpdMax Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtReturnSpeed, lVal.LANLALIN(Index).Status)


    End Sub

    Private Sub TxtManualSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtManualSpeed.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' The manual speed goes to slot 3 and uses the same SpeedItem limits as the return speed.
    ''' </summary>
    Private Sub TxtManualSpeed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtManualSpeed.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtManualSpeed)
        Dim Ret As Single
        Dim SpdMin, SpdMax As Single
        Dim Index As Integer

        Index = 3
        If Trim(TxtManualSpeed.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtManualSpeed.Text)
            SpdMax = lVal.SpeedItem.cMaxValue
            SpdMin = lVal.SpeedItem.cMinValue
            If Ret < SpdMin Or Ret > SpdMax Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtManualSpeed, lVal.LANLALIN(Index).Status)

    End Sub

    Private Sub TxtCompForceValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCompForceValue.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The comparison force goes to slot 7.
    ''' </summary>
    Private Sub TxtCompForceValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCompForceValue.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtCompForceValue)
        Dim Ret As Single
        Dim Index As Integer

        Index = 7
        If Trim(TxtCompForceValue.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtCompForceValue.Text)
            ' The Abs test and the sign test together accept 0 up to UnitFullScal inclusive. For
            ' example, with a full scale of 100, 100 passes, while 100.1 and -5 both get status 6.
            If System.Math.Abs(Ret) > lVal.UnitFullScal Then
                lVal.LANLALIN(Index).Status = 6
            Else
                If Ret >= 0 Then
                    lVal.LANLALIN(Index).Status = 0
                Else
                    lVal.LANLALIN(Index).Status = 6
                End If
            End If
        End If

        AttSet(TxtCompForceValue, lVal.LANLALIN(Index).Status)

    End Sub
    Private Sub TxtCompDispValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCompDispValue.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The comparison displacement goes to slot 8, and its limit is read from slot 38 instead of
    ''' from UnitFullScal.
    ''' </summary>
    Private Sub TxtCompDispValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCompDispValue.TextChanged
        If DFlg = False Then Exit Sub
        clsTextC.fTextBoxNumberCheck(TxtCompDispValue)
        Dim Ret As Single
        Dim Index As Integer

        Index = 8
        If Trim(TxtCompDispValue.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtCompDispValue.Text)
            ' The limit is parsed from the text in LANLALIN(38).StrData. Val yields 0 for text that is
            ' not numeric, in which case only 0 passes.
            If System.Math.Abs(Ret) > Val(lVal.LANLALIN(38).StrData) Then
                lVal.LANLALIN(Index).Status = 6
            Else
                If Ret >= 0 Then
                    lVal.LANLALIN(Index).Status = 0
                Else
                    lVal.LANLALIN(Index).Status = 6
                End If
            End If
        End If

        AttSet(TxtCompDispValue, lVal.LANLALIN(Index).Status)

    End Sub

    ''' <summary>
    ''' The test count goes to slot 11. It has no separate empty-text branch.
    ''' </summary>
    Private Sub TxtTestCount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTestCount.TextChanged
        If DFlg = False Then Exit Sub
        clsTextC.fTextBoxNumberCheck(TxtTestCount)
        Dim Ret As Single
        Dim Index As Integer

        Index = 11
        ' Val of blank text is 0, which falls under Ret <= 0, so an empty box still gets 6. The
        ' accepted range is above 0 up to 999999. Ret is Single, so a fraction such as 0.5 also
        ' passes.
        Ret = Val(Trim(TxtTestCount.Text))
        If Ret > 999999 Or Ret <= 0 Then
            lVal.LANLALIN(Index).Status = 6
        Else
            lVal.LANLALIN(Index).Status = 0
        End If
        AttSet(TxtTestCount, lVal.LANLALIN(Index).Status)
    End Sub

    Private Sub TxtTriggerForce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTriggerForce.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The trigger force goes to slot 13 and uses the same 0 to UnitFullScal rule as the comparison
    ''' force.
    ''' </summary>
    Private Sub TxtTriggerForce_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTriggerForce.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtTriggerForce)
        Dim Ret As Single
        Dim Index As Integer

        Index = 13
        If Trim(TxtTriggerForce.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtTriggerForce.Text)
            If System.Math.Abs(Ret) > lVal.UnitFullScal Then
                lVal.LANLALIN(Index).Status = 6
            Else
                If Ret >= 0 Then
                    lVal.LANLALIN(Index).Status = 0
                Else
                    lVal.LANLALIN(Index).Status = 6
                End If
            End If
        End If

        AttSet(TxtTriggerForce, lVal.LANLALIN(Index).Status)

    End Sub

    Private Sub TxtTriggerDispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTriggerDispl.KeyPress
        If fInputKeyCodeCheck(Asc(e.KeyChar), False, True) = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The trigger displacement goes to slot 14.
    ''' </summary>
    Private Sub TxtTriggerDispl_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTriggerDispl.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtTriggerDispl)
        Dim Ret As Single
        Dim Index As Integer

        Index = 14
        If Trim(TxtTriggerDispl.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtTriggerDispl.Text)
            ' The same rule applies as for the displacement comparison value: 0 up to the LANLALIN(38)
            ' limit inclusive, with negatives rejected.
            If System.Math.Abs(Ret) > Val(lVal.LANLALIN(38).StrData) Then
                lVal.LANLALIN(Index).Status = 6
            Else
                If Ret >= 0 Then
                    lVal.LANLALIN(Index).Status = 0
                Else
                    lVal.LANLALIN(Index).Status = 6
                End If
            End If
        End If

        AttSet(TxtTriggerDispl, lVal.LANLALIN(Index).Status)

    End Sub

    ''' <summary>
    ''' The CH1 D/A zero point goes to slot 42 and accepts 1495 to 1827 inclusive.
    ''' </summary>
    Private Sub TxtCH1DAZeroPoint_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCH1DAZeroPoint.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtCH1DAZeroPoint)
        Dim Ret As Single
        Dim Index As Integer

        Index = 42
        If Trim(TxtCH1DAZeroPoint.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtCH1DAZeroPoint.Text)

            ' Ret is Single here, so fractions are tested as entered. For example, 1494.6 is below
            ' 1495 and gets 6.
            If Ret < 1495 Or Ret > 1827 Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtCH1DAZeroPoint, lVal.LANLALIN(Index).Status)

    End Sub

    ''' <summary>
    ''' The CH2 D/A zero point goes to slot 44 with the same range as CH1.
    ''' </summary>
    Private Sub TxtCH2DAZeroPoint_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCH2DAZeroPoint.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtCH2DAZeroPoint)
        Dim Ret As Integer
        Dim Index As Integer

        Index = 44
        If Trim(TxtCH2DAZeroPoint.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            ' Ret is Integer here, so Val's result is rounded before the test. 1494.6 becomes 1495
            ' and passes, whereas the CH1 handler rejects the same entry.
            Ret = Val(TxtCH2DAZeroPoint.Text)

            If Ret < 1495 Or Ret > 1827 Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtCH2DAZeroPoint, lVal.LANLALIN(Index).Status)

    End Sub
    ''' <summary>
    ''' The motor pulse count goes to slot 45 and is accepted from 400 to 15000 after rounding to an
    ''' integer.
    ''' </summary>
    Private Sub TxtMotorPulse_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtMotorPulse.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtMotorPulse)
        Dim Ret As Integer
        Dim Index As Integer

        Index = 45
        If Trim(TxtMotorPulse.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtMotorPulse.Text)

            If Ret < 400 Or Ret > 15000 Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtMotorPulse, lVal.LANLALIN(Index).Status)


    End Sub


    ''' <summary>
    ''' The encoder pulse count goes to slot 46 and is accepted from 400 to 2000 after rounding to
    ''' an integer.
    ''' </summary>
    Private Sub TxtEncoderPulse_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtEncoderPulse.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtEncoderPulse)
        Dim Ret As Integer
        Dim Index As Integer

        Index = 46
        If Trim(TxtEncoderPulse.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtEncoderPulse.Text)

            If Ret < 400 Or Ret > 2000 Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtEncoderPulse, lVal.LANLALIN(Index).Status)

    End Sub

    ''' <summary>
    ''' The compensation pulse goes to slot 47.
    ''' </summary>
    Private Sub TxtCompPulse_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCompPulse.TextChanged
        If DFlg = False Then Exit Sub

        clsTextC.fTextBoxNumberCheck(TxtCompPulse)
        Dim Ret As Integer
        Dim Index As Integer

        Index = 47
        If Trim(TxtCompPulse.Text) = "" Then
            lVal.LANLALIN(Index).Status = 6
        Else
            Ret = Val(TxtCompPulse.Text)

            ' This is the only range in the file that admits negative values, from -100 to 100
            ' inclusive.
            If Ret < -100 Or Ret > 100 Then
                lVal.LANLALIN(Index).Status = 6
            Else
                lVal.LANLALIN(Index).Status = 0
            End If
        End If

        AttSet(TxtCompPulse, lVal.LANLALIN(Index).Status)


    End Sub


    ''' <summary>
    ''' Unlike TxtApriCount, this box calls TextValSaveSelect on every entry, with no FullVersion
    ''' check.
    ''' </summary>
    Private Sub TxtTester_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTester.Enter
        clsTextC.TextValSaveSelect(TxtTester)

    End Sub
End Class
