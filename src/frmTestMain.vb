' Runs measurement tests for one tab of the main MDI window. TestTabJob polls keys and the main
' menu, and dispatches the job flag codes posted through frmAppMain. A start request goes to
' TestStart, which checks the instrument with TestCheck and repeats TestSampleStart the set number
' of times. TestSampleStart picks one of four sampling loops that send commands on
' frmMSComm.MSComm1 and parse the reply lines into the shared gGraph array. Each run's samples are
' then averaged, thinned, saved to a numbered file in the temp folder and redrawn through
' SetGraphVal. TestStopFlg, the receive buffer SaStr, gGraph and gGDatCount are shared between
' these steps, and the load and save routines copy the numbered files between the temp folder and
' a user-chosen project path.
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmTestMain
	Inherits System.Windows.Forms.Form
	
    Private cg As New clsGraph
    ''' <summary>
    ''' Holds a copy of tg while DispGraphPrint swaps in print-page origin and scale values; it is
    ''' copied back after pd.Print returns.
    ''' </summary>
    Private tgBK As BaseGraphJob.GRAPH_SETTING

    ''' <summary>
    ''' Constructing the form makes it a child of frmAppMain and shows that parent window, so the
    ''' parent exists before this form is displayed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Me.MdiParent = frmAppMain
        frmAppMain.Show()
    End Sub

#Region "Global cSonst Value"
    ''' <summary>
    ''' Negative results from the four sampling routines; TestSampleStart maps each to an error
    ''' message, and TestStart treats any nonzero result as the end of the repetition.
    ''' </summary>
    Private Const DefSettingError As Short = -3
    Private Const DefCommandError As Short = -2
    Private Const DefStartError As Short = -1

    ''' <summary>
    ''' Positive stop reasons returned by the sampling routines when a status line or the stop
    ''' button ends or interrupts a run; TestSampleStart turns each into its own message.
    ''' </summary>
    Private Const DefManualStop As Short = 1
    Private Const DefEmsStop As Short = 2
    Private Const DefLimitSW1On As Short = 3
    Private Const DefLimitSW2On As Short = 4
    Private Const DefDetaOver As Short = 5

    ''' <summary>
    ''' Job flag codes posted through frmAppMain.JobFlgSet and read back as lJobFlg in TestTabJob's
    ''' loop, where only the start, cursor-set and cursor-hide codes have a case.
    ''' </summary>
    Private Const DefStartKey As Short = 70             'テストスタートキー
    Private Const DefStopKey As Short = 71              'テストストップキー
    Private Const DefGCursorSet As Short = 72           'グラフカーソルセット
    Private Const DefGCursorHide As Short = 73          'グラフカーソル移動中のセット
    Private Const DefDummyCreep As Short = 74           'ダミークリープテスト

    ''' <summary>
    ''' Written as the second record of every graph data file by SaveData; LoadData and LoadOverData
    ''' raise error 321 when the record read in that position differs.
    ''' </summary>
    Private Const DefGraphDataMark As String = "GraphDataFile"
#End Region

#Region "Global Value"
    ''' <summary>
    ''' Set to 1 by CmdStopKey_Click while a test runs; the sampling loops and DummyCreepJob poll it
    ''' each pass and reset it to 0 on entry and on exit, so a press never carries into the next
    ''' run.
    ''' </summary>
    Public TestStopFlg As Short
#End Region

#Region "Local Value"
    ''' <summary>
    ''' Receive buffer kept between RsInput calls; it holds text after the last carriage return
    ''' taken, and each sampling routine empties it before sending its start command.
    ''' </summary>
    Private SaStr As String
    Private lFlg As Boolean
    ''' <summary>
    ''' Mouse-drag state for the cursor picture: MouseDown with the left button stores the press X
    ''' in twips and sets the flag to 1, MouseMove acts only while the flag is 1, and MouseUp clears
    ''' it.
    ''' </summary>
    Private lCurXSav As Single
    Private lCurMovFlg As Short
#End Region

#Region "Test"
    ''' <summary>
    ''' Runs until frmAppMain.MainMenuJob returns a nonzero menu choice or lTabSelect stops being 1,
    ''' and returns that choice (0 when the tab changed). Before looping it refreshes the numbers
    ''' and redraws the graph from the data count remembered by SetGraphVal.
    ''' </summary>
    Public Function TestTabJob() As Short
        Dim lRet As Short
        Dim g As Graphics

        lRet = 0
        Me.BringToFront()
        ' Start and stop buttons are usable only after the communication port has been set up
        ' (CommPortInit of 1 or more).
        If GFlg.CommPortInit >= 1 Then
            Me.CmdStartKey.Enabled = True
            Me.CmdStopKey.Enabled = True
        Else
            Me.CmdStartKey.Enabled = False
            Me.CmdStopKey.Enabled = False
        End If

        DispData()
        'プロットのクリア
        Me.picCursorWindow.Image = Nothing
        g = cg.fAutoGraphicsCursor(Me.picCursorWindow)
        g.Clear(Color.Transparent)
        g.Dispose()
        Me.picGraphWindow.Image = Nothing
        g = cg.fAutoGraphicsGraph(Me.picGraphWindow)
        g.Clear(ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
        ' A count of -1 makes SetGraphVal reuse the count from its previous non-negative call, so
        ' the last run's data is plotted again.
        SetGraphVal(g, 0, -1, lVal.GraphS.ReDrawGraphFlg)
        g.Dispose()
        CursorMoveCheck(1, gGraphDataNO)

        ' Waits until every watched key is released, so a key still held from the previous screen
        ' does not move the cursor on the first pass.
        ClrKeyBufJob()
        Do
            Sleep(1)
            Application.DoEvents()

            KeyScanJob()
            ' Each pass sleeps 1 ms and pumps messages so button clicks can post job flags; a
            ' nonzero menu result leaves the loop before any pending flag is handled.
            lRet = frmAppMain.MainMenuJob()     'メニューの選択
            If lRet <> 0 Then Exit Do

            ' Every handled flag is reset with JobFlgSet(0) after its action, so one button press
            ' or key scan runs the action once; unhandled codes stay posted.
            Select Case lJobFlg
                Case DefStartKey
                    TestStart()
                    frmAppMain.JobFlgSet(0)

                Case DefGCursorSet
                    CursorMoveCheck(2, gGraphDataNO)
                    frmAppMain.JobFlgSet(0)

                Case DefGCursorHide
                    CursorMoveCheck(0, gGraphDataNO)
                    frmAppMain.JobFlgSet(0)
            End Select
        Loop While lTabSelect = 1

        ' Returns 0 when the loop ended because lTabSelect changed, otherwise the menu choice that
        ' ended it.
        TestTabJob = lRet
    End Function

    ''' <summary>
    ''' In debug mode (GFlg.Debug nonzero) the start button is left as it is in both cases.
    ''' </summary>
    Public Sub SetObjectState(ByVal lstat As Boolean)
        If lstat = True Then
            If GFlg.Debug = 0 Then
                Me.CmdStartKey.Enabled = True
            End If
        Else
            If GFlg.Debug = 0 Then
                Me.CmdStartKey.Enabled = False
            End If
        End If
    End Sub

    'テスト前設定チェック
    Private Function TestCheck(ByRef lSaveName As String, ByRef lTestCnt As Integer) As Short
        ' Returns 0 when a test may start, or DefStartError when the instrument is busy or the
        ' user declines the sample-count warning. On success it fills lSaveName with the
        ' temp-folder path of the data file and lTestCnt with the number of repetitions.
        Dim lRet As Short
        Dim lMsg As String
        Dim lAttr As Short
        Dim lWork As Byte
        Dim MaxTime As Integer

        lRet = 0

        ' The status byte must be 0 for the instrument to be accepted as idle; any other value
        ' shows the not-ready message and returns before any settings are sent.
        LANLALIN1GetStatus(lVal.TimeOut, lWork)                              '計測機の現状ステータスの読込み
        frmAmpCondition.DispStatus(lWork, 126)
        If lWork <> 0 Then
            '計測機が待機中でない場合のエラー表示
            SetDefMessage(DefNotPTest, "")
            lRet = DefStartError
            TestCheck = lRet
            Exit Function
        End If

        '標準条件をセット
        With frmCondSetting
            'アンプの設定状態確認 ２００５．５改造
            If .CheckSendStatus(3) < gCmdRegistNo AndAlso .CheckSendStatus(4) < 20 Then
                ' When either send-status counter is below its limit, the user is asked; only a
                ' Yes answer (6) sends the standard condition set, and declining does not stop the
                ' test.
                If SetDefMessage(DefSendSetting, "") = 6 Then
                    .SetStandCondition()
                    .SendLANLALINCondition()
                End If
            End If
        End With

        '１パルス当たりの計測時間が16ビットを超えないかチェック
        If lVal.TestType = 1 Then
            ' Samples in one timed run are TestTime divided by OutPutRate, rounded by CInt. For
            ' example, TestTime 130000 with OutPutRate 2 gives 65000 and passes, while 130004
            ' gives 65002 and shows the warning. Only a No answer (7) blocks the start.
            MaxTime = CInt(lVal.TestTime / lVal.OutPutRate)
            If MaxTime > 65000 Then
                lMsg = VELNOVEX.BaseObjectString.NomalMsg(DefSampleOver).StrMessage & CStr(65000) & vbCrLf
                lMsg = lMsg & VELNOVEX.BaseObjectString.NomalMsg(DefTestIt).StrMessage
                lAttr = VELNOVEX.BaseObjectString.NomalMsg(DefTestIt).CmdAttr1 + VELNOVEX.BaseObjectString.NomalMsg(DefTestIt).CmdAttr2
                ' The message joins the sample-over text, the limit 65000 and the continue
                ' question, and its button attributes are the sum of the two attribute fields of
                ' DefTestIt.
                If BaseObjectString.SetMessage(lMsg, lAttr, "") = 7 Then
                    lRet = DefStartError
                End If
            End If
        End If

        If lRet = 0 Then
            '保存データファイル名をセット
            lSaveName = gTempFilePath & "\"
            ' A file name is generated only when none has been loaded yet; an existing
            ' gLoadFileName is reused, so later runs add numbered files beside the same name.
            If gLoadFileName = "" Then
                MakeFilename(gLoadFileName, 3, 0, "Total")
            End If
            lSaveName = lSaveName & gLoadFileName
            ' The repetition count comes from ApriCount only when FullVersion is 0; in the full
            ' version it is 1 after InitTest2, and any control mode past index 0 also forces a
            ' single run.
            If GFlg.FullVersion = 0 Then
                lTestCnt = lVal.ApriCount
            Else
                lTestCnt = 1
                frmAppMain.InitTest2()
            End If

            'アンプのコントロールモードにより処理を切替える
            If frmCondSetting.CmbTestMode.SelectedIndex > 0 Then
                'アプリコントロールモードの場合テストは１回のみ
                lTestCnt = 1
            End If
        End If

        TestCheck = lRet
    End Function


    '計測実行
    Private Sub TestStart()

        ' Drives one start request: TestCheck, then up to lTCount runs, each sampling into gGraph,
        ' processing, saving and redrawing. The main window's mode change stays disabled and
        ' NowTesttingFlg stays 1 until every run has finished.
        Dim lSaveFName As String = ""
        Dim lRet As Short
        Dim lTCount As Integer
        Dim lTCount2 As Integer
        Dim g As Graphics

        'テスト前設定チェック
        lRet = TestCheck(lSaveFName, lTCount)
        ' Any negative TestCheck result leaves before the mode lock or testing flag is set, so
        ' nothing needs undoing.
        If lRet < 0 Then Exit Sub

        frmAppMain.SetObjectState(False)        'モード変更禁止
        frmAmpCondition.DispStatue(VELNOVEX.BaseObjectString.NomalMsg(DefMsgNowTest).StrMessage, ColorTranslator.ToOle(Color.Red))

        ' While this is 1, CmdStopKey_Click sets TestStopFlg instead of posting DefStopKey, which
        ' is how the stop button reaches the sampling loops.
        lVal.NowTesttingFlg = 1                 'メインループを抜ける為

        'テスト繰り返し
        For lTCount2 = 1 To lTCount
            'グラフのクリア
            Me.picCursorWindow.Image = Nothing
            g = cg.fAutoGraphicsCursor(Me.picCursorWindow)
            g.Clear(Color.Transparent)
            g.Dispose()
            Me.picGraphWindow.Image = Nothing
            g = cg.fAutoGraphicsGraph(Me.picGraphWindow)
            ' After clearing, SetGraphVal is called with -2: the scale is computed from the
            ' previous count it remembered, but its data plot runs only for counts above -2, so
            ' only the frame and axes appear before sampling draws over them.
            g.Clear(ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))

            '一つ前のグラフを描く
            SetGraphVal(g, 0, -2, lVal.GraphS.ReDrawGraphFlg)

            ' TestSampleStart writes the new samples into gGraph and the sample count into
            ' gGDatCount through its ByRef argument, replacing the previous run's data.
            lRet = TestSampleStart(g, gGDatCount)
            g.Dispose()
            If lRet <> 0 Then
                ' Setting the loop variable to lTCount makes the following Next step past the end,
                ' so an interrupted or failed run is always the last one; the user is then asked
                ' whether to keep its data.
                lTCount2 = lTCount      'Test is End
                lRet = SetDefMessage(DefRegistData, "")
            Else
                ' A clean run (result 0) is handled exactly like a Yes answer to the keep-data
                ' question.
                lRet = MsgBoxResult.Yes
            End If

            If lRet = MsgBoxResult.Yes Then
                'テストが成功した場合
                If gGDatCount > 0 Then
                    ' TestCount goes up before the file is written, and gNowTestCount takes the
                    ' new value, so it is both the file index passed to SaveAutoDataJob and the
                    ' result row number.
                    lVal.TestCount = lVal.TestCount + 1         'パワーオフ時の値と合わすため
                    gNowTestCount = lVal.TestCount
                    'アンプディスプレイのピークデータを取得し保存
                    GetDispResult()
                    ' Order matters here. The peak values are read from the amplifier first.
                    ' ProcessingData then averages gGraph and may lower gGDatCount through ByRef.
                    ' Displacement thinning follows for TestType 0 only. Saving and display run
                    ' last, on the reduced data.
                    Call ProcessingData(gGDatCount, lVal.OutPutRate)
                    If lVal.TestType = 0 Then
                        Call DiplResolutionConv(gGDatCount, lVal.DiplResolution)
                    End If

                    ' Each kept run is written to its own numbered file built from lSaveFName and
                    ' gNowTestCount, so repetitions never overwrite one another.
                    SaveAutoDataJob(lSaveFName, gNowTestCount)
                    frmTotalData.SetResultData(gNowTestCount)           '合計データフォーム

                    DispData()
                End If

            Else
                'テストが失敗した場合
                gGDatCount = 0
                ' Together with the zeroed count, this ends the For loop: Next raises lTCount2 to
                ' lTCount + 2, past the limit, and the redraw below shows empty data.
                lTCount2 = lTCount + 1                          'テスト繰り返しを抜ける
            End If

            'テスト失敗でも`データ`クリアの前のデータを描く
            'グラフのクリア
            Me.picCursorWindow.Image = Nothing
            g = cg.fAutoGraphicsCursor(Me.picCursorWindow)
            g.Clear(Color.Transparent)
            g.Dispose()
            Me.picGraphWindow.Image = Nothing
            g = cg.fAutoGraphicsGraph(Me.picGraphWindow)
            g.Clear(ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
            ' Redraws from the processed count; this call also becomes the count SetGraphVal
            ' remembers for later -1 and -2 calls, such as TestTabJob's redraw.
            SetGraphVal(g, 0, gGDatCount, lVal.GraphS.ReDrawGraphFlg)
            g.Dispose()

            CursorMoveCheck(1, gGraphDataNO)

        Next

        ' Cleared only after all repetitions, so the stop button keeps driving TestStopFlg between
        ' runs as well as during sampling.
        lVal.NowTesttingFlg = 0

        frmAppMain.SetObjectState(True)         'モード変更許可
        frmAmpCondition.DispStatue("", 0)
    End Sub

    'テスト開始
    Private Function TestSampleStart(ByVal g As Graphics, ByRef lDCount As Integer) As Short
        ' Builds the start command, optionally clears the instrument, runs one of the four
        ' sampling loops and shows a message for its result. Positive results are stop reasons,
        ' negative results are errors, and 0 means the run ended normally.
        Dim lTType As Short
        Dim lRet As Short
        Dim lCmd As String
        Dim lTime As Integer

        ' The date is stored as text in the current culture's short date format, with no time
        ' part.
        lVal.TestDate = CStr(Today())


        ' The timer branch is reachable only when FullVersion is 0; in the full version every run
        ' uses the stand branch.
        If GFlg.FullVersion = 0 Then
            lTType = lVal.TestType
        Else
            lTType = 0
        End If

        Select Case lTType
            Case 0  'リアルタイム計測－スタンド
                ' Command 15 takes suffix 2 or 3 by LANLALIN(12); timer mode uses suffix 1.
                If CDbl(lVal.LANLALIN(12).StrData) = 0 Then
                    'ストローク型設定解除中
                    lCmd = LANLALIN1GetCommandStr(15) & "2"
                Else
                    lCmd = LANLALIN1GetCommandStr(15) & "3"
                End If
                ' Zeroing and clearing happen only when both flags are 1. Any lRet from the zero
                ' keys is overwritten by the sampling result, so they do not change the value
                ' returned.
                If lVal.flgDataClear = 1 And lVal.StandControl = 1 Then
                    '計測前のデータ・クリアー
                    If lVal.flgForceZero = 1 Then
                        lRet = LANLALIN1ForceZeroKey(lVal.TimeOut)
                    End If
                    If lVal.flgDisplZero = 1 Then
                        lRet = LANLALIN1DisplZeroKey(lVal.TimeOut)
                    End If
                    ' Five separate clear commands, numbered 1 to 5, are sent in order before the
                    ' start command.
                    SendDataClearCmd("1", lVal.TimeOut)
                    SendDataClearCmd("2", lVal.TimeOut)
                    SendDataClearCmd("3", lVal.TimeOut)
                    SendDataClearCmd("4", lVal.TimeOut)
                    SendDataClearCmd("5", lVal.TimeOut)
                End If
                If lVal.flgRealTimeGraph = 1 Then
                    '描きながらデータをとる
                    lRet = SampleRealDataStand1(g, lDCount, lCmd, lVal.StandControl)
                Else
                    lRet = SampleRealDataStand2(lDCount, lCmd, lVal.StandControl)
                End If

            Case Else  'リアルタイム計測　-タイマー
                ' Without a set TestTime the limit is 65000 samples times OutPutRate. For example,
                ' OutPutRate 2 gives 130000, which the ×1000 step makes 130000000 as the lTTime
                ' passed to the timer loop. Values above 2147483 overflow Integer at that step.
                lTime = CInt(65000 * lVal.OutPutRate)       'タイマー最大時間をセット（ｍｓ）
                If lVal.TestTime > 0 Then                   'タイマー時間が指定されている場合
                    lTime = lVal.TestTime
                End If
                ' The product goes unchanged to SampleRealDataTime1 or SampleRealDataTime2, which
                ' compare it against timeGetTime differences measured from just after the start
                ' command is confirmed.
                lTime = lTime * 1000                        'ｍｓ→μｓ

                lCmd = LANLALIN1GetCommandStr(15) & "1"           'タイマースタート

                If lVal.flgRealTimeGraph = 1 Then
                    '描きながらデータをとる--------------------------
                    lRet = SampleRealDataTime1(g, lDCount, lCmd, lTime)
                Else
                    lRet = SampleRealDataTime2(lDCount, lCmd, lTime)
                End If

        End Select

        Sleep(10)
        ' 0 shows nothing. A positive code shows its stop-reason message. The data collected
        ' before the stop is still kept or dropped by TestStart's prompt.
        If lRet >= 0 Then
            Select Case lRet
                Case 1  '手動停止
                    SetDefMessage(DefMsgManualStop, "")
                Case 2  'EMS
                    SetDefMessage(DefMsgEMSStop, "")
                Case 3  'リミット
                    SetDefMessage(DefMsgLimitSW1On, "")
                Case 4  'リミット
                    SetDefMessage(DefMsgLimitSW2On, "")
                Case 5  '異常トルク(Detorque or Free)
                    SetDefMessage(DefSampleMax, "")
            End Select

        Else
            ' A negative code outside these three cases shows no message but is still returned,
            ' and TestStart treats it as a nonzero result.
            Select Case lRet
                Case DefCommandError
                    SetDefErrMessage(DefCommandErr, "")
                Case DefStartError
                    SetDefErrMessage(DefTestStartErr, "")
                Case DefSettingError
                    SetDefErrMessage(DefSettingErr, "")
            End Select
        End If

        TestSampleStart = lRet

    End Function

    ''' <summary>
    ''' Returns one carriage-return-terminated line from the port without the CR, or "" at once when
    ''' nothing is buffered. Once some text has arrived, it keeps reading until a CR turns up.
    ''' Example: SaStr "&lt;RS TESTSTOP" &amp; vbCr &amp; "12AB" returns "&lt;RS TESTSTOP" and
    ''' leaves "12AB".
    ''' </summary>
    Private Function RsInput() As String
        Dim lBpos As Short
        Dim lRet As String

        Do
            SaStr = SaStr & frmMSComm.MSComm1.Input
            If SaStr = "" Then
                lRet = ""
                Return lRet
            End If
            ' InStr is 1-based, so 0 means no CR yet and the loop appends more port input.
            lBpos = InStr(SaStr, vbCr)
        Loop While lBpos <= 0
        ' Everything after the CR stays in SaStr for the next call, so a single port read that
        ' holds several lines is consumed one line per call.
        lRet = Microsoft.VisualBasic.Left(SaStr, lBpos - 1)
        SaStr = Mid(SaStr, lBpos + 1)

        RsInput = lRet

    End Function

    ''' <summary>
    ''' Waits for non-empty lines and accepts if any of the next three contains lCmd, ignoring case.
    ''' Returns -1 after three misses, or once lVal.TimeOut tenths of a second pass without a line.
    ''' </summary>
    Private Function CmdRecveCheck(ByVal lCmd As String) As Short
        Dim lBuf As String
        ' The deadline is measured from this one start time for all three waits, so after it
        ' passes each later wait reads the port only once.
        Dim lStartTime As Integer = timeGetTime

        Do
            lBuf = RsInput()
        Loop While lBuf = "" And timeGetTime - lStartTime < lVal.TimeOut * 100
        ' Matching is case-insensitive and by substring, so a reply line that merely contains
        ' lCmd, such as one with a prefix, is accepted.
        If InStr(lBuf, lCmd, CompareMethod.Text) <> 0 Then
            CmdRecveCheck = 0
            Exit Function
        End If

        'メータモードだと笑顔が送られてくる対策
        Do
            lBuf = RsInput()
        Loop While lBuf = "" And timeGetTime - lStartTime < lVal.TimeOut * 100
        If InStr(lBuf, lCmd, CompareMethod.Text) <> 0 Then
            CmdRecveCheck = 0
            Exit Function
        End If

        Do
            lBuf = RsInput()
        Loop While lBuf = "" And timeGetTime - lStartTime < lVal.TimeOut * 100
        If InStr(lBuf, lCmd, CompareMethod.Text) <> 0 Then
            CmdRecveCheck = 0
            Exit Function
        End If

        ' Reached only when none of the three lines contains lCmd; callers treat -1 as
        ' DefStartError.
        CmdRecveCheck = -1


    End Function

    ''' <summary>
    ''' Stand-mode sampling with live drawing. It sends status command 1, then lStCmd, and with
    ''' stand control also "#KS", each needing a confirming reply. It then reads lines until
    ''' lLoopCount TESTSTOP statuses arrive or the stop button is pressed. Samples go to
    ''' gGraph(0..lCont-1), and lCont returns the count.
    ''' </summary>
    Private Function SampleRealDataStand1(ByVal g As Graphics, ByRef lCont As Integer, ByVal lStCmd As String, ByVal lStndCrl As Short) As Short
        Dim i As Integer
        Dim lRet As Short
        Dim lRes As Integer
        Dim lRBuf As String
        Dim lGCnt As Short
        Dim lDCount As Short
        Dim lLoopCount As Integer
        Dim lXNo As Short
        Dim lYNo As Short
        Dim lStartTime As Integer
        Dim lElapseTime As Integer
        Dim lDataCount As Integer


        Dim lData(3) As Single                          'Displ,Force,Times
        Dim l1 As Single
        Dim l2 As Single

        Dim lSvPointer As Single
        Dim lSvData As Single

        Dim lcolor As Integer

        lcolor = lVal.GraphS.LineAttr(0).Color
        ' With GFlg.Debug nonzero, runtime errors propagate to the caller; otherwise they jump to
        ' Err_Rtn, which also runs on every normal exit.
        If GFlg.Debug = 0 Then On Error GoTo Err_Rtn

        'ループの為の初期化
        i = 0

        '実行停止スイッチを初期化(ENDキーで停止)
        TestStopFlg = 0

        'コントロールモードの設定による計測停止条件
        lCont = 0
        SaStr = ""

        SetXYDataNo(lXNo, lYNo)

        '最初のデータ取込む為のループを出られるようにする
        If CDbl(lVal.LANLALIN(0).StrData) = 0 Then               'ループの場合
            ' In loop mode (LANLALIN(0) = 0) the run lasts LANLALIN(11) TESTSTOP cycles unless LANLALIN(9) or
            ' LANLALIN(10) is 1. Any other mode ends after one TESTSTOP.
            lGCnt = CShort(Val(lVal.LANLALIN(9).StrData))
            lDCount = CShort(Val(lVal.LANLALIN(10).StrData))             'データ個数
            If lGCnt = 1 Or lDCount = 1 Then
                lLoopCount = 1
            Else
                ' Example: LANLALIN(9) "2", LANLALIN(10) "5" and LANLALIN(11) "3" give lLoopCount
                ' 3, so the third "<RS TESTSTOP" ends the run. Val of a non-numeric string is 0,
                ' which ends the loop after its first pass.
                lLoopCount = CInt(Val(lVal.LANLALIN(11).StrData))            '繰り返し回数
            End If

        Else
            lLoopCount = 1
        End If

        '通信バッファークリア
        frmMSComm.MSComm1.InBufferCount = 0

        Sleep(10)
        ' The instrument must accept status command 1 before the start command is sent; a failure
        ' skips straight to the reset commands at Err_Rtn with DefStartError.
        If SendReturnStatusCmd("1", lVal.TimeOut) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        'テスト開始コマンド送信
        frmMSComm.MSComm1.Output = lStCmd & vbCr
        ' The reply must contain the command text itself within the timeout, otherwise the run is
        ' abandoned before any sample is read.
        If CmdRecveCheck(lStCmd) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        ' In stand control mode, "#KS" is sent after the start command and must be answered with a
        ' line containing "OK"; during sampling the stop button then sends "#KP".
        If lStndCrl = 1 Then
            'スタンド自動制御モードの場合
            frmMSComm.MSComm1.Output = "#KS" & vbCr
            If CmdRecveCheck("OK") <> 0 Then
                lRet = DefStartError
                GoTo Err_Rtn
            End If
        End If

        'データクリアー後の初期化
        lDataCount = 0

        lStartTime = timeGetTime
        ' Each pass pumps messages so the stop button can set TestStopFlg, then reads at most one
        ' line; empty reads just loop again, so the loop spins until data, a status or a stop
        ' arrives.
        Do
            Application.DoEvents()
            lRBuf = RsInput()
            ' Without stand control, the stop button leaves lRet as it was, 0 unless an earlier
            ' status line set a stop code, so the run can end as if it had finished normally.
            If TestStopFlg = 1 Then
                'ENDキー停止する場合
                If lStndCrl = 1 Then
                    frmMSComm.MSComm1.Output = "#KP" & vbCr
                    CmdRecveCheck("OK")
                    lRet = DefManualStop
                End If
                Exit Do
            End If
            If lRBuf <> "" Then
                ' Lines starting with "<" are statuses; every other non-empty line is a sample,
                ' with a raw force count in its first four hexadecimal characters and a raw
                ' displacement in its last six.
                If Microsoft.VisualBasic.Left(lRBuf, 1) = "<" Then    'ステータスの検出
                    ' Only exact matches count. EMS and limit statuses just record a code and
                    ' sampling goes on until the TESTSTOP count or a stop key ends it. A later
                    ' status replaces an earlier code.
                    Select Case lRBuf
                        Case "<RS TESTSTOP"     '自動計測停止
                            lLoopCount = lLoopCount - 1
                        Case "<RS STPKEY"       'ENDキー停止
                            lRet = DefManualStop
                            'クリープテストでEnd停止の場合ループをクリアー
                            lLoopCount = 0
                        Case "<RS EMSWON"       'EMS
                            lRet = DefEmsStop
                        Case "<RS LM1ON"        'リミット１
                            lRet = DefLimitSW1On
                        Case "<RS LM2ON"        'リミット２
                            lRet = DefLimitSW2On
                    End Select
                Else
                    'データーの確定
                    gGraph(lCont).Force = CInt("&H" & Microsoft.VisualBasic.Left(lRBuf, 4))
                    ' Two-sided linear calibration around Zero. With Zero 32768, PlusFS 52768,
                    ' MinusFS 12768 and FullScal 10, a raw 42768 gives 10000/20000×10 = 5, and a
                    ' raw 22768 gives -((-10000)/(-20000))×10 = -5.
                    If gGraph(lCont).Force >= LANLALIN1Base.Calibration.Zero Then
                        gGraph(lCont).Force = ((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.PlusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    Else
                        gGraph(lCont).Force = -((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.MinusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    End If
                    ' The calibrated force is scaled to the display unit and then rounded to the
                    ' force item's decimal places with Math.Round's default ties-to-even rule.
                    gGraph(lCont).Force = gGraph(lCont).Force * lVal.UnitMultiplier
                    gGraph(lCont).Force = System.Math.Round(gGraph(lCont).Force, lVal.ForceItem(0).cDecimalPont)
                    lData(1) = gGraph(lCont).Force

                    'ディスプレイをセット
                    lRBuf = "&H" & Microsoft.VisualBasic.Right(lRBuf, 6) & "00"
                    ' Appending "00" makes an 8-digit hex value, and the 32-bit shift pair
                    ' sign-extends bit 31, so the six digits read as a signed 24-bit count. The
                    ' division by 256 then drops the zeros: "FFFFFF" becomes -1 and "000010"
                    ' becomes 16.
                    lRes = CInt((CLng(lRBuf) << 32) >> 32)
                    lRes = lRes / 256
                    ' Counts become distance through ScrewPitch divided by EncoderPulse; for
                    ' example, pitch 5 and 1000 pulses turn 16 counts into 0.08.
                    gGraph(lCont).Displ = LANLALIN1Base.StandVal.ScrewPitch * lRes / LANLALIN1Base.StandVal.EncoderPulse
                    lData(0) = gGraph(lCont).Displ

                    'タイムをセット
                    gGraph(lCont).Times = lCont * (lVal.OutPutRate)
                    ' Times comes from the sample index, not the clock: with OutPutRate 2, sample
                    ' 10 is stored at 20, whatever the actual arrival time.
                    lData(2) = gGraph(lCont).Times

                    'アンプ条件表示
                    frmAmpCondition.SetDataDisp(lData)

                    'グラフ描画
                    l1 = lData(lXNo)

                    ' lXNo and lYNo from SetXYDataNo pick which of Displ (0), Force (1) or Times
                    ' (2) is plotted on each axis, and the reverse flags negate the plotted value
                    ' only; gGraph keeps the true sign.
                    If lVal.GraphS.XMarkRevFlg <> 0 Then
                        ' X軸反転（時間）
                        l1 = -l1
                    End If

                    ' The same value choice as the X axis, using lYNo and YMarkRevFlg.
                    l2 = lData(lYNo)

                    If lVal.GraphS.YMarkRevFlg <> 0 Then
                        ' Y軸反転（時間）
                        l2 = -l2
                    End If


                    ' Sample 0 is never plotted; from sample 1 onward the plot runs every third
                    ' sample.
                    If lCont > 0 Then
                        '２つデータがあるときのみグラフを描く

                        If lCont Mod 3 = 1 Then
                            ' Passes the saved point and the current point to cg.sDrawGraph, then
                            ' saves the current point. Only indices 1, 4, 7 and so on get here,
                            ' and the first call receives the zero-initialised saved point.
                            cg.sDrawGraph(g, lSvData, lSvPointer, l2, l1, 0, True, lcolor)
                            lSvData = l2
                            lSvPointer = l1
                        End If
                        ' The picture is repainted at samples 1, 11, 21 and so on, which limits
                        ' repaint cost during fast input.
                        If lCont Mod 10 = 1 Then
                            '画面リフレッシュ
                            picGraphWindow.Refresh()
                        End If
                    End If

                    'データナンバー更新
                    lCont = lCont + 1
                    ' gGraph always keeps one spare element beyond lCont, so the next sample can
                    ' be written at gGraph(lCont). The caller must supply an array with at least
                    ' element 0.
                    ReDim Preserve gGraph(lCont)

                End If

            End If

            i = i + 1

        Loop While lLoopCount > 0

' Reached after a normal end, a failed start or a runtime error. Two reset commands follow, each
' with a message pump and a 100 ms pause, and then the port is read until it returns "" so no late
' status is left for the next run.
Err_Rtn:
        lElapseTime = timeGetTime() - lStartTime

        'データリセット
        frmMSComm.MSComm1.Output = ">H 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)
        frmMSComm.MSComm1.Output = "#RS 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)

        ' The drained text is thrown away, including any samples or statuses that arrived after
        ' the loop ended.
        Do
            lRBuf = frmMSComm.MSComm1.Input
        Loop While lRBuf <> ""

        If lCont > 0 Then
            lData(0) = gGraph(lCont - 1).Displ
            lData(1) = gGraph(lCont - 1).Force
            lData(2) = gGraph(lCont - 1).Times
        End If
        ' In this routine the amplifier display is updated even with no samples, in which case it
        ' shows zeros; the other three routines skip it.
        frmAmpCondition.SetDataDisp(lData)

        ' Cleared again here so a stop pressed during the reset pause is not seen by the next run.
        TestStopFlg = 0

        ' Returns the stop or error code, or 0 after the loop count ran out with no status code.
        SampleRealDataStand1 = lRet

    End Function


    ''' <summary>
    ''' Same command sequence, status handling and sample decoding as SampleRealDataStand1, but
    ''' nothing is drawn during sampling; TestStart plots the result after processing.
    ''' </summary>
    Private Function SampleRealDataStand2(ByRef lCont As Integer, ByVal lStCmd As String, ByVal lStndCrl As Short) As Short
        Dim i As Integer
        Dim lRet As Short
        Dim lRes As Integer
        Dim lRBuf As String
        Dim lGCnt As Short
        Dim lDCount As Short
        Dim lLoopCount As Integer
        Dim lDataCount As Integer
        Dim lStartTime As Integer
        Dim lElapseTime As Integer

        Dim lData(3) As Single                          'Displ,Force,Times

        ' As in the live-drawing version, errors go to Err_Rtn only when GFlg.Debug is 0.
        If GFlg.Debug = 0 Then On Error GoTo Err_Rtn

        'ループの為の初期化
        i = 0

        '実行停止スイッチを初期化(ENDキーで停止)
        TestStopFlg = 0

        'コントロールモードの設定による計測停止条件
        lCont = 0
        SaStr = ""

        '最初のデータ取込む為のループを出られるようにする
        If CDbl(lVal.LANLALIN(0).StrData) = 0 Then               'ループの場合
            lGCnt = CShort(Val(lVal.LANLALIN(9).StrData))
            lDCount = CShort(Val(lVal.LANLALIN(10).StrData))             'データ個数
            If lGCnt = 1 Or lDCount = 1 Then
                lLoopCount = 1
            Else
                lLoopCount = CInt(Val(lVal.LANLALIN(11).StrData))            '繰り返し回数
            End If

        Else
            lLoopCount = 1
        End If

        '通信バッファークリア
        frmMSComm.MSComm1.InBufferCount = 0

        Sleep(10)
        If SendReturnStatusCmd("1", lVal.TimeOut) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        'テスト開始コマンド送信
        frmMSComm.MSComm1.Output = lStCmd & vbCr
        If CmdRecveCheck(lStCmd) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        ' In stand control mode "#KS" must be answered with "OK"; a missing answer abandons the
        ' run with DefStartError before the sampling loop.
        If lStndCrl = 1 Then
            'スタンド自動制御モードの場合
            frmMSComm.MSComm1.Output = "#KS" & vbCr
            If CmdRecveCheck("OK") <> 0 Then
                lRet = DefStartError
                GoTo Err_Rtn
            End If
        End If

        'データクリアー後の初期化
        lDataCount = 0

        lStartTime = timeGetTime

        ' The loop ends when lLoopCount reaches 0 or the stop button sets TestStopFlg; every pass
        ' pumps messages and reads at most one line.
        Do
            Application.DoEvents()
            lRBuf = RsInput()

            If TestStopFlg = 1 Then
                'ENDキー停止する場合
                If lStndCrl = 1 Then
                    frmMSComm.MSComm1.Output = "#KP" & vbCr
                    CmdRecveCheck("OK")
                    lRet = DefManualStop
                End If
                Exit Do
            End If
            If lRBuf <> "" Then
                If Microsoft.VisualBasic.Left(lRBuf, 1) = "<" Then    'ステータスの検出
                    Select Case lRBuf
                        Case "<RS TESTSTOP"     '自動計測停止
                            lLoopCount = lLoopCount - 1
                        Case "<RS STPKEY"       'ENDキー停止
                            lRet = DefManualStop
                            'クリープテストでEnd停止の場合ループをクリアー
                            lLoopCount = 0
                        Case "<RS EMSWON"       'EMS
                            lRet = DefEmsStop
                        Case "<RS LM1ON"        'リミット１
                            lRet = DefLimitSW1On
                        Case "<RS LM2ON"        'リミット２
                            lRet = DefLimitSW2On
                    End Select
                Else
                    'データーの確定
                    gGraph(lCont).Force = CInt("&H" & Microsoft.VisualBasic.Left(lRBuf, 4))
                    If gGraph(lCont).Force >= LANLALIN1Base.Calibration.Zero Then
                        gGraph(lCont).Force = ((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.PlusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    Else
                        gGraph(lCont).Force = -((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.MinusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    End If
                    gGraph(lCont).Force = gGraph(lCont).Force * lVal.UnitMultiplier
                    gGraph(lCont).Force = System.Math.Round(gGraph(lCont).Force, lVal.ForceItem(0).cDecimalPont)
                    lData(1) = gGraph(lCont).Force

                    'ディスプレイをセット
                    lRBuf = "&H" & Microsoft.VisualBasic.Right(lRBuf, 6) & "00"
                    lRes = CInt((CLng(lRBuf) << 32) >> 32)
                    lRes = lRes / 256
                    gGraph(lCont).Displ = LANLALIN1Base.StandVal.ScrewPitch * lRes / LANLALIN1Base.StandVal.EncoderPulse
                    lData(0) = gGraph(lCont).Displ

                    'タイムをセット
                    gGraph(lCont).Times = lCont * (lVal.OutPutRate)
                    lData(2) = gGraph(lCont).Times

                    'アンプ条件表示
                    frmAmpCondition.SetDataDisp(lData)

                    'データーナンバー更新
                    lCont = lCont + 1
                    ' Grows gGraph one element per sample, keeping a spare slot for the next
                    ' write, as in the drawing version.
                    ReDim Preserve gGraph(lCont)

                End If
            End If

            i = i + 1

        Loop While lLoopCount > 0

Err_Rtn:
        lElapseTime = timeGetTime() - lStartTime

        'データリセット
        frmMSComm.MSComm1.Output = ">H 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)
        frmMSComm.MSComm1.Output = "#RS 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)

        Do
            lRBuf = frmMSComm.MSComm1.Input
        Loop While lRBuf <> ""


        ' The last stored sample is shown on the amplifier display only when at least one sample
        ' was taken.
        If lCont > 0 Then
            lData(0) = gGraph(lCont - 1).Displ
            lData(1) = gGraph(lCont - 1).Force
            lData(2) = gGraph(lCont - 1).Times
            frmAmpCondition.SetDataDisp(lData)
        End If

        TestStopFlg = 0

        SampleRealDataStand2 = lRet

    End Function

    ''' <summary>
    ''' Timer-mode sampling with live drawing. After status command 1 and the start command are
    ''' confirmed, lines are read until lTTime elapses or the stop button is pressed. TESTSTOP is
    ''' not handled, and EMS and limit statuses only record a code without ending the loop.
    ''' </summary>
    Private Function SampleRealDataTime1(ByVal g As Graphics, ByRef lCont As Integer, ByVal lStCmd As String, ByVal lTTime As Integer) As Short
        Dim lRet As Short
        Dim lRes As Integer
        Dim lRBuf As String
        Dim lXNo As Short
        Dim lYNo As Short
        Dim lStartTime As Integer
        Dim lElapseTime As Integer
        Dim lColor As Integer

        Dim lData(3) As Single                          'Displ,Force,Times
        Dim l1 As Single
        Dim l2 As Single
        Dim lSvPointer As Single
        Dim lSvData As Single

        lColor = lVal.GraphS.LineAttr(0).Color
        ' Errors jump to the reset block at Err_Rtn only when GFlg.Debug is 0.
        If GFlg.Debug = 0 Then On Error GoTo Err_Rtn

        '実行停止スイッチを初期化(ENDキーで停止)
        TestStopFlg = 0

        'コントロールモードの設定による計測停止条件
        lCont = 0
        SaStr = ""

        SetXYDataNo(lXNo, lYNo)

        '通信バッファークリア
        frmMSComm.MSComm1.InBufferCount = 0

        Sleep(10)
        ' A rejected status command or unconfirmed start command returns DefStartError after the
        ' reset commands, with lCont still 0.
        If SendReturnStatusCmd("1", lVal.TimeOut) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        'テスト開始コマンド送信
        frmMSComm.MSComm1.Output = lStCmd & vbCr
        If CmdRecveCheck(lStCmd) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        ' Timing starts after the start command is confirmed, so the wait for the reply does not
        ' shorten the sampling window.
        lStartTime = 0
        lStartTime = timeGetTime()
        Do
            Application.DoEvents()
            lRBuf = RsInput()
            ' In timer mode the stop button always returns DefManualStop, since no stand command
            ' has to be acknowledged first.
            If TestStopFlg = 1 Then
                'Stop停止する場合
                lRet = DefManualStop
                Exit Do
            End If
            If lRBuf = "" Then
            Else
                ' Any other "<" line, including "<RS TESTSTOP", is ignored here, so only time or
                ' the stop button ends the loop.
                If Microsoft.VisualBasic.Left(lRBuf, 1) = "<" Then    'ステータスの検出
                    If lRBuf = "<RS EMSWON" Then      'EMS
                        lRet = DefEmsStop
                    End If
                    If lRBuf = "<RS LM1ON" Then      'リミット１
                        lRet = DefLimitSW1On
                    End If
                    If lRBuf = "<RS LM2ON" Then      'リミット２
                        lRet = DefLimitSW2On
                    End If
                Else
                    'データーの確定
                    gGraph(lCont).Force = CInt("&H" & Microsoft.VisualBasic.Left(lRBuf, 4))
                    If gGraph(lCont).Force >= LANLALIN1Base.Calibration.Zero Then
                        gGraph(lCont).Force = ((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.PlusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    Else
                        gGraph(lCont).Force = -((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.MinusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    End If
                    gGraph(lCont).Force = gGraph(lCont).Force * lVal.UnitMultiplier
                    gGraph(lCont).Force = System.Math.Round(gGraph(lCont).Force, lVal.ForceItem(0).cDecimalPont)
                    lData(1) = gGraph(lCont).Force

                    'ディスプレイをセット
                    lRBuf = "&H" & Microsoft.VisualBasic.Right(lRBuf, 6) & "00"
                    lRes = CInt((CLng(lRBuf) << 32) >> 32)
                    lRes = lRes / 256
                    gGraph(lCont).Displ = LANLALIN1Base.StandVal.ScrewPitch * lRes / LANLALIN1Base.StandVal.EncoderPulse
                    lData(0) = gGraph(lCont).Displ

                    'タイムをセット
                    gGraph(lCont).Times = lCont * (lVal.OutPutRate)
                    lData(2) = gGraph(lCont).Times

                    'アンプ条件表示
                    frmAmpCondition.SetDataDisp(lData)


                    'グラフ描画
                    l1 = lData(lXNo)

                    If lVal.GraphS.XMarkRevFlg <> 0 Then
                        ' X軸反転（時間）
                        l1 = -l1
                    End If

                    l2 = lData(lYNo)

                    If lVal.GraphS.YMarkRevFlg <> 0 Then
                        ' Y軸反転（時間）
                        l2 = -l2
                    End If

                    ' Same plotting rule as the stand version: samples 1, 4, 7 and so on are sent
                    ' to cg.sDrawGraph, and samples 1, 11, 21 and so on repaint the picture.
                    If lCont > 0 Then
                        '２つデータがあるときのみグラフを描く

                        If lCont Mod 3 = 1 Then
                            cg.sDrawGraph(g, lSvData, lSvPointer, l2, l1, 0, True, lColor)
                            lSvData = l2
                            lSvPointer = l1
                        End If
                        If lCont Mod 10 = 1 Then
                            picGraphWindow.Refresh()
                        End If
                    End If


                    'データナンバー更新
                    lCont = lCont + 1
                    ReDim Preserve gGraph(lCont)

                End If

            End If
            ' Elapsed time is checked on every pass, including passes that read nothing, so the
            ' limit applies even when the instrument stops sending.
            lElapseTime = timeGetTime() - lStartTime
        Loop While lElapseTime < lTTime

' The reset block runs on every exit; here the pause after ">H 0" is 50 ms, and the port is then
' drained before the last sample is shown.
Err_Rtn:

        'データリセット
        frmMSComm.MSComm1.Output = ">H 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(50)
        frmMSComm.MSComm1.Output = "#RS 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)

        Do
            lRBuf = frmMSComm.MSComm1.Input
        Loop While lRBuf <> ""


        If lCont > 0 Then
            lData(0) = gGraph(lCont - 1).Displ
            lData(1) = gGraph(lCont - 1).Force
            lData(2) = gGraph(lCont - 1).Times
            frmAmpCondition.SetDataDisp(lData)
        End If

        TestStopFlg = 0

        SampleRealDataTime1 = lRet

    End Function

    ''' <summary>
    ''' Timer-mode sampling without drawing: the same commands, status handling and time limit as
    ''' SampleRealDataTime1.
    ''' </summary>
    Private Function SampleRealDataTime2(ByRef lCont As Integer, ByVal lStCmd As String, ByVal lTTime As Integer) As Short
        Dim lRet As Short
        Dim lRes As Integer
        Dim lRBuf As String
        Dim lStartTime As Integer
        Dim lElapseTime As Integer

        Dim lData(3) As Single                          'Displ,Force,Times

        ' Errors reach the reset block only outside debug mode.
        If GFlg.Debug = 0 Then On Error GoTo Err_Rtn

        '実行停止スイッチを初期化(ENDキーで停止)
        TestStopFlg = 0

        'アンプの設定に関わらず計測停止をする
        lCont = 0
        SaStr = ""

        '通信バッファークリア
        frmMSComm.MSComm1.InBufferCount = 0

        Sleep(10)
        If SendReturnStatusCmd("1", lVal.TimeOut) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        'テスト開始コマンド送信
        frmMSComm.MSComm1.Output = lStCmd & vbCr
        If CmdRecveCheck(lStCmd) <> 0 Then
            lRet = DefStartError
            GoTo Err_Rtn
        End If

        lStartTime = 0
        lStartTime = timeGetTime()
        ' Runs until lTTime has elapsed since the start command was confirmed, or until the stop
        ' button is pressed.
        Do
            Application.DoEvents()
            lRBuf = RsInput()

            If TestStopFlg = 1 Then
                'Stop停止する場合
                lRet = DefManualStop
                Exit Do
            End If
            If lRBuf = "" Then
            Else
                If Microsoft.VisualBasic.Left(lRBuf, 1) = "<" Then    'ステータスの検出
                    If lRBuf = "<RS EMSWON" Then      'EMS
                        lRet = DefEmsStop
                    End If
                    If lRBuf = "<RS LM1ON" Then      'リミット１
                        lRet = DefLimitSW1On
                    End If
                    If lRBuf = "<RS LM2ON" Then      'リミット２
                        lRet = DefLimitSW2On
                    End If
                Else
                    'データーの確定
                    gGraph(lCont).Force = CInt("&H" & Microsoft.VisualBasic.Left(lRBuf, 4))
                    If gGraph(lCont).Force >= LANLALIN1Base.Calibration.Zero Then
                        gGraph(lCont).Force = ((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.PlusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    Else
                        gGraph(lCont).Force = -((gGraph(lCont).Force - LANLALIN1Base.Calibration.Zero) / (CSng(LANLALIN1Base.Calibration.MinusFS) - CSng(LANLALIN1Base.Calibration.Zero))) * LANLALIN1Base.Calibration.FullScal
                    End If
                    gGraph(lCont).Force = gGraph(lCont).Force * lVal.UnitMultiplier
                    gGraph(lCont).Force = System.Math.Round(gGraph(lCont).Force, lVal.ForceItem(0).cDecimalPont)
                    lData(1) = gGraph(lCont).Force

                    'ディスプレイをセット
                    lRBuf = "&H" & Microsoft.VisualBasic.Right(lRBuf, 6) & "00"
                    lRes = CInt((CLng(lRBuf) << 32) >> 32)
                    lRes = lRes / 256
                    gGraph(lCont).Displ = LANLALIN1Base.StandVal.ScrewPitch * lRes / LANLALIN1Base.StandVal.EncoderPulse
                    lData(0) = gGraph(lCont).Displ

                    'タイムをセット
                    gGraph(lCont).Times = lCont * (lVal.OutPutRate)
                    lData(2) = gGraph(lCont).Times

                    'アンプ条件表示
                    frmAmpCondition.SetDataDisp(lData)


                    'データナンバー更新
                    lCont = lCont + 1
                    ReDim Preserve gGraph(lCont)

                End If
            End If
            ' Elapsed time is recomputed on every pass, whether or not a line was read.
            lElapseTime = timeGetTime() - lStartTime
        Loop While lElapseTime < lTTime

Err_Rtn:

        'データリセット
        frmMSComm.MSComm1.Output = ">H 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(50)
        frmMSComm.MSComm1.Output = "#RS 0" & vbCr
        Application.DoEvents()          'デスプレイステータスを読んでしまう為
        Sleep(100)

        Do
            lRBuf = frmMSComm.MSComm1.Input
        Loop While lRBuf <> ""


        If lCont > 0 Then
            lData(0) = gGraph(lCont - 1).Displ
            lData(1) = gGraph(lCont - 1).Force
            lData(2) = gGraph(lCont - 1).Times
            frmAmpCondition.SetDataDisp(lData)
        End If

        TestStopFlg = 0

        SampleRealDataTime2 = lRet

    End Function

    'グラフ描画
    Public Sub SetGraphVal(ByVal g As Graphics, ByVal intMode As Integer, ByVal lngDataCount As Integer, Optional ByVal ReDrawFlg As Short = 1)
        ' Computes the axis ranges, automatic or fixed per axis, stores the automatic ones and
        ' their grid steps in lVal.GraphS, draws the frame when ReDrawFlg is 1 and plots the data
        ' unless the count is -2.
        Dim tx As Single
        Dim lCnt As Integer
        Dim bCalcFlg As Boolean

        Dim XMax As Single
        Dim XMin As Single
        Dim YMax As Single
        Dim YMin As Single
        Dim lSwap As Single

        ' Keeps the last non-negative count between calls; negative counts use it instead, so -1
        ' redraws the previous data and -2 scales by it without plotting.
        Static sDataCount As Integer            'リサイズ時の再描画データーナンバー

        'データが0.または-1の場合相前のリサイズ時のデータで描く。
        lCnt = lngDataCount
        ' Example: after a call with 500, a later -1 call scales and plots 500 samples, and a -2
        ' call scales by 500 but draws no data.
        If lCnt < 0 Then
            lngDataCount = sDataCount
        Else
            sDataCount = lngDataCount
        End If

        bCalcFlg = False

        '---------------------------------------------------------
        'Ｘ軸の最大スケール、最小スケール

        If lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).SelectFlg = 0 Then
            '描くデータの一番大きい値（時間）を求める処理
            '一番小さい値（時間）を求める処理
            '計算するために格納
            If lVal.GraphS.XAIndex = 0 Then
                ' X index 0 scans displacement with a default of 400 for no data; any other index
                ' scans time with a default of 60. SetXYDataNo maps the same indexes to the
                ' plotted values.
                Call ScanMaxMinDispl(lngDataCount, 400, XMax, XMin)
            Else
                Call ScanMaxMinTimes(lngDataCount, 60, XMax, XMin)
            End If

            ' Reversal swaps the ends and negates them: XMin -20 and XMax 80 become XMin -80 and
            ' XMax 20, mirroring the plot.
            If lVal.GraphS.XMarkRevFlg <> 0 Then        'Xマーク反転
                'Xmax,Xminのスワップ
                tx = XMin
                XMin = XMax
                XMax = tx

                ' 最大スケール、最小スケールの反転
                XMin = -XMin
                XMax = -XMax

            End If
            'いろいろなパターンが
            '1. Smax>0 and Smax >0         {Smin=0}
            '2. Smax=0 and Smin<0          {Smax=0}
            '3. Smax=0 and smin=0          {Smax=400}
            '4. Smax<0 and Smin<0          {Smax=0}
            If XMin <> 0 And XMax <> 0 Then
                ' When both ends are negative and XMin is the larger magnitude, they are swapped.
                ' XMin -50 and XMax -10 become -10 and -50, and XMin is then set to 0 below,
                ' giving a 0 to -50 axis.
                If XMin < 0 And XMax < 0 Then
                    If System.Math.Abs(XMin) > System.Math.Abs(XMax) Then
                        'XminをXmaxを入れ替える
                        lSwap = XMin
                        XMin = XMax
                        XMax = lSwap
                    End If
                End If
            ElseIf XMax = 0 Then
                'XminをXmaxを入れ替える
                lSwap = XMin
                XMin = XMax
                XMax = lSwap
            End If
            ' Only a range that spans zero keeps both ends; every other range is anchored at 0, so
            ' data from 10 to 80 gives a 0 to 80 axis.
            If (XMin < 0) And (XMax > 0) Then
                'そのまま
            Else
                If XMin <> 0 Then XMin = 0
            End If

            'アクティブＧ用のスケールデータ格納
            'Xスケール最大、最小セット
            With lVal.GraphS.XAGraph(lVal.GraphS.XAIndex)
                ' Automatic ranges are stored in slot 0 of the scale arrays, and the main grid
                ' step is a fifth of the larger end's magnitude with half that as the sub step: 0
                ' to 80 gives 16 and 8.
                .ScaleMax(0) = XMax
                .ScaleMin(0) = XMin
                If System.Math.Abs(XMax) > System.Math.Abs(XMin) Then
                    .GradMain = System.Math.Abs(XMax) / 5
                Else
                    .GradMain = System.Math.Abs(XMin) / 5
                End If
                .GradSub = .GradMain / 2
            End With
            bCalcFlg = True
        Else
            'Ｇで選択されている場合
            XMax = lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).ScaleMax(1)
            ' A fixed scale is taken from slot 1 unchanged, with no reversal or zero anchoring,
            ' and nothing is written back to slot 0.
            XMin = lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).ScaleMin(1)

        End If
        '---------------------------------------------------------

        '---------------------------------------------------------
        If lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).SelectFlg = 0 Then
            '描くデータの一番大きい値（変位）を求める処理
            '一番小さい値（変位）を求める処理
            If lVal.GraphS.YAIndex = 0 Then
                ' Y index 0 scans force, defaulting to UnitFullScal when there is no data; any
                ' other index scans displacement with a default of 400.
                Call ScanMaxMinForce(lngDataCount, lVal.UnitFullScal, YMax, YMin)
            Else
                Call ScanMaxMinDispl(lngDataCount, 400, YMax, YMin)
            End If

            If lVal.GraphS.YMarkRevFlg <> 0 Then
                'Ymax,Yminのスワップ
                tx = YMin
                YMin = YMax
                YMax = tx
                ' 最大スケール、最小スケールの反転
                YMin = -YMin
                YMax = -YMax
            End If
            'アクティブＧ用のスケールデータ格納
            If YMin <> 0 And YMax <> 0 Then
                ' The Y range goes through the same swap and zero anchoring as X, so all-negative
                ' force gives an axis from 0 down to the most negative value.
                If YMin < 0 And YMax < 0 Then
                    If System.Math.Abs(YMin) > System.Math.Abs(YMax) Then
                        'YminをYmaxを入れ替える
                        lSwap = YMin
                        YMin = YMax
                        YMax = lSwap
                    End If
                End If
            ElseIf YMax = 0 Then
                'YminをYmaxを入れ替える
                lSwap = YMin
                YMin = YMax
                YMax = lSwap
            End If
            If (YMin < 0) And (YMax > 0) Then
                'そのまま
            Else
                If YMin <> 0 Then YMin = 0
            End If

            'Yスケール最大、最小セット
            With lVal.GraphS.YAGraph(lVal.GraphS.YAIndex)
                ' The Y automatic range and grid steps are stored the same way as X: slot 0, a
                ' fifth and a tenth of the larger magnitude.
                .ScaleMax(0) = YMax
                .ScaleMin(0) = YMin
                If System.Math.Abs(YMax) > System.Math.Abs(YMin) Then
                    .GradMain = System.Math.Abs(YMax) / 5
                Else
                    .GradMain = System.Math.Abs(YMin) / 5
                End If
                .GradSub = .GradMain / 2
            End With

            bCalcFlg = True

        Else
            'Ｇで選択されている場合
            YMax = lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).ScaleMax(1)
            YMin = lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).ScaleMin(1)
        End If


        ' A zero-width range is widened by replacing the top end: X becomes up to 400 and Y up to
        ' UnitFullScal, so 0 to 0 becomes 0 to 400.
        If (XMax - XMin) = 0 Then
            XMax = 400
        End If
        If (YMax - YMin) = 0 Then
            YMax = lVal.UnitFullScal
        End If

        'グラフ枠描画
        If ReDrawFlg = 1 Then
            ' Frame and axis captions are drawn only when ReDrawFlg is 1; the data plot below does
            ' not depend on this flag.
            cg.sDrawGraphScale(g, XMin, XMax, YMin, YMax, intMode, True)
            'グラフ補助描画（タイトル、軸等）
            Call SettingDispJob(g, intMode, 0, XMax, XMin, YMax, YMin, lVal.GraphS.XAIndex, lVal.GraphS.XMarkRevFlg, lVal.GraphS.YAIndex, lVal.GraphS.YMarkRevFlg)
        End If

        'データが０の場合は描かない（-1もある）
        If lCnt > -2 Then
            '時間～変位グラフ描画
            DispGraph(g, intMode, 0, lVal.GraphS.LineAttr(0).DrawFlg, lngDataCount, XMax, XMin, YMax, YMin, lVal.GraphS.XAIndex, lVal.GraphS.XMarkRevFlg, lVal.GraphS.YAIndex, lVal.GraphS.YMarkRevFlg)
        End If
        '{************************** 2005/02/09 自動スケール補正 End *************************}
    End Sub

    ''' <summary>
    ''' Reduces and smooths the force samples of the last run in gGraph. When there are more samples
    ''' than ApriRate, consecutive groups of ApriRate samples are merged. A moving average of
    ''' MoveAvrage samples is applied afterwards, and lCont is updated through ByRef.
    ''' </summary>
    Private Sub ProcessingData(ByRef lCont As Integer, ByVal lRate As Single)
        Dim lOver As Boolean
        Dim lj As Integer
        Dim lDatCnt As Integer
        Dim lForc As Single
        Dim lDeci As Integer
        Dim mMultiplier As Single
        Dim i As Integer

        ' Recomputed times are rounded to the time item's decimal places.
        lDeci = lVal.TimeItem(0).cDecimalPont

        '千分割する場合
        If lCont > lVal.ApriRate Then
            '１㎜秒当たりのデータ数が取込数よりも多い時は平均を計算する
            mMultiplier = 1                        'マルチプライヤー係数

            'データが取込数を超えた場合
            lOver = False
            ' lj reads through the original samples while lDatCnt writes merged entries from the
            ' start of the same array. The write index never passes the read index, so unread
            ' samples are never overwritten.
            lj = 0
            lDatCnt = 0
            Do
                lForc = 0
                For i = 1 To lVal.ApriRate
                    If lj > lCont Then
                        lOver = True
                        Exit For
                    End If
                    lForc = lForc + gGraph(lj).Force * (mMultiplier)                    'VELNOVEX:2.5.20以降
                    lj = lj + 1
                Next i

                'ループを平均した値を保存
                If lOver = False Then
                    ' A full group stores the mean force of its ApriRate samples and the
                    ' displacement of its last sample; with ApriRate 4, samples 0 to 3 become
                    ' entry 0 with the displacement of sample 3.
                    gGraph(lDatCnt).Force = lForc / lVal.ApriRate
                Else
                    gGraph(lDatCnt).Force = lForc / i
                End If
                gGraph(lDatCnt).Displ = gGraph(lj - 1).Displ
                If lOver = False Then
                    ' Merged times are 0.002 × entry index × ApriRate, replacing the time stamps
                    ' taken during sampling: with ApriRate 4, entry 3 is at 0.024.
                    gGraph(lDatCnt).Times = System.Math.Round(0.002 * lDatCnt * lVal.ApriRate, lDeci)
                Else
                    gGraph(lDatCnt).Times = System.Math.Round(0.002 * lDatCnt * i, lDeci)
                End If

                lDatCnt = lDatCnt + 1
            Loop While lj < lCont

            lCont = lDatCnt - 1

        End If

        '平均化をする場合（アンプ表示はされた平均化された値）
        If lVal.MoveAvrage > 1 Then
            ' Processed forward in place: entry lj only reads entries lj and later, which are
            ' still unmodified, so every average uses original values.
            For lj = 0 To lCont - 1
                lForc = 0
                lDatCnt = 0
                ' The window is clipped at lCont, so the last entries average fewer values. With
                ' MoveAvrage 3 and lCont 5, entry 3 averages entries 3 and 4, and entry 4 keeps
                ' its own value.
                For i = lj To lj + lVal.MoveAvrage - 1
                    If i >= lCont Then Exit For
                    lForc = lForc + gGraph(i).Force
                    lDatCnt = lDatCnt + 1
                Next i
                'ループを平均した値を保存
                gGraph(lj).Force = lForc / lDatCnt                           '指定数
            Next lj
        End If

    End Sub

    ''' <summary>
    ''' Rounds displacement to the chosen resolution and keeps only samples whose rounded
    ''' displacement differs from the last kept one, compacting gGraph in place and returning the
    ''' new count through lCont.
    ''' </summary>
    Private Sub DiplResolutionConv(ByRef lCont As Integer, ByVal lReslt As Short)
        Dim lj As Integer
        Dim lDatCnt As Integer
        Dim lDispCnt As Integer
        Dim lPoint As Short
        Dim lDisp As Single
        Dim w As Single

        ' Resolutions 3 and above leave the data untouched.
        If lReslt >= 3 Then Exit Sub

        lDispCnt = 0
        lDisp = 999999

        ' Index 0 rounds to 0.01, index 1 to 0.1 and index 2 to whole units, by scaling with 100,
        ' 10 or 1 before Math.Round.
        Select Case lReslt
            Case 0  '0.01
                lPoint = 100
            Case 1  '0.1
                lPoint = 10
            Case 2  '1
                lPoint = 1
        End Select

        ' Math.Round uses ties-to-even, so with a factor of 10 a displacement of 0.25 becomes 2
        ' and then 0.2.
        For lj = 0 To lCont - 1
            lDatCnt = System.Math.Round(gGraph(lj).Displ * lPoint)
            w = CSng(lDatCnt / lPoint)
            ' Only consecutive repeats are dropped. With a factor of 10, displacements 0.12, 0.14
            ' and 0.21 become 0.1, 0.1 and 0.2, so entries 0 and 2 are kept. The start value of
            ' 999999 keeps the first sample.
            If w <> lDisp Then
                gGraph(lDispCnt).Displ = w
                gGraph(lDispCnt).Force = gGraph(lj).Force
                gGraph(lDispCnt).Times = gGraph(lj).Times
                lDisp = w
                lDispCnt = lDispCnt + 1
            End If
        Next lj

        ' The count shrinks to the number of kept entries, and entries past it keep their old
        ' contents.
        lCont = lDispCnt

    End Sub

    ''' <summary>
    ''' Negates the first lCont values of lData in place when lRevFlg is nonzero; zero leaves the
    ''' array unchanged.
    ''' </summary>
    Private Sub MarkReverce(ByVal lCont As Integer, ByVal lRevFlg As Short, ByRef lData() As Single)
        Dim lw As Single
        Dim i As Integer

        If lRevFlg <> 0 Then
            For i = 0 To lCont - 1
                lw = lData(i)
                lData(i) = -lw
            Next i
        End If
    End Sub

#End Region

#Region "Data Load & Save Job"
    ''' <summary>
    ''' Opens a saved project. It loads its settings, copies numbered test files 1 to lVal.TestCount
    ''' into the temp folder, then reads the total results, pickup cursor list and test 1's data.
    ''' Any runtime error ends the routine silently at EndRtn.
    ''' </summary>
    Public Sub LoadTestDataJob()
        Dim lFilePath As String
        Dim lDestPath As String
        Dim lSorcPath As String
        Dim lCopyPath As String
        Dim i As Integer

        lFilePath = ""

        ' Errors are swallowed here in all modes, unlike the other load and save routines, and no
        ' message is shown.
        On Error GoTo EndRtn

        'ファイルをセレクトする
        FileSelect(5, lFilePath, frmAppMain.MnuLoadTestData.Text)
        If lFilePath = "" Then Exit Sub

        'アプリケーション初期化
        frmAppMain.InitTest()

        'テンプフォルダーチェック
        frmAppMain.TempFolderCheck()

        '拡張子をはずしファイルネームのみを表示する
        frmAppMain.Text = My.Application.Info.Title & ":" & lFilePath

        ' The settings are read before the copy loop, so lVal.TestCount there is the value after
        ' LoadSetting.
        frmCondSetting.LoadSetting(1, lFilePath)

        Call SetFileUber(lFilePath)                 'ファイル名の更新

        'テンプフォルダーにファイルをコピー !!!!!!!!!フルバージョンはテンプレートからコピー
        lDestPath = lFilePath
        ' DefPathSet splits the chosen path, leaving the name part in gLoadFileName; the copies go
        ' to the temp folder under that name.
        DefPathSet(lDestPath, gLoadFileName)                'ファイルパスの追加
        gLoadFilePath = lDestPath
        lDestPath = gTempFilePath & "\" & gLoadFileName     'フォルダーのセット

        ' Source and destination names for test i are built by MakeFilename with mode -1 and index
        ' i, so file numbers stay the same in both places.
        For i = 1 To lVal.TestCount
            lSorcPath = lFilePath
            Call MakeFilename(lSorcPath, -1, i, "Total")
            lCopyPath = lDestPath
            Call MakeFilename(lCopyPath, -1, i, "Total")

            Dim lFileCheck As String
            lFileCheck = ""
            lFileCheck = Dir(lSorcPath)
            ' The first missing numbered file ends the routine, skipping the totals, pickup list
            ' and data load, and leaving gNowTestCount and gFileFlg unchanged.
            If lFileCheck = "" Then
                Exit Sub
            End If
            '読込みセレクトのキャンセル が行われている。
            lFso.CopyFile(lSorcPath, lCopyPath)                          '条件をコピー
        Next

        'テストデーター読込み
        lSorcPath = lFilePath
        ' Totals and the pickup list are read from the chosen path, not from the temp copies.
        MakeFilename(lSorcPath, 2, 0, "Total")
        '合計データ読込み
        frmTotalData.LoadResult(1, lSorcPath)

        'PICK-UPポインター読込み
        lSorcPath = lFilePath
        MakeFilename(lSorcPath, 2, 0, "Pickup")
        'PICK-UPポインター
        frmPickupSetJob.LoadCursorList(1, lSorcPath)

        '一番目の計測データの読込み
        LoadTestNoDataJob(1)
        ' After a full load, test 1 is the current test and gFileFlg is 1; SaveAutoDataJob sets it
        ' back to 0 when a new run is stored.
        gNowTestCount = 1
        'ストアーファイルがない
        gFileFlg = 1
EndRtn:

    End Sub

    ''' <summary>
    ''' Saves the project next to the chosen path: the settings ("prj"), totals and pickup files,
    ''' then every file in the temp folder copied under consecutive test numbers. A runtime error
    ''' shows the save-error message with its error number.
    ''' </summary>
    Public Sub SaveTestDataJob()
        Dim lFilePath As String
        Dim lDiskPath As String
        Dim lFName As String
        Dim lDestPath As String
        Dim lSorcPath As String
        Dim lTestNo As Integer

        lFilePath = ""
        lFName = ""

        ' In debug mode errors are not caught, so the message at EndRtn appears only when
        ' GFlg.Debug is 0.
        If GFlg.Debug = 0 Then On Error GoTo EndRtn

        'ファイルをセレクトする
        FileSelect(1, lFilePath, frmAppMain.MnuSaveTestData.Text)
        If lFilePath = "" Then Exit Sub

        '拡張子をはずしファイルネームのみを表示する
        frmAppMain.Text = My.Application.Info.Title & ":" & lFilePath

        'ファイルパスとファイルネームを分ける
        lDiskPath = DefPathSet(lFilePath, lFName)
        ' A new file name is reduced to its base name with "_" appended, while an existing file's
        ' name goes through SetFileUber; either way it becomes the prefix for all saved files.
        If Dir(lFilePath) = "" Then
            lFilePath = DefFileToExt(lFName, "") & "_"
        Else
            Call SetFileUber(lFName)
            lFilePath = lFName
        End If

        ' All later file names are built from this directory-plus-prefix path by MakeFilename.
        lDestPath = lDiskPath & "\" & lFilePath

        '設定項目ファイル
        lFilePath = lDestPath
        Call MakeFilename(lFilePath, 2, 0, "prj")
        frmCondSetting.SaveSetting(1, lFilePath)

        lFilePath = lDestPath
        '合計データ
        Call MakeFilename(lFilePath, 2, 0, "Total")
        frmTotalData.SaveResult(1, lFilePath)

        'PICK-UPポインタファイル
        lFilePath = lDestPath
        Call MakeFilename(lFilePath, 2, 0, "Pickup")
        frmPickupSetJob.SaveCursorList(1, lFilePath)

        'データデータ

        lTestNo = 1
        ' Dir with a folder path starts listing the files in it, and each later Dir() returns the
        ' next name.
        lSorcPath = gTempFilePath & "\"
        ' Test numbers are given in Dir's listing order, starting at 1, not taken from the temp
        ' file names.
        lFName = Dir(lSorcPath)
        Do
            lFName = lSorcPath & lFName
            lFilePath = lDestPath
            Call MakeFilename(lFilePath, -1, lTestNo, "Total")
            lFso.CopyFile(lFName, lFilePath)
            lFName = Dir()
            lTestNo = lTestNo + 1
        Loop While lFName <> ""
        gFileFlg = 1

EndRtn:
        ' EndRtn is also reached after a normal save, when Err.Number is 0 and no message appears.
        If Err.Number <> 0 Then
            SetMessage(VELNOVEX.BaseObjectString.ErrMsg(DefDataSaveErr).StrMessage & CStr(Err.Number), VELNOVEX.BaseObjectString.ErrMsg(DefDataSaveErr).CmdAttr1 + VELNOVEX.BaseObjectString.ErrMsg(DefDataSaveErr).CmdAttr2, "")

        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes the current gGraph samples to the numbered file for test lTCnt without a dialog, and
    ''' sets gFileFlg to 0.
    ''' </summary>
    Private Sub SaveAutoDataJob(ByVal lPath As String, ByVal lTCnt As Integer)
        Dim lSavePath As String

        lSavePath = lPath
        Call MakeFilename(lSavePath, -1, lTCnt, "Total")
        SaveData(1, lSavePath)
        gFileFlg = 0
    End Sub

    ''' <summary>
    ''' Reads the numbered temp file for test lTNo into gGraph and redraws it, then has frmTotalData
    ''' take its result row.
    ''' </summary>
    Public Sub LoadTestNoDataJob(ByVal lTNo As Integer)
        Dim lLoadPath As String

        lLoadPath = gTempFilePath & "\" & gLoadFileName
        MakeFilename(lLoadPath, -1, lTNo, "Total")
        LoadData(1, lLoadPath)
        'データを保存
        frmTotalData.GetResultData(lTNo)

    End Sub

    'グラフデータをファイルに保存する
    Function SaveData(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' Writes gGDatCount samples as a text file with a header of program name and version, the
        ' data marker, three item titles and three units, then one "Times, Force, Displ" record
        ' per sample. LoadData reads the same layout back. lFlg 0 asks for a path and shows
        ' progress; otherwise lFnm is used.
        Dim i As Integer
        Dim lF As Short
        Dim lPath As String
        Dim lRes As Short
        Dim g As Graphics

        lPath = ""
        lRes = 0

        If GFlg.Debug = 0 Then On Error GoTo EndRtn

        '保存先のファイルパスを取得
        If lFlg = 0 Then
            FileSelect(3, lPath, frmAppMain.MnuSaveWaveGraph.Text)

            'プログレスバー作成
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = VELNOVEX.BaseObjectString.NomalMsg(DefSaveFSData).StrMessage
            ProgressBarSet2("init", 0)
            ProgressBarSet2("max", gGDatCount)
        Else
            lPath = lFnm
        End If

        ' A cancelled dialog skips writing and redrawing and returns 0, but still hides the
        ' progress bar.
        If lPath = "" Then GoTo CancelRtn

        'ファイルをオープン
        lF = FreeFile()
        ' OpenMode.Output replaces an existing file, and Write/WriteLine comma-separate fields and
        ' quote strings so Input can split them again.
        FileOpen(lF, lPath, OpenMode.Output)
        WriteLine(lF, ValProguramName, ValProguramVersion)
        WriteLine(lF, DefGraphDataMark)

        WriteLine(lF, VELNOVEX.BaseObjectString.NomalMsg(DefMsgTimeItem).StrMessage, VELNOVEX.BaseObjectString.NomalMsg(DefMsgForceItem).StrMessage, VELNOVEX.BaseObjectString.NomalMsg(DefMsgDisplItem).StrMessage)
        WriteLine(lF, lVal.TimeItem(0).cUnit, lVal.ForceItem(0).cUnit, lVal.DisplItem(0).cUnit)

        'データを保存
        For i = 0 To gGDatCount - 1
            ' The field order is Times, Force, Displ; LoadData assigns the three fields in that
            ' order, so the two must change together.
            Write(lF, gGraph(i).Times)
            Write(lF, gGraph(i).Force)
            WriteLine(lF, gGraph(i).Displ)
            If lFlg = 0 Then
                ProgressBarSet2("set", i)
            End If
        Next

' Reached after a normal write as well as on an error, so the graph is redrawn from gGDatCount
' either way.
EndRtn:
        'ファイルクローズ
        FileClose(lF)

        'グラフの再描画
        'グラフのクリア
        Me.picCursorWindow.Image = Nothing
        g = cg.fAutoGraphicsCursor(Me.picCursorWindow)
        g.Clear(Color.Transparent)
        g.Dispose()
        Me.picGraphWindow.Image = Nothing
        g = cg.fAutoGraphicsGraph(Me.picGraphWindow)
        g.Clear(ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
        SetGraphVal(g, 0, gGDatCount, lVal.GraphS.ReDrawGraphFlg)
        g.Dispose()

        ' The return value is the error number, 0 after a successful write.
        lRes = Err.Number

' The progress bar belongs only to the interactive path, so it is closed only when lFlg is 0.
CancelRtn:
        If lFlg = 0 Then
            ProgressBarSet2("false", 0)
            frmProgressBar.Hide()
        End If

        Err.Clear()

        If lRes <> 0 Then
            SetMessage(VELNOVEX.BaseObjectString.ErrMsg(DefGraphSaveErr).StrMessage & CStr(lRes), VELNOVEX.BaseObjectString.ErrMsg(DefGraphSaveErr).CmdAttr1 + VELNOVEX.BaseObjectString.ErrMsg(DefGraphSaveErr).CmdAttr2, "")
        End If

        SaveData = lRes
    End Function

    'ファイルからグラフデータをロード
    Function LoadData(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' Loads a file written by SaveData into gGraph, sets gGDatCount to the number of records
        ' read and redraws the graph. Error 321 is raised for a foreign program name or a missing
        ' data marker. lFlg 0 shows a dialog and progress.
        Dim i As Integer
        Dim lF As Short
        Dim lPath As String
        Dim w1 As String
        Dim w2 As String
        Dim w3 As String
        Dim lRes As Short
        Dim g As Graphics
        Dim lProgramName As String      'アプリ名格納
        Dim lApliAP As String      'アプリバージョン格納

        lPath = ""
        w1 = ""
        w2 = ""
        w3 = ""
        lRes = 0

        lProgramName = ""
        lApliAP = ""

        If GFlg.Debug = 0 Then On Error GoTo EndRtn

        'ファイルパスを取得

        If lFlg = 0 Then
            FileSelect(4, lPath, frmAppMain.MnuLoadWaveGraph.Text)

            'プログレスバー作成
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = VELNOVEX.BaseObjectString.NomalMsg(DefLoadFSData).StrMessage
            ProgressBarSet2("init", 0)
            ProgressBarSet2("max", 65000)
        Else
            lPath = lFnm
        End If

        ' An empty path or a missing file returns 0 without touching gGraph, gGDatCount or the
        ' graph.
        If lPath = "" Or Dir(lPath) = "" Then GoTo CancelRtn
        i = 0
        lF = FreeFile()

        'ファイルをオープン
        FileOpen(lF, lPath, OpenMode.Input)

        ' The first record must contain "LANLALIN-" in any letter case, otherwise loading stops
        ' with error 321.
        Input(lF, lProgramName)
        Input(lF, lApliAP)
        '旧ファイル対応
        If InStr(lProgramName, "LANLALIN-", CompareMethod.Text) = 0 Then
            Err.Raise(321)
        End If

        Input(lF, w1)
        ' The second record must match DefGraphDataMark exactly.
        If w1 <> DefGraphDataMark Then Err.Raise(321)
        '3名
        '3項目
        If lProgramName = "LANLALIN-2008" Then                               '旧プログラム
            ' LANLALIN-2008 files carry the title and unit rows only when CompApriVersion against
            ' "Ver.1.0.0h" is not negative; all other files always have them.
            If CompApriVersion(lApliAP, "Ver.1.0.0h") >= 0 Then
                Input(lF, w1)
                Input(lF, w2)
                Input(lF, w3)
                Input(lF, w1)
                Input(lF, w2)
                Input(lF, w3)
            End If
        Else
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
        End If

        ' The loop runs at least once, so a file with headers but no records fails on the first
        ' read past the end and reports an error.
        Do
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
            'データをグラフ配列に格納
            With gGraph(i)
                .Times = CSng(w1)
                .Force = CSng(w2)
                .Displ = CSng(w3)
            End With

            i = i + 1
            ' gGraph ends one element longer than the record count, and the caller must supply an
            ' array with at least element 0.
            ReDim Preserve gGraph(i)

            If lFlg = 0 Then
                ProgressBarSet2("set", i)
            End If
        Loop Until EOF(lF)

' i counts only fully stored records, so after a failed read gGDatCount still covers the records
' read before it.
EndRtn:
        'ファイルクローズ
        FileClose(lF)
        'データをグローバル変数にセット
        gGDatCount = i

        'グラフの再描画
        'グラフのクリア
        Me.picCursorWindow.Image = Nothing
        g = cg.fAutoGraphicsCursor(Me.picCursorWindow)
        g.Clear(Color.Transparent)
        g.Dispose()
        Me.picGraphWindow.Image = Nothing
        g = cg.fAutoGraphicsGraph(Me.picGraphWindow)
        g.Clear(ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
        SetGraphVal(g, 0, gGDatCount, lVal.GraphS.ReDrawGraphFlg)
        g.Dispose()

        lRes = Err.Number

CancelRtn:
        If lFlg = 0 Then
            ProgressBarSet2("false", 0)
            frmProgressBar.Hide()
        End If

        Err.Clear()

        If lRes <> 0 Then

            SetMessage(VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).StrMessage & CStr(lRes), VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).CmdAttr1 + VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).CmdAttr2, "")
        End If
        LoadData = lRes
    End Function

    '過負荷ファイルからグラフデータをロード 使用していない
    Function LoadOverData(ByVal lFName As String, ByRef lcnt As Integer) As Short
        ' Reads the same file layout as LoadData into gOver instead of gGraph, with no dialog,
        ' progress or redraw, and returns the record count through lcnt.
        Dim i As Integer
        Dim lF As Short
        Dim w1 As String
        Dim w2 As String
        Dim w3 As String
        Dim lRes As Short
        Dim lProgramName As String      'アプリ名格納
        Dim lApliAP As String      'アプリバージョン格納

        w1 = ""
        w2 = ""
        w3 = ""
        lRes = 0

        lProgramName = ""
        lApliAP = ""

        If GFlg.Debug = 0 Then On Error GoTo EndRtn

        'ファイルパスを取得

        If lFName = "" Or Dir(lFName) = "" Then Exit Function
        ' An empty name or a missing file returns 0 before this point and leaves lcnt unchanged.
        i = 0
        lF = FreeFile()

        'ファイルをオープン
        FileOpen(lF, lFName, OpenMode.Input)

        Input(lF, lProgramName)
        Input(lF, lApliAP)
        '旧ファイル対応
        If InStr(lProgramName, "LANLALIN-", CompareMethod.Text) = 0 Then
            Err.Raise(321)
        End If
        Input(lF, w1)
        If w1 <> DefGraphDataMark Then Err.Raise(321)
        '3名
        '3項目
        If lProgramName = "LANLALIN-2008" Then                               '旧プログラム
            If CompApriVersion(lApliAP, "Ver.1.0.0h") >= 0 Then
                Input(lF, w1)
                Input(lF, w2)
                Input(lF, w3)
                Input(lF, w1)
                Input(lF, w2)
                Input(lF, w3)
            End If
        Else
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
        End If

        Do
            Input(lF, w1)
            Input(lF, w2)
            Input(lF, w3)
            'データをグラフ配列に格納
            With gOver(i)
                .Times = CSng(w1)
                .Force = CSng(w2)
                .Displ = CSng(w3)
            End With

            i = i + 1
            ' The limit is checked after storing, so error 5 comes when the count reaches 65001,
            ' and lcnt still receives that count.
            If i > 65000 Then Err.Raise(5)
        Loop Until EOF(lF)

EndRtn:
        'ファイルクローズ
        FileClose(lF)

        ' lcnt is set on every path that opened the file, including error exits.
        lcnt = i

        lRes = Err.Number

        Err.Clear()

        If lRes <> 0 Then
            SetMessage(VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).StrMessage & CStr(lRes), VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).CmdAttr1 + VELNOVEX.BaseObjectString.ErrMsg(DefGraphLoadErr).CmdAttr2, "")
        End If
        LoadOverData = lRes
    End Function

#End Region

#Region "Test Result Display Jobs"

    'テスト結果表示
    Private Sub DispResult()

        ' Rebuilds the result grid from lVal.TotalData.StandR; rows 0 to 4 are filled and values
        ' use the item format strings, so a failed read from GetDispResult shows as -99999
        ' formatted.
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(6)

        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 9, FontStyle.Bold)

        DataGridView1.Columns(1).HeaderText = lVal.ForceItem(0).cUnit
        DataGridView1.Columns(2).HeaderText = lVal.DisplItem(0).cUnit

        '正方向ピーク荷重
        DataGridView1(0, 0).Value = VELNOVEX.BaseObjectString.NomalMsg(DefPPeakBreak).StrMessage
        ' Each row pairs a force and a displacement value, except row 4, where the two columns
        ' hold the current and set test counters.
        DataGridView1(1, 0).Value = Format(lVal.TotalData.StandR.PPeakForce, lVal.ForceItem(0).cFormat)
        DataGridView1(2, 0).Value = Format(lVal.TotalData.StandR.PPeakDispl, lVal.DisplItem(0).cFormat)

        '負方向ピーク荷重
        DataGridView1(0, 1).Value = VELNOVEX.BaseObjectString.NomalMsg(DefNPeakAPeak).StrMessage
        DataGridView1(1, 1).Value = Format(lVal.TotalData.StandR.NPeakFoece, lVal.ForceItem(0).cFormat)
        DataGridView1(2, 1).Value = Format(lVal.TotalData.StandR.NPeakDispl, lVal.DisplItem(0).cFormat)

        '上昇位置トリガー荷重
        DataGridView1(0, 2).Value = VELNOVEX.BaseObjectString.NomalMsg(DefTriggerPoint).StrMessage
        DataGridView1(1, 2).Value = Format(lVal.TotalData.StandR.TriggerPForce, lVal.ForceItem(0).cFormat)
        DataGridView1(2, 2).Value = Format(lVal.TotalData.StandR.TriggerPDispl, lVal.DisplItem(0).cFormat)

        '戻り位置トリガー荷重
        DataGridView1(0, 3).Value = VELNOVEX.BaseObjectString.NomalMsg(DefReturnPoint).StrMessage
        DataGridView1(1, 3).Value = Format(lVal.TotalData.StandR.ReturnPForce, lVal.ForceItem(0).cFormat)
        DataGridView1(2, 3).Value = Format(lVal.TotalData.StandR.ReturnPDispl, lVal.DisplItem(0).cFormat)

        'テストカウンタ
        DataGridView1(0, 4).Value = VELNOVEX.BaseObjectString.NomalMsg(DefTsetCount).StrMessage
        DataGridView1(1, 4).Value = Format(lVal.TotalData.StandR.TestCountNow, "000000")
        DataGridView1(2, 4).Value = Format(lVal.TotalData.StandR.TestCountSet, "000000")

        DataGridView1.Columns(0).Width = 130
        DataGridView1.Columns(1).Width = 70
        DataGridView1.Columns(2).Width = 70

        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    ''' <summary>
    ''' Shows the current test number, the stored test count, the result grid and the three unit
    ''' captions; TestTabJob and each kept run call it.
    ''' </summary>
    Public Sub DispData()
        TxtNowTestCount.Text = VB6.Format(gNowTestCount, "000000")          '今回のテスト回数
        TxtTestCount.Text = VB6.Format(lVal.TestCount, "000000")            '設定してあるテスト回数
        DispResult()
        LelForceUnit.Text = lVal.ForceItem(0).cUnit
        LelDisplUnit.Text = lVal.DisplItem(0).cUnit
        LelTimeUnit.Text = lVal.TimeItem(0).cUnit
    End Sub

    '画面の選択部分-----------------------------------
    Private Sub GetDispResult()
        ' Reads five display pages ("2", "3", "5", "6", "7") through gTData(0). Each read that
        ' returns 0 stores force times UnitMultiplier and displacement. A failed read stores
        ' -99999 for both values of that page only.
        Dim lRet As Short

        ' TestStart calls this right after a run, before ProcessingData changes gGraph, so the
        ' peaks come from the amplifier, not from the processed samples.
        lRet = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "2")
        If lRet = 0 Then
            '正ピーク荷重
            lVal.TotalData.StandR.PPeakForce = gTData(0).Force * lVal.UnitMultiplier
            lVal.TotalData.StandR.PPeakDispl = gTData(0).Displ
        Else
            '正ピーク荷重
            lVal.TotalData.StandR.PPeakForce = 99999 * (-1)
            lVal.TotalData.StandR.PPeakDispl = 99999 * (-1)
        End If
        lRet = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "3")
        If lRet = 0 Then
            '負ピーク荷重
            lVal.TotalData.StandR.NPeakFoece = gTData(0).Force * lVal.UnitMultiplier
            lVal.TotalData.StandR.NPeakDispl = gTData(0).Displ
        Else
            '負ピーク荷重
            lVal.TotalData.StandR.NPeakFoece = 99999 * (-1)
            lVal.TotalData.StandR.NPeakDispl = 99999 * (-1)
        End If
        lRet = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "5")
        If lRet = 0 Then
            '上昇位置トリガー荷重
            lVal.TotalData.StandR.TriggerPForce = gTData(0).Force * lVal.UnitMultiplier
            lVal.TotalData.StandR.TriggerPDispl = gTData(0).Displ
        Else
            '上昇位置トリガー荷重
            lVal.TotalData.StandR.TriggerPForce = 99999 * (-1)
            lVal.TotalData.StandR.TriggerPDispl = 99999 * (-1)
        End If
        lRet = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "6")
        If lRet = 0 Then
            '戻り位置トリガー荷重
            lVal.TotalData.StandR.ReturnPForce = gTData(0).Force * lVal.UnitMultiplier
            lVal.TotalData.StandR.ReturnPDispl = gTData(0).Displ
        Else
            '戻り位置トリガー荷重
            lVal.TotalData.StandR.ReturnPForce = 99999 * (-1)
            lVal.TotalData.StandR.ReturnPDispl = 99999 * (-1)
        End If
        ' Page "7" carries the two counters in the Force and Displ fields, converted with CInt and
        ' stored without the unit multiplier.
        lRet = LANLALIN1Get7SegDispData(lVal.TimeOut, gTData(0), "7")
        If lRet = 0 Then
            'テストカウンタ今回、設定値
            lVal.TotalData.StandR.TestCountNow = CInt(gTData(0).Force)
            lVal.TotalData.StandR.TestCountSet = CInt(gTData(0).Displ)
        Else
            'テストカウンタ今回、設定値
            lVal.TotalData.StandR.TestCountNow = 99999 * (-1)
            lVal.TotalData.StandR.TestCountSet = 99999 * (-1)
        End If

    End Sub

    ''' <summary>
    ''' Only posts the start code; the test itself starts when TestTabJob's loop picks the flag up.
    ''' </summary>
    Private Sub CmdStartKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdStartKey.Click
        frmAppMain.JobFlgSet(DefStartKey)
    End Sub


    ''' <summary>
    ''' Outside a test the stop code is posted for the main loop; during a test the flag is polled
    ''' by the running sampling loop.
    ''' </summary>
    Private Sub CmdStopKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdStopKey.Click
        ' NowTesttingFlg is 1 from the start of TestStart until all repetitions end, so a click
        ' between runs also sets TestStopFlg.
        If lVal.NowTesttingFlg <> 0 Then
            TestStopFlg = 1
        Else
            frmAppMain.JobFlgSet(DefStopKey)
        End If
    End Sub


    ''' <summary>
    ''' Polls GetAsyncKeyState until none of the six watched keys reports a nonzero state, which
    ''' also clears the pressed-since-last-call bit the next scan would otherwise see.
    ''' </summary>
    Private Sub ClrKeyBufJob()
        Dim lRkey As Short

        Do
            lRkey = 0

            If GetAsyncKeyState(116) Then lRkey = lRkey + 1             'F5
            If GetAsyncKeyState(119) Then lRkey = lRkey + 1             'F8
            If GetAsyncKeyState(39) Then lRkey = lRkey + 1              ' →
            If GetAsyncKeyState(37) Then lRkey = lRkey + 1              ' ←
            If GetAsyncKeyState(46) Then lRkey = lRkey + 1              'DEL
            If GetAsyncKeyState(36) Then lRkey = lRkey + 1              'HOME

        Loop While lRkey <> 0

    End Sub

    ''' <summary>
    ''' Runs on every pass of TestTabJob. A held key repeats each pass, and gGraphDataNO is changed
    ''' here without any bounds. When several keys are down, the last posted flag wins.
    ''' </summary>
    Private Sub KeyScanJob()

        '注意！！　カーソルキーを押したままにすると後で押した方が実行されてしまう
        If GetAsyncKeyState(39) Then            ' →
            If GetAsyncKeyState(16) Then 'SHIFT KEY
                gGraphDataNO = gGraphDataNO + 10
                frmAppMain.JobFlgSet(DefGCursorSet)
            Else
                gGraphDataNO = gGraphDataNO + 1
                frmAppMain.JobFlgSet(DefGCursorSet)
            End If
        End If

        If GetAsyncKeyState(37) Then            ' ←

            If GetAsyncKeyState(16) Then 'SHIFT KEY
                gGraphDataNO = gGraphDataNO - 10
                frmAppMain.JobFlgSet(DefGCursorSet)
            Else
                gGraphDataNO = gGraphDataNO - 1
                frmAppMain.JobFlgSet(DefGCursorSet)
            End If
        End If

        If GetAsyncKeyState(46) Then            'DEL
            frmAppMain.JobFlgSet(DefGCursorHide)
        End If

        ' HOME resets the cursor index to 0 and posts a cursor set, replacing any flag posted by
        ' an arrow key in the same pass.
        If GetAsyncKeyState(36) Then            'HOME
            gGraphDataNO = 0
            frmAppMain.JobFlgSet(DefGCursorSet)
        End If


    End Sub

#End Region

#Region "Form Load/UnLoad "

    ''' <summary>
    ''' lFlg is set False on every activation, after Load sets it True.
    ''' </summary>
    Private Sub FrmTestMain_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        lFlg = False
    End Sub

    ''' <summary>
    ''' Fixes the form's size and position. picCursorWindow becomes a child control of
    ''' picGraphWindow, so its coordinates are relative to the graph picture and it stays on top of
    ''' it.
    ''' </summary>
    Private Sub FrmTestMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 1004
        Me.Height = 443
        Me.Left = 0
        Me.Top = 203

        '追加の原因　グラフカーソルをちゃんとしたものに
        '直さないと　画面の種類を切り替える場合不都合がでる
        Me.picGraphWindow.Controls.Add(picCursorWindow)        '指定したデータの

        ' Origin and scale are derived from the graph picture size: a 600 by 400 picture gives
        ' origin (50, -350) and a scale of 500 by 325.
        tg.intXOrigin = 50                                                      ' グラフ描画基点
        tg.intYOrigin = -(picGraphWindow.Height - 50)                                                      ' グラフ描画基点
        tg.intScaleWidth = (picGraphWindow.Width) - 100
        tg.intScaleHeight = (picGraphWindow.Height) - 75


        lFlg = True
    End Sub

#End Region

#Region "ＤＵＭＹ　Creep Test"
    ''' <summary>
    ''' Drives the machine toward a force reading of magnitude 5 using cursor-up, cursor-down and
    ''' stop key commands, until the stop button sets TestStopFlg. lRet holds the movement state: 0
    ''' after a stop, 1 after cursor-up, 2 after cursor-down.
    ''' </summary>
    Private Sub DummyCreepJob()
        Dim lAbsData As Single
        Dim lCmdRet As String
        Dim lLeftData As String
        Dim lRightData As String
        Dim lOver As Single
        Dim lRet As Short
        Dim lCmd As String

        lCmd = ""

        '実行停止スイッチを初期化(ENDキーで停止)
        TestStopFlg = 0

        ' Setting the testing flag lets the stop button set TestStopFlg for this loop.
        lVal.NowTesttingFlg = 1

        'ダミー荷重セット
        lOver = Math.Abs(-5.0)       'KN,KGF,LB

        'ステータスを初期させる為４回ステータス送信をさせる
        LANLALIN1CursolDownKey(lVal.TimeOut)

        ' A cursor-down key is sent before the loop, so the state starts at 2.
        lRet = 2

        Do
            Application.DoEvents()
            ' The reply is split into the left seven characters, used as the reading, and the
            ' right seven, shown only. A nonempty return keeps the previous reading, which starts
            ' at 0.
            lCmdRet = CmdInput(14, lCmd, lVal.TimeOut, "0")                'ステータスコマンド 取込み
            If lCmdRet = "" Then
                'サインビット、ポインターステータス分解
                lLeftData = Trim(Microsoft.VisualBasic.Left(lCmd, 7))
                lAbsData = Math.Abs(CSng(lLeftData))

                lRightData = Trim(Microsoft.VisualBasic.Right(lCmd, 7))

                frmAmpCondition.SetDataDisp2(lLeftData, lRightData)

            End If

            ' Equality is an exact Single comparison; an exact hit stops any movement and sets the
            ' state to 0.
            If lAbsData = lOver Then
                If lRet = 0 Then        '現在停止
                ElseIf lRet = 1 Then    '上昇中
                    LANLALIN1TestStopKey(lVal.TimeOut)
                ElseIf lRet = 2 Then    '下降中
                    LANLALIN1TestStopKey(lVal.TimeOut)
                End If

                lRet = 0
            End If

            ' Above the target a stopped machine gets cursor-up (state 1), and one moving down is
            ' stopped. Example: readings 3, 6, 6, 5 give no command, stop, cursor-up, stop.
            If lAbsData > lOver Then
                If lRet = 0 Then    'ＯＴの場合、下降開始
                    LANLALIN1CursolUpKey(lVal.TimeOut)
                    lRet = 1
                    GoTo Rtn_LCont
                ElseIf lRet = 1 Then
                    GoTo Rtn_LCont
                ElseIf lRet = 2 Then
                    LANLALIN1TestStopKey(lVal.TimeOut)
                    lRet = 0
                End If
            End If
Rtn_LCont:

            ' Below the target a stopped machine gets cursor-down (state 2), and one moving up is
            ' stopped.
            If lAbsData < lOver Then
                If lRet = 0 Then    'ＯＴの場合、下降開始
                    LANLALIN1CursolDownKey(lVal.TimeOut)
                    lRet = 2
                ElseIf lRet = 1 Then
                    LANLALIN1TestStopKey(lVal.TimeOut)
                    lRet = 0
                ElseIf lRet = 2 Then
                    GoTo Rtn_LCont2
                End If
            End If
Rtn_LCont2:

            ' The stop button is the only exit; a final stop key is then sent and both flags are
            ' cleared.
            If TestStopFlg <> 0 Then Exit Do
        Loop

        LANLALIN1TestStopKey(lVal.TimeOut)
        lVal.NowTesttingFlg = 0

        TestStopFlg = 0

    End Sub
#End Region

#Region "マウス関連の処理"

    ''' <summary>
    ''' Maps axis indexes to the lData slots used by the sampling loops: X 0 gives Displ (0), X 1
    ''' gives Times (2), Y 0 gives Force (1), Y 1 gives Displ (0). Other indexes leave the ByRef
    ''' values unchanged.
    ''' </summary>
    Public Sub SetXYDataNo(ByRef XNo As Short, ByRef YNo As Short)

        Select Case (lVal.GraphS.XAIndex)
            ' 時間
            Case 0
                XNo = 0
            Case 1
                XNo = 2
        End Select

        Select Case (lVal.GraphS.YAIndex)
            ' 荷重
            Case 0
                YNo = 1
            Case 1
                YNo = 0
        End Select
    End Sub


    Private Sub picCursorWindow_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picCursorWindow.MouseDown
        ' Integer division turns MouseButtons.Left (&H100000) into 1 and Right (&H200000) into 2,
        ' matching the VB6 button constants compared below.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)


        ' A right click is taken without any action; only a left press starts a cursor drag.
        If Button = VB6.MouseButtonConstants.RightButton Then					'右クリックのとき
        ElseIf Button = VB6.MouseButtonConstants.LeftButton Then
            'カーソルセット
            lCurMovFlg = 1
            lCurXSav = X
        End If
    End Sub

    ''' <summary>
    ''' Each mouse move during a drag steps the cursor index by exactly one, whatever the distance
    ''' moved, then moves the cursor through CursorMoveCheck.
    ''' </summary>
    Private Sub picCursorWindow_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picCursorWindow.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        Dim lDiff As Single
        Static lTCurMin As Single

        If lCurMovFlg = 0 Then Exit Sub

        ' The offset is measured from the press point in twips, and the static lTCurMin holds the
        ' previous offset, even across drags.
        lDiff = X - lCurXSav

        If lTCurMin = lDiff Then Exit Sub

        ' Offsets of 15, 30 and 15 twips step the index +1, +1 and -1; an offset equal to the
        ' previous one causes no step.
        If lDiff >= lTCurMin Then
            gGraphDataNO = gGraphDataNO + 1
        Else
            gGraphDataNO = gGraphDataNO - 1
        End If
        lTCurMin = lDiff

        Application.DoEvents()
        CursorMoveCheck(2, gGraphDataNO)
    End Sub

    Private Sub picCursorWindow_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picCursorWindow.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        ' Releasing any button ends the drag; later moves are ignored until the next left press.
        lCurMovFlg = 0
    End Sub

#End Region

#Region " Scale Value Jobs "
    'グラフに使用する最大荷重、最小荷重を探しスケールをセットする処理
    '引数（LngCount&      - データ数)
    '引数（sngLimitDispl! - データが０の場合の変位の最大値）
    '戻値（sngMaxDispl!   - 最大変位）
    '戻値（sngMinDispl!   - 最小変位）
    Public Sub ScanMaxMinDispl(ByVal lngCount As Integer, ByVal sngLimitDispl As Single, ByRef sngMaxDispl As Single, ByRef sngMinDispl As Single)
        ' Finds the displacement range of the first lngCount samples. With no data the range is 0
        ' to sngLimitDispl. Otherwise the scan starts from -limit and +limit, so the minimum never
        ' ends above the limit and the maximum never below its negative.
        Dim i As Integer        'カウンター
        Dim sngDispl As Single  '変位（変位）
        '**************************************************************************
        'データの数をチェック
        '**************************************************************************
        If lngCount = 0 Then
            '`0`の場合、羽布不声を返す
            sngMaxDispl = sngLimitDispl
            sngMinDispl = 0
        Else
            '`0`以外の場合、'グラフ・データから最大変位、最小変位を検索する。
            sngMaxDispl = (-1) * sngLimitDispl
            ' Example with limit 400: displacements 10 to 50 give a maximum of 50 and a minimum of
            ' 10 before rounding.
            sngMinDispl = sngLimitDispl
            '*******************************************************************************
            'グラフのデータが格納されているテーブルからデータを検出する
            '*******************************************************************************
            For i = 0 To lngCount - 1
                '-------------------------------------------------------------
                '変位（ストローク）チェック
                '-------------------------------------------------------------
                sngDispl = gGraph(i).Displ
                If sngDispl > sngMaxDispl Then sngMaxDispl = sngDispl  '最大値
                If sngDispl < sngMinDispl Then sngMinDispl = sngDispl  '最小値
            Next
        End If

        ' Both ends go through ValRoundUp, whose rounding step depends on each value's magnitude.
        ValRoundUp(sngMaxDispl)         '最大変位の丸め込み
        ValRoundUp(sngMinDispl)         '最小変位の丸め込み

    End Sub

    '時間　最大値>0 最小値=0                1
    '      最大値=0 最小値<0               1
    '      最大値=0 最小値=0               はありえない？
    '      最大値<0 最小値=0               はありえない？

    'グラフに使用する最大時間、最小時間を探しスケールをセットする処理
    '引数（LngCount% - データ数)
    '引数（sngLimitTimes! - データが０の場合の時間の最大値）
    '戻値（sngMaxTimes! - 最大時間）
    '戻値（sngMinTimes! - 最小時間）
    Public Sub ScanMaxMinTimes(ByVal lngCount As Integer, ByVal sngLimitTimes As Single, ByRef sngMaxTimes As Single, ByRef sngMinTimes As Single)
        ' Finds the time range of the first lngCount samples; with no data the range is 0 to
        ' sngLimitTimes.
        Dim i As Integer        'カウンター
        Dim sngTimes As Single  '変位（時間）

        If lngCount = 0 Then
            '`0`の場合、羽布不声を返す
            sngMaxTimes = sngLimitTimes
            sngMinTimes = 0
        Else
            '`0`以外の場合、'グラフ・データから最大時間、最小時間を検索する。
            sngMaxTimes = 0
            ' The maximum starts at 0 and the minimum at the limit, so times from 70 to 90 with
            ' limit 60 give a minimum of 60.
            sngMinTimes = sngLimitTimes
            '*******************************************************************************
            'グラフのデータが格納されているテーブルからデータを検出する
            '*******************************************************************************
            For i = 0 To lngCount - 1
                '-------------------------------------------------------------
                '変位（ストローク）チェック
                '-------------------------------------------------------------
                sngTimes = gGraph(i).Times
                If sngTimes > sngMaxTimes Then sngMaxTimes = sngTimes  '最大値
                If sngTimes < sngMinTimes Then sngMinTimes = sngTimes  '最小値
            Next
        End If

        ValRoundUp(sngMaxTimes)         '最大変位の丸め込み
        ValRoundUp(sngMinTimes)         '最小変位の丸め込み

    End Sub


    '      最大値>0 最小値<0               OK
    '        Sub が入れ替わってる?
    '        new   Sub  max>0 min<0
    '        よって総対値が正の方が大きい場合交換する。

    '「最大値>0 最小値=0」→「8」
    '        Sub が入れ替わってる?
    '        Sub を 0　から Max にする。

    '      最大値<0 最小値=0                はありえない。

    'グラフに使用する最大荷重、最小荷重を探しスケールをセットする処理
    '引数（LngCount%      - データ数)
    '引数（sngLimitForce! - データが０の場合の荷重の最大値）
    '戻り値（sngMaxForce! - 最大荷重）
    '戻り値（sngMinForce! - 最小荷重）
    Public Sub ScanMaxMinForce(ByVal lngCount As Integer, ByVal sngLimitForce As Single, ByRef sngMaxForce As Single, ByRef sngMinForce As Single)
        ' Finds the force range of the first lngCount samples, starting from -limit and +limit as
        ' for displacement; with no data the range is 0 to sngLimitForce.
        Dim i As Integer        'カウンター
        Dim sngForce As Single  '今回のデータ（荷重）チェック用

        If lngCount = 0 Then
            '`0`の場合、羽布不声を返す
            sngMaxForce = sngLimitForce
            sngMinForce = 0
        Else
            '`0`以外の場合、'グラフ・データから最大荷重、最小荷重を検索する。
            sngMaxForce = (-1) * sngLimitForce                                 '最大荷重
            ' Example with limit 10: forces -3 to 7 give a maximum of 7 and a minimum of -3 before
            ' rounding.
            sngMinForce = sngLimitForce
            '*******************************************************************************
            'グラフのデータが格納されているテーブルからデータを検出する
            '*******************************************************************************
            For i = 0 To lngCount - 1
                '-------------------------------------------------------------
                '荷重チェック
                '-------------------------------------------------------------
                sngForce = gGraph(i).Force                              '荷重を取得
                If sngForce > sngMaxForce Then sngMaxForce = sngForce '最大値
                If sngForce < sngMinForce Then sngMinForce = sngForce '最小値
            Next
        End If

        ValRoundUp(sngMaxForce)         '最大荷重の丸め込み
        ValRoundUp(sngMinForce)         '最小荷重の丸め込み

    End Sub

    ''' <summary>
    ''' Chooses the digit argument for ToRoundUp from the value's magnitude: 1 below 1, 0 below 50,
    ''' -1 below 100, -2 below 1000 and -3 otherwise.
    ''' </summary>
    Private Sub ValRoundUp(ByRef sngValue As Single)   '項目値の四捨五入

        Dim lAbs As Single

        lAbs = System.Math.Abs(sngValue)

        ' For example, 73.2 falls in the under-100 band and goes to ToRoundUp with -1; 0.04 and
        ' 0.4 both use 1.
        If lAbs < 0.1 Then
            sngValue = ToRoundUp(sngValue, 1)

        ElseIf lAbs < 1 Then
            sngValue = ToRoundUp(sngValue, 1)

        ElseIf lAbs < 5 Then
            sngValue = ToRoundUp(sngValue, 0)

        ElseIf lAbs < 10 Then
            sngValue = ToRoundUp(sngValue, 0)

        ElseIf lAbs < 50 Then
            sngValue = ToRoundUp(sngValue, 0)

        ElseIf lAbs < 100 Then
            sngValue = ToRoundUp(sngValue, -1)

        ElseIf lAbs < 1000 Then
            sngValue = ToRoundUp(sngValue, -2)

        Else
            sngValue = ToRoundUp(sngValue, -3)
        End If

    End Sub
#End Region

#Region " Pop Up Menu Click Event Job "
    ''' <summary>
    ''' The context-menu items forward to the main window's menu items through PerformClick, so both
    ''' paths run the same handlers.
    ''' </summary>
    Private Sub PopDisplayGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopDisplayGraph.Click
        frmAppMain.MnuDisplayGraph.PerformClick()
    End Sub

    Private Sub PopPrintOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopPrintOut.Click
        frmAppMain.Mnuprintout.PerformClick()

    End Sub

    Private Sub PopGraphCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopGraphCopy.Click
        frmAppMain.MnuGraphCopy.PerformClick()

    End Sub
    Private Sub PopSetCursorData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopSetCursorData.Click
        frmAppMain.MnuSetCursorData.PerformClick()
    End Sub

#End Region

#Region "Printer Margine Value "


    'グラフプリント用ジョブ
    Public Sub DispGraphPrint()
        '用紙を横向きにする
        Me.pd.DefaultPageSettings.Landscape = True
        ' Print layout values replace the screen ones for the print only. PrintPage draws in
        ' millimetres, and pd.Print raises it before returning, so tg can be restored afterwards.
        ' The landscape setting remains on pd for later prints.
        tgBK = tg
        tg.intXOrigin = 30                                                      ' グラフ描画基点
        tg.intYOrigin = -180                                                      ' グラフ描画基点
        tg.intScaleWidth = 240
        tg.intScaleHeight = 150

        'データのプリントアウト
        Me.pd.Print()
        tg = tgBK

    End Sub

    'Printイベント（データの描画）
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' Prints a single page: HasMorePages is never set, so the document ends after this call.
        Dim g As Graphics

        '座標の変更(Unitsをミリメータにする)
        g = e.Graphics          'プリントオブジェクト格納
        ' Millimetre page units make the print origin and scale values from DispGraphPrint act as
        ' millimetres on the page.
        g.PageUnit = GraphicsUnit.Millimeter

        'グラフデータを書く・タイトル書く
        TitlePrint(g, "Test Graph", 1, 1, True)

        SetGraphVal(g, 1, gGDatCount, lVal.GraphS.ReDrawGraphFlg)

    End Sub
#End Region

End Class
