' Holds the program's shared state as module-level globals: structures for test conditions,
' measured samples, graph scales, spec points and calibration lines, plus fixed-size sample
' buffers. Several structures hold arrays that stay Nothing until their Initialize method runs,
' and the outer Initialize methods call the inner ones. SystemValueInit builds the program name
' and version string, sets the FullVersion flag, then sizes the arrays inside lVal and gSpec and
' calls LANLALIN1Base.Initialize. It must run before any code indexes those arrays.
Imports Scripting
Imports AxMSCommLib
Imports AxMSFlexGridLib
Imports Microsoft.Win32

Module BaseVariable

#Region "グローバル定数"

#End Region

#Region "構造体"

    ''' <summary>
    ''' Short-valued flags kept in GFlg; SystemValueInit sets only FullVersion, so the other fields
    ''' keep their default of 0.
    ''' </summary>
    Structure flgs
        Dim Debug As Short
        Dim InitDisp As Short
        Dim LanguageInit As Short
        Dim FileInit As Short
        Dim CommPortInit As Short
        Dim RsCmdStat As Short
        Dim FullVersion As Short

    End Structure
    ''' <summary>
    ''' Describes how one measured quantity is formatted, scaled and bounded; lConditionForm keeps
    ''' arrays of these for force, displacement and time, and a single one for speed.
    ''' </summary>
    Structure lDataItemForm
        Dim cFormat As String             '表示フォーマット
        Dim cDecimalPont As Short         '小数点位置
        Dim cUnit As String
        Dim cMultipl1 As Single           'x1
        Dim cMultipl2 As Single           'x2
        Dim cMaxValue As Single
        Dim cMinValue As Single
    End Structure

    Structure lTestTotalDataForm
        Dim StandR As lStandTotalDataForm
    End Structure
    ''' <summary>
    ''' Peak, trigger and return values are kept separately for force and displacement, and peaks
    ''' for the positive and negative sides.
    ''' </summary>
    Structure lStandTotalDataForm
        Dim PPeakForce As Single          '正のピーク荷重
        Dim PPeakDispl As Single          '正のピーク変位
        Dim NPeakFoece As Single          '負のピーク荷重
        Dim NPeakDispl As Single          '負のピーク変位
        Dim TriggerPForce As Single       'トリガポイント　Force終了時の開始位置
        Dim TriggerPDispl As Single       'トリガポイント　Displ終了時の開始位置
        Dim ReturnPForce As Single        'トリガポイント　Force終了時の開始位置
        Dim ReturnPDispl As Single        'トリガポイント　Displ終了時の開始位置
        Dim TestCountNow As Integer       '現在の試験回数　開始０
        Dim TestCountSet As Integer       '設定試験回数
    End Structure
    Structure lLANLALINCommandForm
        Dim CommandNo As Short
        Dim StrData As String
        Dim Status As Short
    End Structure
    Structure lDataForm
        Dim Force As Single
        Dim Displ As Single
        Dim Times As Single
    End Structure

    ''' <summary>
    ''' Drawing attributes for one graph line; it holds no arrays, so a plain ReDim of LineAttr is
    ''' enough to use its entries.
    ''' </summary>
    Structure lLineAttrForm
        Dim Style As Short
        Dim Width As Short
        Dim Color As Integer
        Dim BackColor As Integer
        Dim DrawFlg As Short
        Dim DrawChar As String
    End Structure
    ''' <summary>
    ''' ScaleMin and ScaleMax are Nothing until Initialize runs.
    ''' </summary>
    Structure lGScaleForm
        Dim ScaleMin() As Single
        Dim ScaleMax() As Single
        Dim GradSub As Single
        Dim GradMain As Single
        Dim SelectFlg As Short
        Dim DispUnit As String
        ''' <summary>
        ''' ReDim with upper bound 1 gives two entries each, indexes 0 and 1.
        ''' </summary>
        Public Sub Initialize()
            ReDim ScaleMin(1)
            ReDim ScaleMax(1)
        End Sub
    End Structure
    Structure lGraphForm
        Dim XAIndex As Short

        Dim XAGraph() As lGScaleForm
        Dim XMarkRevFlg As Short
        Dim YAIndex As Short
        Dim YAGraph() As lGScaleForm
        Dim YMarkRevFlg As Short
        Dim OverDrawFlg As Short
        Dim LineAttr() As lLineAttrForm
        Dim ReDrawGraphFlg As Short
        ''' <summary>
        ''' Creates three X and three Y scale sets (indexes 0 to 2) and 11 line attributes (0 to
        ''' 10). The loop must cover every scale set so that each set's own Min/Max arrays exist.
        ''' </summary>
        Public Sub Initialize()
            ReDim XAGraph(2)
            ReDim YAGraph(2)
            ReDim LineAttr(10)
            Dim idx As Integer
            For idx = 0 To 2
                XAGraph(idx).Initialize()
                YAGraph(idx).Initialize()
            Next
        End Sub
    End Structure
    Structure lSettingDispForm
        Dim Trigger As Short  'トリガ方法
        Dim Comparate As Short  'グラフ表示方法
        Dim Cursor As Short  'カーソル表示フラグ
        Dim SpecNo As Short
    End Structure
    Structure lConditionForm
        Dim lReDispFlg As Short

        Dim flgScreenFront As Short
        Dim flgPanelRock As Short
        Dim flgInchingKeyRock As Short
        Dim flgRealTimeGraph As Short
        Dim flgDataClear As Short
        Dim flgLogFileInitial As Short
        Dim flgConditionRock As Short
        Dim flgForceZero As Short
        Dim flgDisplZero As Short
        Dim TimeOut As Short
        Dim DispTimer As Short
        Dim SysTimer As Short
        Dim OfflineCount As Short
        Dim FreeSpeed As Single
        Dim ForceUnitFlg As Short      'フォース単位フラグ  0:mmーkg 1:mmーtr 2:mmーlb
        Dim LanguageFlg As Short       '言語フラグ　1:日本語　2:英語
        Dim LanguageNo As Short
        Dim TestCount As Integer       '設定試験回数
        Dim ForceItem() As lDataItemForm
        Dim DisplItem() As lDataItemForm
        Dim TimeItem() As lDataItemForm
        Dim LANLALIN() As lLANLALINCommandForm
        Dim NowTesttingFlg As Short 'RS232C「START」コマンドを受信した場合に１
        Dim OutPutRate As Single    '出力分解能　１回の試験時に収集するデータの整数分の数　１：次数すべてのデータを収集
        Dim TestDate As String
        Dim TestItem As String
        Dim Tester As String
        Dim Memo As String
        Dim TestType As Short    '試験形態　0:停止試験 1:一定速度試験 20:サイクル試験中
        Dim StandControl As Short
        Dim TestTime As Integer
        Dim ApriRate As Short
        Dim ApriCount As Integer
        Dim MoveAvrage As Short
        Dim MultiplierForce As Single
        Dim MultForceIndex As Short
        Dim DiplResolution As Short
        Dim ResultScanNo As Short
        Dim TotalData As lTestTotalDataForm
        Dim GraphS As lGraphForm
        Dim SetDisp As lSettingDispForm
        Dim UnitMultiplier As Single
        Dim UnitFullScal As Single
        Dim SpeedItem As lDataItemForm
        ''' <summary>
        ''' Gives ForceItem 5 entries, DisplItem 3, TimeItem 5 and LANLALIN 121, then cascades into
        ''' GraphS and its scale sets. Because this is a structure, the call must be made on the
        ''' stored variable, as SystemValueInit does with lVal; calling it on a copy leaves the
        ''' stored arrays Nothing.
        ''' </summary>
        Public Sub Initialize()
            ReDim ForceItem(4)
            ReDim DisplItem(2)
            ReDim TimeItem(4)
            ReDim LANLALIN(120)
            GraphS.Initialize()
        End Sub
    End Structure
    Structure lSpecForm
        Dim DispFlg As Short
        Dim SelectFlg() As Short
        Dim Force() As Single
        Dim Displ() As Single
        Dim DrawColor As Integer
        Dim DisplOffSet As Single
        ''' <summary>
        ''' Each of the three arrays gets seven entries, indexes 0 to 6.
        ''' </summary>
        Public Sub Initialize()
            ReDim SelectFlg(6)
            ReDim Force(6)
            ReDim Displ(6)
        End Sub
    End Structure
    Structure lCalibrationForm
        Dim intCalCount As Short
        Dim strCalData() As String
        ''' <summary>
        ''' Upper bound 60 gives 61 string slots, indexes 0 to 60.
        ''' </summary>
        Public Sub Initialize()
            ReDim strCalData(60)
        End Sub
    End Structure

#End Region


#Region "プライベート変数"

#End Region

#Region "スタティック変数"

    Public gNowTestCount As Integer

#End Region


#Region "グローバル変数"

    ''' <summary>
    ''' gBase and gOver each hold 65001 samples, indexes 0 to 65000; the size is fixed, so code
    ''' filling them must stay inside that bound.
    ''' </summary>
    Public gBase(65000) As lDataForm

    Public gOver(65000) As lDataForm
    Public gCursor(100) As lDataForm
    Public GFlg As flgs
    Public lVal As lConditionForm
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is sized with ReDim.
    ''' </summary>
    Public gGraph() As lDataForm
    Public ValProguramName As String
    Public ValProguramVersion As String
    Public lJobFlg As Short
    Public lOldJobFlg As Short
    Public lTabSelect As Short
    Public gGDatCount As Integer
    Public gGraphDataNO As Integer
    ''' <summary>
    ''' These New instances are created once with the module and are shared by every caller.
    ''' </summary>
    Public PULog As New Cls_LoggingJob
    Public lFso As New FileSystemObject
    Public gLoadFilePath As String
    Public gTempFilePath As String
    Public gLoadFileName As String
    Public gFileFlg As Short
    Public gOverDrawNo As Short
    Public gSpec As lSpecForm
    Public gCursorSetNo As Short
    Public gCmdRegistNo As Short
    Public Const KINDFONT As String = "MS UI Gothic"
    Public clsTextC As New CTextControl        'テキストコントロールコンパイル確認用
    Public gTData(1) As lDataForm
    Public gCal As lCalibrationForm
    'Japanese/English language
    Public clsLngC As New ClsLanguage

    '2022.07.25 Added Start
    Public gTmpSpeedItem(2) As BaseVariable.lDataItemForm
    '2022.07.25 Added End

    Public gUnitFlgDmy As Short
#End Region

    Public Sub SystemValueInit()

        ValProguramName = My.Application.Info.AssemblyName
        ' The version omits the Build number; for example, Major 1, Minor 2, Revision 3 gives
        ' "Ver.1.2.3a".
        ValProguramVersion = "Ver." & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & "a"

        GFlg.FullVersion = 1 '運動荷重測定ならＦＴＮの制御が入る

        '----------------------------------------------------
        ' 初期化
        '----------------------------------------------------
        lVal.Initialize()
        ' lVal.Initialize sizes its arrays and initializes the graph scales through GraphS, and
        ' gSpec gets its seven-entry arrays. Only after these calls can code index into them.
        gSpec.Initialize()

        LANLALIN1Base.Initialize()
    End Sub
End Module
