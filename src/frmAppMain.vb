' Runs the application's main MDI window and its job loop. mainjob parents and preloads the child
' forms, loads or creates the default project, fills the command table, resets the test and goes
' online, then loops on Application.DoEvents and calls the job of the selected tab until that job
' returns 1. Menu clicks and a user close never do work directly: they only store a job code
' through JobFlgSet in lJobFlg, and MainMenuJob later dispatches on that code. Settings and
' results live in the shared lVal and GFlg records and the g* counters, so the order of the setup
' calls matters.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmAppMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Job codes that the menu handlers store in lJobFlg through JobFlgSet and that MainMenuJob
	''' dispatches on. Each handler below maps one menu item to one code.
	''' </summary>
	Const DefNewTest As Short = 9
	Const DefLoadTestData As Short = 10
	Const DefSaveTestData As Short = 11
    Const DefOpenConditionFile As Short = 12
    Const DefSaveConditionFile As Short = 13
	Const DefLoadData As Short = 14
	Const DefSaveWaveData As Short = 15
    Const DefLoadBaseGraph As Short = 16
    Const DefDataPrint As Short = 17
    Const DefCSVSaveTestData As Short = 18
    Const DefExit As Short = 19
    Const DefLoadCSVDat As Short = 23
    Const DefSaveCsvData As Short = 24
    Const DefCalibration As Short = 25
    ''' <summary>
    ''' DefNone, DefDone and DefJobEnd double as results and flags. DefInitialPos, DefDataView and
    ''' DefReDisp are arguments to other calls. DefNone and DefInitialPos share the value 0, and
    ''' DefDataView and DefReDisp share 1, but they are not interchangeable in meaning.
    ''' </summary>
    Const DefNone As Short = 0
    Const DefDone As Short = DefSubExit
    Const DefJobEnd As Short = 255
    Const DefInitialPos As Short = 0
    Const DefDataView As Short = 1
    Const DefReDisp As Short = 1
    Const DefGraphCopyMsg As Short = 10

	Const DefDispSystem As Short = 20
	Const DefDispMaintenance As Short = 21
	Const DefDispCalibration As Short = 22
	''' <summary>
	''' Graph helper that InitTest uses to get Graphics objects for frmTestMain's cursor and graph
	''' picture boxes.
	''' </summary>
	Dim cg As New clsGraph
	Const DefOnline As Short = 30
	Const DefOffline As Short = 31
	
	Const DefFullGraph As Short = 35
	Const DefMidGraph As Short = 36
	Const DefCursorDisp As Short = 37
	
	Const DefCommandCheck As Short = 40
	Const DefPrintTest As Short = 41
	
	Const DefDispHelp As Short = 50
	Const DefDispStandInfo As Short = 51
	Const DefDispAbout As Short = 52
	
	Const DefDisplayGraph As Short = 54
	Const DefGraphPrintout As Short = 55
	Const DefGraphCopy As Short = 56
	Const DefSetCursorData As Short = 57
	Const DefOverDeleteLine As Short = 58
	Const DefOverAllDelte As Short = 59
	Const DefOverDrawColor As Short = 300
	
	Dim lHeigthR(3) As Single
	
	''' <summary>
	''' Fills the command table lVal.LANLALIN. All 120 slots are first cleared with CommandNo -1, and
	''' then command numbers are assigned in ascending runs. 32-43, 51-77, 78-89, 99, 101-105 and
	''' 106-114 give 12+27+12+1+5+9 = 66 entries. Slots 66 to 119 keep CommandNo -1. Numbers 44-50,
	''' 90-98 and 100 are never registered.
	''' </summary>
	Private Sub LANLALINFormInitial()
        Dim i As Short
		Dim j As Short
		
        ' Clearing every slot first means a slot at or beyond gCmdRegistNo always reads CommandNo
        ' -1 rather than a value left over from an earlier call.
        For i = 0 To 119
            lVal.LANLALIN(i).CommandNo = -1
            lVal.LANLALIN(i).Status = 0
            lVal.LANLALIN(i).StrData = 0
        Next i
		
        ' i is the next free slot and carries across every run below, so each run appends directly
        ' after the previous one.
        i = 0
        j = 32
		
        Do Until j > 43
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
        j = 51
		
        Do Until j > 77
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
		
        j = 78
		
        Do Until j > 89
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
		
        j = 99
		
        ' Starting at 99 with the test "j > 99", this loop runs exactly once and registers only
        ' 99.
        Do Until j > 99
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
        j = 101
		
        Do Until j > 105
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
        j = 106
		
        Do Until j > 114
            lVal.LANLALIN(i).CommandNo = j
            i = i + 1
            j = j + 1
        Loop 
		' gCmdRegistNo receives the final slot count, 66, so slots 0 to gCmdRegistNo-1 are the
		' registered commands.
		gCmdRegistNo = i
		
	End Sub
	
    ''' <summary>
    ''' Index 0 of DisplItem, ForceItem and TimeItem holds the settings in use. Offline
    ''' (CommPortInit = 0), index 0 copies index 1 and uses a fixed output rate of 0.005, full scale
    ''' 2000 and multiplier 1. Online, the display and force settings come from LANLALIN1Base, while time
    ''' always copies index 1.
    ''' </summary>
    Sub LocalValueSet2()
        ' Any CommPortInit of 1 or more takes the online branch.
        If GFlg.CommPortInit = 0 Then
            lVal.OutPutRate = 0.005!
            lVal.DisplItem(0).cUnit = lVal.DisplItem(1).cUnit
            lVal.ForceItem(0).cUnit = lVal.ForceItem(1).cUnit
            lVal.TimeItem(0).cUnit = lVal.TimeItem(1).cUnit
            lVal.DisplItem(0).cFormat = lVal.DisplItem(1).cFormat
            lVal.ForceItem(0).cFormat = lVal.ForceItem(1).cFormat
            lVal.TimeItem(0).cFormat = lVal.TimeItem(1).cFormat
            lVal.DisplItem(0).cDecimalPont = lVal.DisplItem(1).cDecimalPont
            lVal.ForceItem(0).cDecimalPont = lVal.ForceItem(1).cDecimalPont
            lVal.TimeItem(0).cDecimalPont = lVal.TimeItem(1).cDecimalPont
            ' lVal.UnitFullScal is written only here, so online it keeps whatever value it already
            ' had.
            lVal.UnitFullScal = 2000.0!
            lVal.UnitMultiplier = 1
        Else
            lVal.OutPutRate = LANLALIN1Base.StandVal.OutPutRate
            lVal.DisplItem(0).cUnit = LANLALIN1Base.Unit(0)
            lVal.ForceItem(0).cUnit = LANLALIN1Base.Unit(1)
            lVal.TimeItem(0).cUnit = lVal.TimeItem(1).cUnit

            lVal.DisplItem(0).cFormat = LANLALIN1Base.DisplFormat
            lVal.ForceItem(0).cFormat = LANLALIN1Base.ForceFormat

            lVal.TimeItem(0).cFormat = lVal.TimeItem(1).cFormat
            lVal.DisplItem(0).cDecimalPont = LANLALIN1Base.DecimalPont(0)
            lVal.ForceItem(0).cDecimalPont = LANLALIN1Base.DecimalPont(1)
            lVal.TimeItem(0).cDecimalPont = lVal.TimeItem(1).cDecimalPont
            ' SetUnitMultiplier reads the force unit, format and decimal point that were copied
            ' just above, so those copies must come before this call.
            lVal.UnitMultiplier = SetUnitMultiplier(lVal.ForceUnitFlg, lVal.ForceItem(0).cUnit, lVal.ForceItem(0).cFormat, lVal.ForceItem(0).cDecimalPont)
        End If

    End Sub

    ''' <summary>
    ''' Copies the four test header strings from lVal into the status fields. mainjob calls this on
    ''' every pass of its loop, so a change to lVal shows on the next pass.
    ''' </summary>
    Sub SetStatusBar()

        dspTestDate.Text = lVal.TestDate
        dspTester.Text = lVal.Tester
        dspTestItem.Text = lVal.TestItem
        dspMemo.Text = lVal.Memo

    End Sub
    ''' <summary>
    ''' lSFlg 0 loads the default project at startup, and 1 saves it at exit. lFileName starts as
    ''' the application folder and is passed to MakeFilename with the base name before it is used as
    ''' the settings path.
    ''' </summary>
    Private Sub DefultPrjJob(ByVal lSFlg As Short)
        Dim lFileName As String
        Dim lDStr As String

        lFileName = My.Application.Info.DirectoryPath & "\"
        MakeFilename(lFileName, 2, 0, "Defult_Prj")

        If lSFlg = 0 Then
            ' Dir returns an empty string when no file matches, which selects the branch that
            ' builds defaults.
            lDStr = Dir(lFileName, FileAttribute.Normal)
            If lDStr <> "" Then
                frmCondSetting.LoadSetting(99, lFileName)
            Else
                lVal.TestDate = ""
                lVal.Tester = ""
                lVal.TestItem = ""
                lVal.Memo = ""

                lVal.TestType = 0
                lVal.StandControl = 1
                lVal.TestTime = 0

                lVal.ApriCount = 1
                lVal.ApriRate = 1
                lVal.MoveAvrage = 0
                lVal.MultiplierForce = 1

                ' Default graph layout: the first X axis is displacement from -400 to 400 with
                ' marks every 100 and 50, the second is time from 0 to 48. The Y axes are force
                ' from 0 to 500 and displacement from -400 to 400. Each unit text is padded to
                ' five characters.
                lVal.GraphS.XAIndex = 0
                lVal.GraphS.XAGraph(0).ScaleMin(1) = -400
                lVal.GraphS.XAGraph(0).ScaleMax(1) = 400
                lVal.GraphS.XAGraph(0).GradMain = 100
                lVal.GraphS.XAGraph(0).GradSub = 50
                lVal.GraphS.XAGraph(0).SelectFlg = 0
                lVal.GraphS.XAGraph(0).DispUnit = "mm   "

                lVal.GraphS.XAGraph(1).ScaleMin(1) = 0
                lVal.GraphS.XAGraph(1).ScaleMax(1) = 48
                lVal.GraphS.XAGraph(1).GradMain = 5.0!
                lVal.GraphS.XAGraph(1).GradSub = 2.5!
                lVal.GraphS.XAGraph(1).SelectFlg = 0
                lVal.GraphS.XAGraph(1).DispUnit = "S    "
                lVal.GraphS.XMarkRevFlg = 0

                lVal.GraphS.YAIndex = 0
                lVal.GraphS.YAGraph(0).ScaleMin(1) = 0
                lVal.GraphS.YAGraph(0).ScaleMax(1) = 500
                lVal.GraphS.YAGraph(0).GradMain = 100
                lVal.GraphS.YAGraph(0).GradSub = 50
                lVal.GraphS.YAGraph(0).SelectFlg = 0
                lVal.GraphS.YAGraph(0).DispUnit = "N    "

                lVal.GraphS.YAGraph(1).ScaleMin(1) = -400
                lVal.GraphS.YAGraph(1).ScaleMax(1) = 400
                lVal.GraphS.YAGraph(1).GradMain = 100
                lVal.GraphS.YAGraph(1).GradSub = 50
                lVal.GraphS.YAGraph(1).SelectFlg = 0
                lVal.GraphS.YAGraph(1).DispUnit = "mm   "
                lVal.GraphS.YMarkRevFlg = 0

                lVal.GraphS.OverDrawFlg = 0

                lVal.GraphS.LineAttr(0).Width = 1
                lVal.GraphS.LineAttr(0).Color = 16711680
                ' InitTest clears the graph with ColorTranslator.FromWin32 of this BackColor,
                ' where 16777215 (&HFFFFFF) is white.
                lVal.GraphS.LineAttr(0).BackColor = 16777215
                lVal.GraphS.LineAttr(0).DrawFlg = 0
                lVal.GraphS.LineAttr(0).DrawChar = ""

                lVal.TestCount = 0

                lVal.SetDisp.Cursor = 1
                lVal.SetDisp.SpecNo = 1
                lVal.MultForceIndex = 0
                lVal.GraphS.ReDrawGraphFlg = 1
                lVal.DiplResolution = 0
                ' lSFlg is ByVal, so this changes only the local copy. It makes the block below
                ' save the defaults at once, so the file exists and is loaded on the next start.
                lSFlg = 1
            End If
        End If
        If lSFlg = 1 Then
            frmCondSetting.SaveSetting(99, lFileName)
        End If
    End Sub
    ''' <summary>
    ''' Online, this sends the status command, reads the conditions from the amplifier and applies
    ''' the panel lock from lVal.flgPanelRock. Offline, it only hides the progress bar. Either way
    ''' the amplifier form is shown.
    ''' </summary>
    Private Sub OnLineJob()
        ' Online means CommPortInit of 1 or more, the same test SetFrmDisp uses for the menu
        ' checks.
        If GFlg.CommPortInit >= 1 Then
            SendReturnStatusCmd("0", lVal.TimeOut)
            frmCondSetting.RecvLANLALINCondition()
            LANLALIN1SetPanelRock(lVal.TimeOut, lVal.flgPanelRock)

            frmAmpCondition.DispStatus(255, 255)
        Else
            frmProgressBar.Hide()
        End If
        frmAmpCondition.Show()

        ' The tab selections below run in the order 3, 4, then 1, so tab 1 is the one left
        ' selected.
        frmDispChange.Show()
        frmDispChange.Update()
        frmDispChange.TabStrip1.Tabs(3).Selected = True


        frmTestMain.Show()
        frmCondSetting.Show()
        frmGraphSetting.Show()
        frmTotalData.Show()


        frmDispChange.TabStrip1.Tabs(4).Selected = True

        frmDispChange.TabStrip1.Tabs(1).Selected = True
    End Sub
    ''' <summary>
    ''' Runs the whole application lifetime: setup, the polling loop, then shutdown. It ends by
    ''' closing this form.
    ''' </summary>
    Sub mainjob()
        Dim lDoneFlg As Short


        Me.Text = ValProguramName

        ' Outside debug mode only the condition file load and save items are forced visible.
        ' MnuSaveWaveGraph is not set in that branch, so it keeps its designer setting.
        If GFlg.Debug = 1 Then
            MnuDebug.Visible = True
            MnuGraphMenu.Visible = True
            MnuLoadCondFile.Visible = True
            MnuSaveCondFile.Visible = True
            MnuLoadWaveGraph.Visible = True
            MnuSaveWaveGraph.Visible = True
            MnuOverDraw.Visible = True
            MnuTotalData.Visible = True
            MnuMaintenance.Visible = True

        Else
            MnuDebug.Visible = False
            MnuGraphMenu.Visible = False
            MnuLoadCondFile.Visible = True
            MnuSaveCondFile.Visible = True
            MnuLoadWaveGraph.Visible = False

            MnuOverDraw.Visible = False
            MnuTotalData.Visible = False
            MnuMaintenance.Visible = False

        End If
        ' The text comparison ignores case. When the stand ROM version contains "V800", the
        ' calibration menu and both separators around it are hidden.
        If InStr(1, LANLALIN1Base.RomVersion, "V800", CompareMethod.Text) <> 0 Then
            MnuCalibration.Visible = False
            MnuSeprator5.Visible = False
            MnuSeprator6.Visible = False
        End If
        ' Every child form is parented to this MDI window before it is first shown.
        frmAmpCondition.MdiParent = Me
        frmDispChange.MdiParent = Me
        frmTestMain.MdiParent = Me
        frmCondSetting.MdiParent = Me
        frmGraphSetting.MdiParent = Me
        frmTotalData.MdiParent = Me

        ' Showing and then hiding each child creates it and runs its Load once, so the calls below
        ' can use it while it stays hidden until OnLineJob shows it.
        frmAmpCondition.Show()
        frmAmpCondition.Hide()
        frmDispChange.Show()
        frmDispChange.Hide()
        frmTestMain.Show()
        frmTestMain.Hide()
        frmCondSetting.Show()
        frmCondSetting.Hide()
        frmGraphSetting.Show()
        frmGraphSetting.Hide()
        frmTotalData.Show()
        frmTotalData.Hide()

        ' The default project fills lVal first. LocalValueSet2 and the DispAll calls below
        ' therefore work from the loaded conditions or from the defaults just saved.
        DefultPrjJob(0)

        Call LocalValueSet2()

        If lVal.flgLogFileInitial = 1 Then
            Call LogFileClear()
        End If
        LANLALINFormInitial()
        InitTest()
        OnLineJob()

        frmCondSetting.DispAll()

        frmGraphSetting.DispAll()

        ' Tab 1 runs frmTestMain.TestTabJob, so the loop starts on the test tab.
        lTabSelect = 1

        Do
            ' 待ち状態に入ります
            Application.DoEvents()
            '   起動時動作
            If bolStarting = False Then
                bolStarting = True
            End If

            ' Each pass starts with no pending menu job, so lJobFlg holds only requests recorded
            ' after this point.
            lJobFlg = DefNone

            If lVal.flgScreenFront <> 0 Then
                ScreenFrontSet(Me, 1)
            End If


            Call SetFrmDisp(GFlg.CommPortInit)

            Call SetStatusBar()

            frmAmpCondition.ClrKeyBufJob()

            ' lDoneFlg keeps its last value when lTabSelect is outside 1 to 4. The loop ends only
            ' when a tab job returns 1.
            Select Case lTabSelect
                Case 1
                    lDoneFlg = frmTestMain.TestTabJob()
                Case 2
                    lDoneFlg = frmCondSetting.TestConditionTabJob()
                Case 3
                    lDoneFlg = frmGraphSetting.GraphSettingTabJob()
                Case 4
                    lDoneFlg = frmTotalData.TotalTabJob()
            End Select


        Loop Until lDoneFlg = 1

        ' On exit, any unsaved temporary CSV data is offered for saving and then removed before
        ' the default project is saved.
        Call TempFolderCheck()

        Call DefultPrjJob(1)

        ' Online, the panel lock is released with 0 before the child forms are disposed.
        If GFlg.CommPortInit >= 1 Then
            LANLALIN1SetPanelRock(lVal.TimeOut, 0)
        End If
        frmAmpCondition.Dispose()
        frmDispChange.Dispose()
        frmTestMain.Dispose()
        frmCondSetting.Dispose()
        frmGraphSetting.Dispose()
        frmTotalData.Dispose()
        frmProgressBar.Dispose()

        Me.Close()
    End Sub
	''' <summary>
	''' lstat False disables the child forms, and True enables them. The menus and frmDispChange are
	''' switched only when GFlg.Debug is 0, so in debug mode they stay enabled.
	''' </summary>
	Sub SetObjectState(ByVal lstat As Boolean)
		frmAmpCondition.SetObjectState(lstat)
        frmTestMain.SetObjectState(lstat)
		If lstat = False Then
            If GFlg.Debug = 0 Then

                frmDispChange.Enabled = False

                MnuFile.Enabled = False
                MnuSetting.Enabled = False
                MnuOperation.Enabled = False
                MnuAbout.Enabled = False
            End If
        Else
            If GFlg.Debug = 0 Then
                frmDispChange.Enabled = True

                MnuFile.Enabled = True
                MnuSetting.Enabled = True
                MnuOperation.Enabled = True
                MnuAbout.Enabled = True
            End If
        End If
    End Sub
	''' <summary>
	''' Offline (0) checks and disables the Offline item and enables Online, and online (1 or more)
	''' does the reverse, so only the other mode can be chosen. A negative value changes no menu
	''' item.
	''' </summary>
	Sub SetFrmDisp(ByVal lstat As Short)

		frmAmpCondition.SetFrmRealtimeDisp(lstat)
        If lstat = 0 Then
            MnuOffLine.Checked = True
            MnuOffLine.Enabled = False
            MnuOnline.Checked = False
            MnuOnline.Enabled = True
        ElseIf lstat >= 1 Then
            MnuOffLine.Checked = False
            MnuOffLine.Enabled = True
            MnuOnline.Checked = True
            MnuOnline.Enabled = False
        End If
    End Sub
	''' <summary>
	''' Resets the test counters and graph indexes to zero. InitTest relies on gGDatCount being 0
	''' for the steps that follow.
	''' </summary>
	Sub InitTest2()
		lVal.TestCount = 0
		gNowTestCount = 0
		gGDatCount = 0
		gGraphDataNO = 0
		gCursorSetNo = 0
    End Sub
    Sub InitTest()
        Dim lGraph As System.Drawing.Graphics

        ' Runs before the counters are reset so that unsaved data still in the temp folder can be
        ' offered for saving first.
        Call TempFolderCheck()

        Call InitTest2()

        ' With gGDatCount now 0, gGraph keeps a single element at index 0.
        ReDim Preserve gGraph(gGDatCount)

        gFileFlg = 0


        gOverDrawNo = 0
        frmTestMain.picCursorWindow.Image = Nothing
        ' The cursor layer is cleared to transparent and the graph layer to the line background
        ' colour. SetGraphVal then redraws the graph over the range 0 to gGDatCount, which is
        ' empty here.
        With cg.fAutoGraphicsCursor(frmTestMain.picCursorWindow)
            .Clear(System.Drawing.Color.Transparent)
            .Dispose()
        End With

        frmTestMain.picGraphWindow.Image = Nothing
        lGraph = cg.fAutoGraphicsGraph(frmTestMain.picGraphWindow)
        lGraph.Clear(System.Drawing.ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
        Call frmTestMain.SetGraphVal(lGraph, 0, gGDatCount, 1)
        lGraph.Dispose()


        frmTotalData.InitGrid()
        ' Replaces the caption that mainjob set to ValProguramName, because mainjob calls this
        ' method afterwards.
        Me.Text = My.Application.Info.Title

        lVal.TotalData.StandR.PPeakForce = 0.0!
        lVal.TotalData.StandR.PPeakDispl = 0.0!
        lVal.TotalData.StandR.NPeakFoece = 0.0!
        lVal.TotalData.StandR.NPeakDispl = 0.0!
        lVal.TotalData.StandR.TriggerPForce = 0.0!
        lVal.TotalData.StandR.TriggerPDispl = 0.0!
        lVal.TotalData.StandR.ReturnPForce = 0.0!
        lVal.TotalData.StandR.ReturnPDispl = 0.0!

        lVal.TotalData.StandR.TestCountNow = 0
        lVal.TotalData.StandR.TestCountSet = 0
        ' Both count boxes show 99999 until new data arrives.
        frmTestMain.TxtDataNowCount.Text = CStr(99999)
        frmTestMain.TxtDataCount.Text = CStr(99999)

        lVal.TestDate = ""
        lVal.TestItem = ""
        lVal.Tester = ""
        lVal.Memo = ""

        gLoadFileName = ""
        gLoadFilePath = My.Application.Info.DirectoryPath

        ' The temp folder sits under the application folder and is created if it is missing.
        ' TempFolderCheck looks for CSV files there.
        gTempFilePath = My.Application.Info.DirectoryPath & "\Temp"
        If Dir(gTempFilePath, FileAttribute.Directory) = "" Then
            MkDir(gTempFilePath)
        End If

    End Sub

    ''' <summary>
    ''' gFileFlg 0 means the temp data has not been saved. If any CSV exists, the user is asked
    ''' about saving only in that state. The files are deleted whatever the answer, and gFileFlg is
    ''' set to 1.
    ''' </summary>
    Sub TempFolderCheck()
        Dim DirStr As String
        Dim lsel As Short


        DirStr = gTempFilePath & "\*.csv"

        If Dir(DirStr, FileAttribute.Normal) <> "" Then
            If gFileFlg = 0 Then
                lsel = SetDefMessage(DefNoSaveData, "")
                If lsel = MsgBoxResult.Yes Then
                    Call frmTestMain.SaveTestDataJob()
                End If
            End If

            ' The same *.csv pattern is passed to lFso.DeleteFile.
            lFso.DeleteFile(DirStr, False)

            gFileFlg = 1
        End If
    End Sub

    ''' <summary>
    ''' Dispatches the pending lJobFlg. Most branches reset the flag to DefNone, or to DefJobEnd
    ''' when a follow-up step is needed, and the result reports whether work was done.
    ''' </summary>
    Function MainMenuJob() As Short
        Dim lDoneFlg As Short


        Dim lSel As Short
        Dim lStr As String
        Dim NewGraph As frmDisplayGraph
        Dim lSt0 As String
        Dim lSel1 As Short
        Dim lReloadFlg As Short
        Dim Lerr_Message As Short


        lDoneFlg = DefDone
        ' ON LINE の時
        If frmAmpCondition.RealtimeDispJob() = DefJobEnd Then
            lDoneFlg = DefNone
        Else
            'メニューチェックモードで処理

            lDoneFlg = False

            Select Case lJobFlg
                Case DefNone
                Case DefLoadCSVDat
                Case DefNewTest

                    lDoneFlg = DefDone
                    Call InitTest()


                    Call frmTestMain.DispData()
                    lVal.GraphS.ReDrawGraphFlg = 1
                    frmDispChange.TabStrip1.Tabs(1).Selected = True

                    Call JobFlgSet(DefNone)

                Case DefLoadTestData
                    lDoneFlg = DefDone
                    Call frmTestMain.LoadTestDataJob()

                    ' A negative gUnitFlgDmy means the loaded data carried no force unit flag.
                    ' Otherwise, when it differs from the current flag, the user chooses whether
                    ' to adopt the loaded one.
                    If gUnitFlgDmy >= 0 Then
                        If lVal.ForceUnitFlg <> gUnitFlgDmy Then
                            lStr = NomalMsg(DefMsgChangeUnit1).StrMessage & VB.vbCrLf & NomalMsg(DefMsgChangeUnit2).StrMessage
                            lSel = SetMessage(lStr, NomalMsg(DefMsgChangeUnit2).CmdAttr1 + NomalMsg(DefMsgChangeUnit2).CmdAttr2)

                            If lSel = VB.vbYes Then
                                lVal.ForceUnitFlg = gUnitFlgDmy
                            End If

                        End If
                    End If
                    Call frmGraphSetting.DispAll()
                    Call JobFlgSet(DefNone)
                    Exit Function
                Case DefSaveTestData
                    ' DataNoCheck returns DefNone only when gGDatCount is above 0. With no data it
                    ' has already shown its message, and nothing is saved.
                    If DataNoCheck() = DefNone Then
                        lDoneFlg = DefDone
                        Call frmTestMain.SaveTestDataJob()
                        Call frmGraphSetting.AllDelte()
                    End If
                    Call JobFlgSet(DefNone)
                Case DefSaveCsvData

                Case DefLoadBaseGraph
                Case DefDataPrint
                    ' These features run only when GFlg.FullVersion is 0. Any other value shows
                    ' message 3 instead.
                    If GFlg.FullVersion = DefNone Then
                        If lVal.flgScreenFront <> 0 Then
                            ScreenFrontSet(Me, DefNone)
                        End If
                        VB6.ShowForm(frmPrintSetting, 1, Me)
                    Else
                        Lerr_Message = SetDefMessage(3)
                    End If
                    Call JobFlgSet(DefNone)

                Case DefExit
                    ' While a test runs, lJobFlg is left at DefExit, so the exit request stays
                    ' pending and is checked again on each later call.
                    If lVal.NowTesttingFlg <> 0 Then
                    ElseIf SetDefMessage(9) = MsgBoxResult.Yes Then
                        lDoneFlg = DefrmAppMainExit
                    Else
                        Call JobFlgSet(DefNone)
                    End If

                ' Dialog branches first call ScreenFrontSet with DefNone and end with
                ' JobFlgSet(DefJobEnd). The next call then reaches the DefJobEnd case, which calls
                ' ScreenFrontSet with DefDone and clears the flag.
                Case DefDispSystem
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    lDoneFlg = DefDone
                    VB6.ShowForm(frmSystemSetting, 1, Me)

                    ' After the system settings dialog, the local unit values, the graph settings
                    ' display and the realtime timer interval are refreshed from lVal.
                    Call LocalValueSet2()
                    Call frmGraphSetting.DispAll()
                    frmAmpCondition.Timer1.Interval = CInt(lVal.SysTimer)

                    Call JobFlgSet(DefJobEnd)

                Case DefCalibration

                Case DefDispMaintenance
                    lDoneFlg = DefDone

                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    VB6.ShowForm(frmStandMaintenance, 1, Me)

                    Call JobFlgSet(DefJobEnd)
                Case DefDispCalibration
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    lDoneFlg = DefDone
                    VB6.ShowForm(FrmCalibration, 1, Me)

                Case DefOnline
                    lDoneFlg = DefDone

                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    ' Going online first shows the stand information dialog modally, then reloads
                    ' the local values and runs OnLineJob, which reads the conditions from the
                    ' amplifier.
                    VB6.ShowForm(FrmDispStandInfo, 1, Me)

                    Call LocalValueSet2()
                    Call OnLineJob()
                    Call JobFlgSet(DefJobEnd)
                Case DefOffline
                    lDoneFlg = DefDone
                    Call ComInitJob(0)
                    Call JobFlgSet(DefNone)

                Case DefMidGraph

                Case DefFullGraph

                Case DefCursorDisp
                    If GFlg.FullVersion = DefNone Then
                        If lVal.flgScreenFront <> 0 Then
                            ScreenFrontSet(Me, DefNone)
                        End If
                        VB6.ShowForm(frmPickupSetJob, DefNone, Me)
                    Else
                        Lerr_Message = SetDefMessage(3)
                    End If
                    Call JobFlgSet(DefNone)

                Case DefCommandCheck
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    FrmCommandCheck.ShowDialog()
                    Call JobFlgSet(DefJobEnd)

                Case DefPrintTest
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    frmPrintDebug.Show()
                    Call JobFlgSet(DefJobEnd)

                Case DefDispHelp
                    Call JobFlgSet(DefNone)

                Case DefDispStandInfo
                    lDoneFlg = DefDone
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    VB6.ShowForm(FrmDispStandInfo, 1, Me)
                    Call LocalValueSet2()

                    Call JobFlgSet(DefJobEnd)
                Case DefDispAbout

                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    bolAbout = True
                    FrmAbout.ShowDialog()
                    FrmAbout.Dispose()
                    Call JobFlgSet(DefJobEnd)
                Case DefGraphPrintout
                    frmTestMain.DispGraphPrint()
                    Call JobFlgSet(DefNone)
                Case DefGraphCopy
                    ' The clipboard is cleared and then given the current image of the graph
                    ' picture box.
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetImage(frmTestMain.picGraphWindow.Image)
                    lStr = SetDefMessage(DefGraphCopyMsg)
                    Call JobFlgSet(DefNone)
                Case DefSetCursorData
                    If GFlg.FullVersion = DefNone Then

                        ' The cursor is placed only when data exists. After the dialog,
                        ' gGraphDataNO is applied through DispSetNoJob and then passed to
                        ' SetCursorJob.
                        If DataNoCheck() = DefNone Then
                            VB6.ShowForm(frmPickupSetJob, DefNone, Me)

                            DispSetNoJob()
                            Call frmPickupSetJob.SetCursorJob(gGraphDataNO)
                        End If
                    Else
                        Lerr_Message = SetDefMessage(3)
                    End If
                    Call JobFlgSet(DefNone)

                Case DefDisplayGraph
                    If GFlg.FullVersion = DefNone Then
                        If lVal.flgScreenFront <> 0 Then
                            ScreenFrontSet(Me, DefNone)
                        End If
                        ' A new frmDisplayGraph is created for each request and disposed after its
                        ' modal dialog closes.
                        NewGraph = New frmDisplayGraph
                        NewGraph.ShowDialog()
                        NewGraph.Dispose()
                    Else
                        Lerr_Message = SetDefMessage(3)

                    End If
                    Call JobFlgSet(DefNone)
                Case DefOverDeleteLine
                    Call frmGraphSetting.DeleteLine()

                    Call JobFlgSet(DefNone)

                Case DefOverAllDelte
                    Call frmGraphSetting.AllDelte()
                    Call JobFlgSet(DefNone)
                Case DefOverDrawColor
                    Call frmGraphSetting.ChangeDrawColor()
                    Call JobFlgSet(DefNone)


                ' フォームリアルタイムでのみ処理する項目
                Case DefJobEnd
                    ' Second step of the dialog pattern: ScreenFrontSet receives DefDone after the
                    ' dialog has closed.
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefDone)
                    End If
                    Call JobFlgSet(DefNone)
                Case Else


            End Select
            ' The first Select Case has no branch for codes 12 to 15. They fall to Case Else
            ' there, keep lJobFlg unchanged and are handled in this second dispatch.
            Select Case lJobFlg
                Case DefOpenConditionFile
                    Call frmCondSetting.LoadSetting(DefInitialPos, "")
                    frmDispChange.TabStrip1.Tabs(1).Selected = True

                    Call JobFlgSet(DefNone)
                Case DefSaveConditionFile

                    Call frmCondSetting.SaveSetting(DefInitialPos, "")
                    Call JobFlgSet(DefNone)
                Case DefLoadData
                    Call frmTestMain.LoadData(DefInitialPos, "")


                    ' Marks the data view for redisplay and switches the tab selection to the data
                    ' view.
                    lVal.lReDispFlg = DefReDisp

                    frmDispChange.ChengeTabSelect(DefDataView)
                    Call JobFlgSet(DefNone)

                Case DefSaveWaveData

                    If DataNoCheck = DefNone Then
                        lDoneFlg = DefDone
                        Call frmTestMain.SaveData(DefInitialPos, "")
                    End If
                    Call JobFlgSet(DefNone)
                Case DefPrintTest, DefCommandCheck
                    If lVal.flgScreenFront <> 0 Then
                        ScreenFrontSet(Me, DefNone)
                    End If
                    VB6.ShowForm(frmPrintDebug, DefInitialPos, Me)

                    Call JobFlgSet(DefJobEnd)

            End Select
        End If

        MainMenuJob = lDoneFlg



    End Function
    ''' <summary>
    ''' Brings gGraphDataNO into the samples and shows that sample.
    ''' </summary>
    Sub DispSetNoJob()
        Call CursorMoveCheck(DefCursorSet, gGraphDataNO)
    End Sub
    ''' <summary>
    ''' Keeps the previous code in lOldJobFlg, a one-step history, before storing the new one.
    ''' </summary>
    Sub JobFlgSet(ByVal JobFlg As Short)
        lOldJobFlg = lJobFlg
        lJobFlg = JobFlg
    End Sub

    ''' <summary>
    ''' Returns DefNone when gGDatCount is above 0. With no data it shows the DefNoData message and
    ''' returns 1.
    ''' </summary>
    Function DataNoCheck() As Short
        DataNoCheck = DefNone
        If gGDatCount = 0 Then
            DataNoCheck = 1

            Call SetDefMessage(DefNoData, "")

        End If
    End Function

    Private Sub frmAppMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' Centres the form on the primary screen. The twips round trip amounts to (screen width -
        ' form width) / 2 in pixels. For example, a 1920-pixel screen and an 800-pixel form give
        ' Left = 560.
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
        Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)

    End Sub
    Private Sub frmAppMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
    ''' <summary>
    ''' Like every menu handler here, this only records a job code. The work runs when MainMenuJob
    ''' next dispatches lJobFlg.
    ''' </summary>
    Public Sub MnuCalibration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuCalibration.Click
        Call JobFlgSet(DefDispCalibration)
    End Sub
    Public Sub MnuCursorDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuCursorDisp.Click
        Call JobFlgSet(DefCursorDisp)
    End Sub
    Public Sub MnuNewTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuNewTest.Click
        Call JobFlgSet(DefNewTest)
    End Sub
    Public Sub MnuLoadTestData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuLoadTestData.Click
        Call JobFlgSet(DefLoadTestData)
    End Sub
    Public Sub MnuSaveTestData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSaveTestData.Click
        Call JobFlgSet(DefSaveTestData)
    End Sub

    Public Sub MnuLoadData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuLoadWaveGraph.Click
        Call JobFlgSet(DefLoadData)
    End Sub
    Public Sub MnuOpenConditionFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuLoadCondFile.Click
        Call JobFlgSet(DefOpenConditionFile)
    End Sub
    Public Sub MnuSaveConditionFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSaveCondFile.Click
        Call JobFlgSet(DefSaveConditionFile)
    End Sub
    Public Sub MnuSaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSaveWaveGraph.Click
        Call JobFlgSet(DefSaveWaveData)
    End Sub
    Public Sub MnuSelectPrinter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSelectPrinter.Click
        Call JobFlgSet(DefDataPrint)
    End Sub
    Public Sub MnuSystem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSystem.Click
        Call JobFlgSet(DefDispSystem)
    End Sub
    Public Sub MnuMaintenance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuMaintenance.Click
        Call JobFlgSet(DefDispMaintenance)
    End Sub
    Public Sub MnuOffLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuOffLine.Click
        Call JobFlgSet(DefOffline)
    End Sub
    Public Sub MnuOnline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuOnline.Click
        Call JobFlgSet(DefOnline)
    End Sub

    Public Sub MnuCommandCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuCommandCheck.Click
        Call JobFlgSet(DefCommandCheck)
    End Sub
    Public Sub MnuPrintTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuPrintTest.Click
        Call JobFlgSet(DefPrintTest)
    End Sub
    Private Sub MnuDispHelp_Click()

        Call JobFlgSet(DefDispHelp)
    End Sub
    Public Sub MnuDispStandInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuDispStandInfo.Click
        Call JobFlgSet(DefDispStandInfo)
    End Sub
    Public Sub MnuVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuVersion.Click
        Call JobFlgSet(DefDispAbout)
    End Sub
    Public Sub MnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuExit.Click
        Call JobFlgSet(DefExit)
    End Sub
    Public Sub MnuDisplayGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuDisplayGraph.Click
        Call JobFlgSet(DefDisplayGraph)
    End Sub
    Public Sub Mnuprintout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnuprintout.Click
        Call JobFlgSet(DefGraphPrintout)
    End Sub
    Public Sub MnuGraphCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGraphCopy.Click

        Call JobFlgSet(DefGraphCopy)
    End Sub
    Public Sub MnuSetCursorData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSetCursorData.Click
        Call JobFlgSet(DefSetCursorData)
    End Sub
    Public Sub MnuChangeColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuChangeColor.Click
        Call JobFlgSet(DefOverDrawColor)
    End Sub
    Public Sub MnuDeleteLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuDeleteLine.Click
        Call JobFlgSet(DefOverDeleteLine)
    End Sub
    Public Sub MnuAllDelte_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuAllDelete.Click
        Call JobFlgSet(DefOverAllDelte)
    End Sub
	''' <summary>
	''' A close started by the user is cancelled and turned into a DefExit request, so it passes
	''' through the same confirmation in MainMenuJob. Other close reasons are not cancelled.
	''' </summary>
	Private Sub frmAppMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
			Call JobFlgSet(DefExit)
			Cancel = True
		End If
		eventArgs.Cancel = Cancel
	End Sub
End Class
