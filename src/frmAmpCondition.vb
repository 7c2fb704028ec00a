' Shows live force and displacement readings, status lamps, test condition and motor speeds for a
' device reached through the LANLALIN1 calls, and turns button, arrow-key and double-click input
' into job codes. The input handlers only post a code with frmAppMain.JobFlgSet. RealtimeDispJob,
' called from outside, refreshes the panel through NowPanelDisp, scans the Up/Down arrow keys,
' then acts on BaseVariable.lJobFlg by sending the matching command and clearing the code.
' gTimerLoopCounter is shared by the refresh methods and Timer1: each refresh reloads it from
' lVal.DispTimer, and Timer1 counts it down, so refreshes are skipped until it reaches zero.
' GFlg.CommPortInit works as an online countdown: good replies reload it from lVal.OfflineCount,
' failures lower or zero it, and while it is zero or less no command is sent.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmAmpCondition
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' These job codes are posted through frmAppMain.JobFlgSet and matched in RealtimeDispJob's
	''' Select. KeyScanJob posts 63, 65 and 71 as literals, so those three values must stay equal to
	''' DefUpKey, DefDownKey and DefStopKey.
	''' </summary>
	Private Const DefFZKey As Short = 60 'Fkey
	Private Const DefDZKey As Short = 61 'Dkey
	Private Const DefEnterKey As Short = 62 ''Enter
	Private Const DefUpKey As Short = 63 ''Up
	Private Const DefRightKey As Short = 64 ''right
	Private Const DefDownKey As Short = 65 ''down
	Private Const DefLeftKey As Short = 66 ''left
	
	''' <summary>
	''' The three speed text boxes post this code when double-clicked. RealtimeDispJob answers it by
	''' opening the speed dialog.
	''' </summary>
	Private Const DefSpeedChenge As Short = 67
    Private Const DefStopKey As Short = 71

    ''' <summary>
    ''' Indices into lVal.LANLALIN, and also the lSpeedSelect values handed to the speed dialog.
    ''' </summary>
    Private Const DefTestSpeed As Short = 1 ''試験速度
    ''' <summary>
    ''' The double-click handlers set lSpeedSelect with the literals 1, 2 and 3, so they must stay
    ''' in step with these values.
    ''' </summary>
    Private Const DefReturnSpeed As Short = 2 ''戻り速度
    Private Const DefNanualSpeed As Short = 3 ''インチング速度

    ''' <summary>
    ''' Every refresh that goes ahead reloads this from lVal.DispTimer, and Timer1 subtracts one per
    ''' tick without going below 0. Example: with DispTimer 5 and a 100 ms interval, the next
    ''' refresh can run about 500 ms later.
    ''' </summary>
    Private gTimerLoopCounter As Short '' 画面更新タイミング設定用ループカウンタ
    ''' <summary>
    ''' The double-click handlers set this to 1, 2 or 3. RealtimeDispJob passes it to
    ''' frmSpeedSetting through Tag.
    ''' </summary>
    Private lSpeedSelect As Short ''モーター速度セレクト
    ''' <summary>
    ''' Timer1 counts this down while a test runs. When it drops below zero, the test-condition
    ''' label blinks (toggles its visibility).
    ''' </summary>
    Private lDispStatusCounter As Short ''ステータスblink設定用カウンタ
    ''' <summary>
    ''' A button release sets this and a button press clears it. While it is set, RealtimeDispJob
    ''' posts stop once more if an inching lamp is still green.
    ''' </summary>
    Private bolInchingStop As Boolean ''インチングストップ時のタイミング用
    ''' <summary>
    ''' DispStatusOffline sets this so DispStatus repaints even when status and condition have not
    ''' changed. Only DispStatus's condition section clears it.
    ''' </summary>
    Private bolStatusRedraw As Boolean ''オフライン表示後の再描画用

    'Key入力によるインチング 2012/5/7
    Public Function RealtimeDispJob() As Short

        ' Holds NowPanelDisp's result and is returned. Zero lets jobs run, including when the
        ' refresh was skipped by the timer or the panel is offline.
        Dim sng As Short
        Dim rtn As Short
        Dim KeySpeedChange As New frmSpeedSetting

        '' パネル表示モードの確認
        sng = NowPanelDisp()

        ' The lamps are green only after DispStatus saw bit 1 or 2 set. A stop posted on release
        ' is repeated once here if the device still reports inching.
        If bolInchingStop = True Then
            ''アップまたはダウンインチングの表示状態を確認する
            If ColorTranslator.ToOle(stsInchingUp.BackColor) = RGB(0, 255, 0) Or ColorTranslator.ToOle(stsInchingDown.BackColor) = RGB(0, 255, 0) Then

                ' The flag is cleared before stop is posted again, so each release causes at most
                ' one extra stop.
                bolInchingStop = False
                ''ストップﾒｯｾｰｼﾞのｾｯﾄ
                BaseVariable.lJobFlg = DefStopKey

            End If
        End If

        ' A nonzero panel result, such as -99 after going offline or a failed status read, skips
        ' every job and is logged instead. The job flag is left as it is.
        If sng = 0 Then

            ' The arrow keys are scanned on every call that gets here, so a held key posts up or
            ' down once and a release posts stop.
            KeyScanJob() ''Key操作による、UP/Downキー処理を追加

            ''他のキーのイベント取得(read-process)
            Select Case BaseVariable.lJobFlg
                ' Each command case sends only while CommPortInit is above zero, and then clears
                ' the job code whether or not it sent anything. The rtn reply codes are not
                ' checked.
                Case DefFZKey '' Fkey Pressed
                    ''力の零点
                    If BaseVariable.GFlg.CommPortInit > 0 Then
                        rtn = LANLALIN1ForceZeroKey(BaseVariable.lVal.TimeOut)
                        ' Only the two zero commands are followed by a 10 ms pause.
                        Sleep(10)
                    End If

                    ''ジョブフラグのクリアー
                    frmAppMain.JobFlgSet(0)

                Case DefDZKey '' Dkey Pressed
                    ''変位の零点
                    If BaseVariable.GFlg.CommPortInit > 0 Then
                        rtn = LANLALIN1DisplZeroKey(BaseVariable.lVal.TimeOut)
                        Sleep(10)
                    End If

                    ''ジョブフラグのクリアー
                    frmAppMain.JobFlgSet(0)

                Case DefUpKey '' Up Key Pressed
                    If BaseVariable.GFlg.CommPortInit > 0 Then
                        rtn = LANLALIN1CursolUpKey(BaseVariable.lVal.TimeOut) '' Up Key Pressed
                    End If

                    ''ジョブフラグのクリアー
                    frmAppMain.JobFlgSet(0)

                Case DefDownKey '' Down Key Pressed
                    If BaseVariable.GFlg.CommPortInit > 0 Then
                        rtn = LANLALIN1CursolDownKey(BaseVariable.lVal.TimeOut) '' Down Key Pressed
                    End If
                    ''ジョブフラグのクリアー
                    frmAppMain.JobFlgSet(0)

                ' Stop can come from a button release, an arrow-key release, or the bolInchingStop
                ' re-post above.
                Case DefStopKey

                    If BaseVariable.GFlg.CommPortInit > 0 Then
                        rtn = LANLALIN1TestStopKey(BaseVariable.lVal.TimeOut)
                    End If
                    ''ジョブフラグのクリアー
                    frmAppMain.JobFlgSet(0)

                ' The dialog opens only when GFlg.FullVersion is 0 and the panel is online. In the
                ' full version, default message 3 is set instead.
                Case DefSpeedChenge
                    If BaseVariable.GFlg.FullVersion = 0 Then
                        If BaseVariable.GFlg.CommPortInit > 0 Then

                            If BaseVariable.lVal.flgScreenFront <> 0 Then
                                ScreenFrontSet(frmAppMain, 0)
                            End If

                            ' Tag tells the modal dialog which speed (1, 2 or 3) to edit. The
                            ' dialog is disposed after it closes.
                            KeySpeedChange.Tag = lSpeedSelect ''速度選択
                            KeySpeedChange.ShowDialog()
                            KeySpeedChange.Dispose()

                            ' Returns 2 instead of 0 and leaves job code 255 in place of a cleared
                            ' flag, so the caller can tell that the speed dialog ran.
                            sng = 2

                            frmAppMain.JobFlgSet(255)

                        Else
                            ''ジョブフラグのクリアー
                            frmAppMain.JobFlgSet(0)
                        End If

                    Else

                        ''フルバージョンでは変更不可のメッセージを設定する
                        SetDefMessage(3, "")

                        ''ジョブフラグのクリアー
                        frmAppMain.JobFlgSet(0)

                    End If
            End Select
        Else
            '' オフラインの場合はジョブ処理が出来ない
            SetMessage(CStr(sng), 0, "log")
        End If

        ' The result is 0 in normal use, 2 after the speed dialog, or the nonzero code from
        ' NowPanelDisp.
        RealtimeDispJob = sng

    End Function

    ''' <summary>
    ''' An lstat of zero or less shows offline: dashes in the speed boxes, with the zero and inching
    ''' buttons and speed labels disabled. An lstat of 1 or more shows online with the stored speeds
    ''' and enables those controls.
    ''' </summary>
    Public Sub SetFrmRealtimeDisp(ByVal lstat As Short)

        Dim BolEn As Boolean

        ' Unit labels come from entry 0 of the force and displacement item tables in both states.
        LblForceUnit.Text = BaseVariable.lVal.ForceItem(0).cUnit
        LblDisplUnit.Text = BaseVariable.lVal.DisplItem(0).cUnit

        If lstat <= 0 Then ''オフライン

            BolEn = False
            Dim bolinching As Boolean
            bolinching = False

            LblOnLineDisp.ForeColor = ColorTranslator.FromOle(&H404040)
            LblOffLineDisp.ForeColor = ColorTranslator.FromOle(&HC0)

            TxtDispTestSpeed.Text = "------"

            TxtDispReturnSpeed.Text = "------"

            TxtDispNanualSpeed.Text = "------"

        ElseIf lstat >= 1 Then ''オンライン

            BolEn = True

            LblOnLineDisp.ForeColor = ColorTranslator.FromOle(&HFF0000)

            LblOffLineDisp.ForeColor = ColorTranslator.FromOle(&H404040)

            ' StrData must parse as a number, because CSng raises an error otherwise. The round
            ' trip also normalises the text, for example "010.50" becomes "10.5".
            TxtDispTestSpeed.Text = CStr(CSng(BaseVariable.lVal.LANLALIN(DefTestSpeed).StrData))
            TxtDispReturnSpeed.Text = CStr(CSng(BaseVariable.lVal.LANLALIN(DefReturnSpeed).StrData))
            TxtDispNanualSpeed.Text = CStr(CSng(BaseVariable.lVal.LANLALIN(DefNanualSpeed).StrData))

        End If

        CmdFZKey.Enabled = BolEn
        CmdDZKey.Enabled = BolEn
        CmdUpKey.Enabled = BolEn
        CmdDownKey.Enabled = BolEn

        LblTestSpeed.Enabled = BolEn
        LblReturnSpeed.Enabled = BolEn
        LblManualSpeed.Enabled = BolEn

    End Sub

	
	''    *** 機能初期設定のENABLE/DISABLE表示の確認 ***
	Public Sub DispStatue(Optional ByVal lstr As String = "", Optional ByVal lCor As Integer = 0)

		' An empty lstr shows the default waiting message in blue and makes the label visible. Any
		' other text takes its colour from lCor as an OLE colour and keeps the current visibility,
		' which Timer1 may have turned off while blinking.
		If lstr = "" Then

            LblDispTestCondition.ForeColor = Color.Blue
            LblDispTestCondition.Text = NomalMsg(DefMsgTestWait).StrMessage
            LblDispTestCondition.Visible = True

		Else

            LblDispTestCondition.ForeColor = ColorTranslator.FromOle(lCor)
            LblDispTestCondition.Text = lstr

		End If
		
	End Sub
	
	''' <summary>
	''' Only a True lstat with GFlg.Debug 0 changes anything: it enables the force-zero and
	''' displacement-zero buttons.
	''' </summary>
	Public Sub SetObjectState(ByVal lstat As Boolean)
		
		If lstat = False Then
			
			If BaseVariable.GFlg.Debug = 0 Then
			End If
		Else
			If BaseVariable.GFlg.Debug = 0 Then
				
				CmdFZKey.Enabled = True
				CmdDZKey.Enabled = True
				
			End If
		End If
		
	End Sub

	''ステータス部分とコンディッション部分の表示
	Public Sub DispStatus(ByVal lSts As Byte, ByVal lCond As Byte)

		' These statics start at 0 and keep the last painted values between calls. So a first call
		' with lSts 0 paints nothing unless bolStatusRedraw is set.
		Static LastStatus As Byte
		Static LastCondition As Byte
		Static lMode As Short
		
		' The status section is repainted only when lSts changes or after DispStatusOffline asked
		' for a redraw.
		If LastStatus = lSts And Not bolStatusRedraw Then
			
		Else
			
			LastStatus = lSts
			
            If lSts = 0 Then
                stsInchingUp.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                stsInchingDown.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            Else

                ' With Option Strict Off, a nonzero And result counts as True. Example: lSts 69
                ' (64+4+1) turns the up lamp green and the down lamp red, lights the up-limit
                ' label, and selects setting mode.
                If (lSts And 1) Then
                    stsInchingUp.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                Else
                    stsInchingUp.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                End If

                If (lSts And 2) Then
                    stsInchingDown.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
                Else
                    stsInchingDown.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                End If

            End If

            ' Bits 16, 64, 32 and 128 each light one warning label, and a clear bit greys it with
            ' &H404040.
            If (lSts And 16) Then
                LblDispOverLoad.ForeColor = ColorTranslator.FromOle(&HC0)
            Else
                LblDispOverLoad.ForeColor = ColorTranslator.FromOle(&H404040)
            End If

            If (lSts And 64) Then
                LblDispUpLimit.ForeColor = ColorTranslator.FromOle(&HC0)
            Else
                LblDispUpLimit.ForeColor = ColorTranslator.FromOle(&H404040)
            End If

            If (lSts And 32) Then
                LblDispDownLimit.ForeColor = ColorTranslator.FromOle(&HC0)
            Else
                LblDispDownLimit.ForeColor = ColorTranslator.FromOle(&H404040)
            End If

            If (lSts And 128) Then
                LblDispEmergencyStop.ForeColor = ColorTranslator.FromOle(&HC0)
            Else
                LblDispEmergencyStop.ForeColor = ColorTranslator.FromOle(&H404040)
            End If

            'Status の変更
            If (lSts And 4) Then '設定中 緑色

                LblTestModeDisp.ForeColor = ColorTranslator.FromOle(&H404040)

                ' Bit 4 set means setting mode (lMode 1). Clear means test mode (lMode 0), where
                ' bit 8 picks which message the test-mode label shows.
                LblSettingModeDisp.ForeColor = ColorTranslator.FromOle(&HFF00)

                ' lMode is set only on a status change. On other calls it keeps the last
                ' status's mode.
                lMode = 1

            Else '試験中  Grayout

                LblTestModeDisp.ForeColor = ColorTranslator.FromOle(&HFF00)

                LblSettingModeDisp.ForeColor = ColorTranslator.FromOle(&H404040)

                lMode = 0

                If (lSts And 8) Then '' 動作中
                    LblTestModeDisp.Text = NomalMsg(DefMsgStandTest).StrMessage
                Else '停止中
                    LblTestModeDisp.Text = NomalMsg(DefMsgTestMode).StrMessage
                End If
            End If
        End If

		
		''conditionのチェック
		If lCond = 126 Then
			' A condition of 126 leaves the condition section untouched, bolStatusRedraw included.
			' The status section above has already run by this point.
			Exit Sub
		End If
		
		
		' LastCondition is updated even in setting mode, when nothing below is painted. A later
		' switch to test mode with the same lCond and no redraw request leaves the old condition
		' display.
		If LastCondition <> lCond Or bolStatusRedraw Then
			LastCondition = lCond
			bolStatusRedraw = False
			
			If lMode = 0 Then ''試験中の場合
				
				' Bit 1 picks the normal-test or break-test label. Bit 128 picks the compression
				' (down) or tension (up) shape, and each label copies its shape's fill so the two
				' match.
				If (lCond And 1) Then '正常試験中
                    LblNormalTestDsip.ForeColor = ColorTranslator.FromOle(&HFF0000)
                    LblBreakTestDsip.ForeColor = ColorTranslator.FromOle(&H404040)
				Else ''破断試験中
                    LblBreakTestDsip.ForeColor = ColorTranslator.FromOle(&HFF0000)
                    LblNormalTestDsip.ForeColor = ColorTranslator.FromOle(&H404040)
                End If

                If (lCond And 128) Then
                    ShpTestDirDown.FillColor = ColorTranslator.FromOle(&HFF00)
                    LblCompression.BackColor = ShpTestDirDown.FillColor
                    ShpTestDirUp.FillColor = ColorTranslator.FromOle(&HC0C0C0)
                    lblTension.BackColor = ShpTestDirUp.FillColor
                Else
                    ShpTestDirDown.FillColor = ColorTranslator.FromOle(&HC0C0C0)
                    LblCompression.BackColor = ShpTestDirDown.FillColor
                    ShpTestDirUp.FillColor = ColorTranslator.FromOle(&HFF00)
                    lblTension.BackColor = ShpTestDirUp.FillColor

                End If

            End If
		End If
		
	End Sub


    ''' <summary>
    ''' Takes force and displacement text that is already formatted. It does nothing while
    ''' gTimerLoopCounter is above zero.
    ''' </summary>
    Public Sub SetDataDisp2(ByVal sForceVal As String, ByVal sDisplVal As String)

        ''パネル表示中は　0からカウントアップするとき、画面表示を優先する
        If gTimerLoopCounter > 0 Then
            Return
        End If

        ''-----------タイミングチャート........................start

        If VB.Left(sForceVal, 1) <> "-" Then sForceVal = sForceVal
        If VB.Left(sDisplVal, 1) <> "-" Then sDisplVal = sDisplVal

        ' A short value gets a dummy label beside it, 31 wide if the text has a point after its
        ' first character and 39 wide if not. Example: "12.34" (length 5 < 7) gets width 31,
        ' "1234" (length 4 < 6) gets width 39, and "123.456" hides the dummy.
        lblForceDummy.Visible = False
        If sForceVal.IndexOf(".") > 0 Then
            If Len(sForceVal) < 7 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 31
            End If
        Else
            If Len(sForceVal) < 6 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 39
            End If
        End If

        lblDisplDummy.Visible = False
        If sDisplVal.IndexOf(".") > 0 Then
            If Len(sDisplVal) < 7 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 31
            End If
        Else
            If Len(sDisplVal) < 6 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 39
            End If
        End If

        LblForceValue.Text = sForceVal
        LblDisplValue.Text = sDisplVal

        ' Showing a value counts as a sign of contact, so the online countdown and the refresh
        ' delay are both reloaded.
        GFlg.CommPortInit = lVal.OfflineCount
        gTimerLoopCounter = lVal.DispTimer

        ''-----------タイミングチャート........................end

    End Sub


    ''' <summary>
    ''' lData needs at least three entries: index 0 is displacement, 1 is force and 2 is time, each
    ''' formatted with entry 0 of its item table's format.
    ''' </summary>
    Public Sub SetDataDisp(ByRef lData() As Single)

        Dim lstr, lstrDisp, lstrTime As String

        ''パネル表示中は　0からカウントアップするとき、画面表示を優先する
        If gTimerLoopCounter > 0 Then
            Return
        End If

        ''-----------タイミングチャート........................start
        lstr = VB6.Format(lData(1), BaseVariable.lVal.ForceItem(0).cFormat)
        lstrDisp = VB6.Format(lData(0), BaseVariable.lVal.DisplItem(0).cFormat)
        lstrTime = VB6.Format(lData(2), BaseVariable.lVal.TimeItem(0).cFormat)

        If lData(1) >= 0 Then

            lstr = lstr

        End If

        If lData(0) >= 0 Then

            lstrDisp = lstrDisp

        End If

        lblForceDummy.Visible = False
        If lstr.IndexOf(".") > 0 Then
            If Len(lstr) < 7 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 31
            End If
        Else
            If Len(lstr) < 6 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 39
            End If
        End If

        lblDisplDummy.Visible = False
        If lstrDisp.IndexOf(".") > 0 Then
            If Len(lstrDisp) < 7 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 31
            End If
        Else
            If Len(lstrDisp) < 6 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 39
            End If
        End If

        LblForceValue.Text = lstr
        LblDisplValue.Text = lstrDisp
        ' Only this method writes the test time.
        LblDispTestTime.Text = lstrTime

        GFlg.CommPortInit = lVal.OfflineCount
        gTimerLoopCounter = lVal.DispTimer

        ''-----------タイミングチャート........................end

    End Sub


    ''' <summary>
    ''' Returns 0 at once while gTimerLoopCounter is above zero. Otherwise it returns 0 on a full
    ''' read, the failing call's code, or -99 once failures take CommPortInit to zero or below. The
    ''' statics keep the last good readings to show after a failed read.
    ''' </summary>
    Private Function NowPanelDisp() As Short

        Static LastForceValue As String = "-------"
        Static LastDisplValue As String = "-------"
        Dim strforce, strdispl As String
        Dim sts_nor, sts_break As Byte
        Dim sng As Short
		
		''パネル表示中は　0からカウントアップするとき、画面表示を優先する
		If gTimerLoopCounter > 0 Then
			Return 0
		End If
		
		''-----------タイミングチャート........................start
		
		strforce = "-------"
        strdispl = "-------"
		
		sts_break = 0
        sts_nor = 0
		
		If GFlg.CommPortInit > 0 Then

            ' Force, displacement and time are read into gTData(0). A reply of 0 means success.
            sng = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "0") ''力値、変位値、時間値

            If sng = 0 Then

                Dim mf_count As Integer = 0

                ' The force is scaled by lVal.UnitMultiplier and stored back into gTData(0) before
                ' it is formatted.
                gTData(mf_count).Force = gTData(mf_count).Force * lVal.UnitMultiplier
                strforce = VB6.Format(gTData(mf_count).Force, lVal.ForceItem(0).cFormat)
                strdispl = VB6.Format(gTData(mf_count).Displ, lVal.DisplItem(0).cFormat)

                If VB.Left(strforce, 1) <> "-" Then strforce = strforce
                If VB.Left(strdispl, 1) <> "-" Then strdispl = strdispl

                LastForceValue = strforce
                LastDisplValue = strdispl

                ' The status byte and the condition byte are read in that order and passed to
                ' DispStatus as lSts and lCond. If either read fails, the countdown is not
                ' reloaded and DispStatus is skipped.
                sng = LANLALIN1GetStatus(lVal.TimeOut, sts_break)
                If sng = 0 Then
                    sng = LANLALIN1GetCondition(lVal.TimeOut, sts_nor)
                    If sng = 0 Then GFlg.CommPortInit = lVal.OfflineCount
                End If

            Else
                strforce = LastForceValue
                strdispl = LastDisplValue
                ' Reply 1 drops straight to offline. Any other failure takes one off the
                ' countdown. Example: with OfflineCount 3, three such failures in a row leave 2, 1
                ' and 0, and the third returns -99.
                If sng = 1 Then

                    GFlg.CommPortInit = 0 '無応答なので、オフラインモードへ
                    SetDefErrMessage(DefRSBreak, "")

                Else
                    GFlg.CommPortInit = GFlg.CommPortInit - 1

                End If
                If GFlg.CommPortInit <= 0 Then
                    sng = -99 ''再度試験終了後の動作を行うため
                End If
            End If

            ' The delay is reloaded after every online attempt, failed or not, so failed polls are
            ' also spaced out.
            gTimerLoopCounter = lVal.DispTimer


            If sng = 0 Then DispStatus(sts_break, sts_nor)

        Else
            ' Offline, the lamps are greyed on every call and the readings stay "-------". That
            ' text is seven characters long, so the dummy labels below stay hidden.
            DispStatusOffline()


        End If

        lblForceDummy.Visible = False
        If strforce.IndexOf(".") > 0 Then
            If Len(strforce) < 7 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 31
            End If
        Else
            If Len(strforce) < 6 Then
                lblForceDummy.Visible = True
                lblForceDummy.Width = 39
            End If
        End If

        lblDisplDummy.Visible = False
        If strdispl.IndexOf(".") > 0 Then
            If Len(strdispl) < 7 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 31
            End If
        Else
            If Len(strdispl) < 6 Then
                lblDisplDummy.Visible = True
                lblDisplDummy.Width = 39
            End If
        End If


        LblForceValue.Text = strforce
        LblDisplValue.Text = strdispl

        NowPanelDisp = sng

        ''-----------タイミングチャート........................end

    End Function

    ''' <summary>
    ''' Greys every lamp and both direction shapes. DispStatus redraws on its next call.
    ''' </summary>
    Private Sub DispStatusOffline()
        ' The inching lamps go red, the same as DispStatus's off state, so RealtimeDispJob's green
        ' check will not post another stop.
        bolStatusRedraw = True
        stsInchingUp.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
        stsInchingDown.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
        LblDispOverLoad.ForeColor = ColorTranslator.FromOle(&H404040)
        LblDispUpLimit.ForeColor = ColorTranslator.FromOle(&H404040)
        LblDispDownLimit.ForeColor = ColorTranslator.FromOle(&H404040)
        LblDispEmergencyStop.ForeColor = ColorTranslator.FromOle(&H404040)
        LblBreakTestDsip.ForeColor = ColorTranslator.FromOle(&H404040)
        LblNormalTestDsip.ForeColor = ColorTranslator.FromOle(&H404040)
        LblTestModeDisp.ForeColor = ColorTranslator.FromOle(&H404040)
        LblSettingModeDisp.ForeColor = ColorTranslator.FromOle(&H404040)

        ShpTestDirUp.FillColor = ColorTranslator.FromOle(&HC0C0C0)
        lblTension.BackColor = ShpTestDirUp.FillColor
        ShpTestDirDown.FillColor = ColorTranslator.FromOle(&HC0C0C0)
        LblCompression.BackColor = ShpTestDirDown.FillColor

    End Sub

	Private Sub CmdFZKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFZKey.Click
		frmAppMain.JobFlgSet(DefFZKey)
		
	End Sub
	
	Private Sub CmdDZKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdDZKey.Click
        frmAppMain.JobFlgSet(DefDZKey)
	End Sub
	
	''アップキーのイベント起動
	Private Sub CmdUpKey_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CmdUpKey.MouseDown
		' MouseButtons.Left is &H100000, so integer division gives 1 for the left button and 2 for
		' the right. Shift, X and Y are not used.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        ' Only a left press starts upward inching. It clears bolInchingStop so the green up lamp
        ' is not treated as left over from a stop.
        If Button = 1 Then
            bolInchingStop = False


            CmdUpKey.ForeColor = Color.Blue

            frmAppMain.JobFlgSet(DefUpKey)
        End If
		
	End Sub
	

	Private Sub CmdUpKey_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CmdUpKey.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        ' LANLALIN1Base.Mode decides whether a release sends stop.
        If LANLALIN1Base.Mode = 0 Then ''PC OP 操作
            If Button = 1 Then
                ' Release sends stop only when LANLALIN1Base.Mode is 0. The flag lets RealtimeDispJob
                ' resend stop if the lamps still show inching.
                bolInchingStop = True

                CmdUpKey.ForeColor = SystemColors.ControlText

                frmAppMain.JobFlgSet(DefStopKey)

            End If
        End If

	End Sub

	
	Private Sub CmdDownKey_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CmdDownKey.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        ' Mirrors the up button: a left press clears bolInchingStop, marks the button blue and
        ' posts the down job code.
        If Button = 1 Then

            bolInchingStop = False
            CmdDownKey.ForeColor = Color.Blue
            frmAppMain.JobFlgSet(DefDownKey)

        End If
		
	End Sub
	


	Private Sub CmdDownKey_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CmdDownKey.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        ' Mirrors CmdUpKey_MouseUp: stop is posted on a left release only when LANLALIN1Base.Mode
        ' is 0.
        If LANLALIN1Base.Mode = 0 Then ''PC OP 操作

            If Button = 1 Then
                bolInchingStop = True
                CmdDownKey.ForeColor = SystemColors.ControlText

                frmAppMain.JobFlgSet(DefStopKey)

            End If
        End If
		
	End Sub


    ''' <summary>
    ''' Fixes the form's size and position and starts Timer1 at lVal.SysTimer. That value must be
    ''' positive, because Timer1_Tick divides by it and a timer interval cannot be zero.
    ''' </summary>
    Private Sub FrmAmpCondition_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Width = 1004
        Height = 175
        Left = 0
        Top = 0

        ''インチング動作をやめる
        bolInchingStop = False

        ' The timer is stopped while its interval and both counters are reset. Zeroing
        ' gTimerLoopCounter lets the first refresh run without waiting.
        Timer1.Enabled = False

        Timer1.Interval = lVal.SysTimer
        gTimerLoopCounter = 0
        lDispStatusCounter = 0
        Timer1.Enabled = True

        Command1.Visible = False ''ビデオ再生用Activeｺﾝﾄﾛｰﾙ アンインストール時に削除すること
        Text1.Visible = False '' Tps-Uploading File Pass

    End Sub

    ''************ Multip KeyへのProtect
    Public Sub ClrKeyBufJob()
        ' Spins with no pause until GetAsyncKeyState reports neither Up (38) nor Down (40), so the
        ' calling thread stays blocked for as long as either key is held.
        Dim rs As Short

        Do

            rs = 0

            If GetAsyncKeyState(38) Then rs = rs + 1 ''消去

            If GetAsyncKeyState(40) Then rs = rs + 1 ''消去 40

        Loop While (rs <> 0)

    End Sub

    ''' <summary>
    ''' lKeySts remembers which arrow started inching (38 or 40), or 0 when idle, so each press
    ''' posts one move and its release posts one stop. Example: Up held posts 63 once. A Down press
    ''' during that time is ignored because lKeySts is not 0, and releasing Up posts 71.
    ''' </summary>
    Private Sub KeyScanJob()
        ''一時保存用変数
        Static lKeySts As Short

        ''Down =40
        ''Up  =38

        If lVal.flgInchingKeyRock = 0 Then ''0 = Inching_key on 1= inching_key_stop

            ' A nonzero GetAsyncKeyState result counts as pressed. When lVal.flgInchingKeyRock is
            ' nonzero, nothing is scanned, and lKeySts keeps its value until scanning resumes.
            If GetAsyncKeyState(38) Then

                If lKeySts = 0 Then
                    ''新しいバッファを取得しkDownか？
                    frmAppMain.JobFlgSet(63)
                    lKeySts = 38

                End If

            Else

                If lKeySts = 38 Then
                    ''前回の値がUPで、今回離されたとき
                    frmAppMain.JobFlgSet(71)
                    lKeySts = 0
                End If
            End If

            If GetAsyncKeyState(40) Then
                If lKeySts = 0 Then
                    ''ジョブへセットする
                    frmAppMain.JobFlgSet(65)
                    lKeySts = 40

                End If
            Else

                If lKeySts = 40 Then
                    ''前回の値がDownで、今回離されたとき
                    frmAppMain.JobFlgSet(71)
                    lKeySts = 0
                End If
            End If

        End If

    End Sub
	Private Sub TxtDispTestSpeed_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDispTestSpeed.DoubleClick
		' Speed 1 is the test speed, which is the same value as DefTestSpeed.
		lSpeedSelect = 1
        frmAppMain.JobFlgSet(DefSpeedChenge)
	End Sub
	
	Private Sub TxtDispReturnSpeed_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDispReturnSpeed.DoubleClick
        lSpeedSelect = 2
        frmAppMain.JobFlgSet(DefSpeedChenge)
	End Sub
	
	Private Sub TxtDispNanualSpeed_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDispNanualSpeed.DoubleClick
        lSpeedSelect = 3
        frmAppMain.JobFlgSet(DefSpeedChenge)
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Static lBlink_Test As Short
		
		' Runs every lVal.SysTimer milliseconds and lowers the refresh delay, never below zero.
		gTimerLoopCounter = gTimerLoopCounter - 1
		
		If gTimerLoopCounter < 0 Then
			gTimerLoopCounter = 0
		End If
		
		' While lVal.NowTesttingFlg is 1, the condition label toggles whenever the counter drops
		' below zero, and the counter is then reloaded with 500 / SysTimer. Example: with SysTimer
		' 100 it reloads to 5, and the label toggles on every sixth tick. Otherwise the label
		' keeps its last visibility.
		If lVal.NowTesttingFlg = 1 Then
			lDispStatusCounter = lDispStatusCounter - 1
			If lDispStatusCounter < 0 Then
                lDispStatusCounter = CShort(500 / lVal.SysTimer)
                If lBlink_Test = 0 Then
                    lBlink_Test = 1
                    LblDispTestCondition.Visible = True

                Else
                    lBlink_Test = 0
                    LblDispTestCondition.Visible = False

                End If

            End If

        End If


    End Sub
	
End Class
