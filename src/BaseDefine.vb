' Constants shared by the rest of the program: debug switches, error and result codes, display and
' job selectors, screen and dialog identifiers, SetWindowPos arguments, initialisation bit flags,
' test-sequence states and capacity limits for data arrays. Nothing here runs; other code compares
' its own values against these names, so changing a value changes every test made against it.
' Several groups reuse the same numbers, since many start at 0, so a value alone does not tell
' which group it came from.
Imports VB = Microsoft.VisualBasic

Module BaseDefine

    '動作モードの定数定義
    Public Const DefDebugOff As Short = 0
    Public Const DefDebugOn As Short = 1

    Public Const DebugCode As String = "a"

    'メーカー固有の定義
    Public Const DefSelroLor As Short = 0

    'エラーコード
    Public Const DefNoErr As Short = 0
    ''' <summary>
    ''' Error codes are zero or negative: DefNoErr 0 for success, then -1 to -3, and DefErrN99
    ''' further down adds -99.
    ''' </summary>
    Public Const DefErrN1 As Short = -1
    Public Const DefErrN2 As Short = -2
    Public Const DefErrN3 As Short = -3

    '表示定数
    Public Const DefDispNG As Short = 0
    Public Const DefDispXOK As Short = 1
    Public Const DefDispYOK As Short = 2
    ''' <summary>
    ''' DefDispOK is the bitwise union of the two values above it, 1 Or 2 = 3, so And with
    ''' DefDispXOK or DefDispYOK tests either part on its own.
    ''' </summary>
    Public Const DefDispOK As Short = 3

    'レジストリー関数
    Public Const DefProguramNameNo As Short = 0
    Public Const DefProguramVersionNo As Short = 1
    Public Const DefTempFolder As String = "Temp"


    '処理結果定数
    Public Const DefDefultPrj As String = "Defult_Prj"
    ''' <summary>
    ''' DefPrjLoadErr has the same value, -2, as DefErrN2, so a comparison cannot tell the two
    ''' apart.
    ''' </summary>
    Public Const DefPrjLoadErr As Short = -2


    Public Const DefTestJob As Short = 0
    Public Const DefGraphJob As Short = 1


    'AxisFuncForm定数定義
    Public Const DefFormUnload As Short = -1

    Public Const DefrmCondSettingSelectJob As Short = 0
    Public Const DefrmCondSettingSetJob As Short = 1
    Public Const DefrmAppMainTestJob As Short = 2
    Public Const DefTestPrintJob As Short = 3
    Public Const DefrmTotalDataDataListJob As Short = 4

    Public Const DefTestMainDisp As Short = 0
    Public Const DefrmAboutDisp As Short = 9
    Public Const DefSystemDisp As Short = 20
    Public Const DefrmCondSettingDisp As Short = 30
    Public Const PrnterDisp As Short = 50
    Public Const DefCommandCheckDisp As Short = 91
    Public Const DefBordInspectionDisp As Short = 92
    Public Const DefPrindDebugDisp As Short = 93

    Public Const DefExitForm As Short = 999


    'KeyDown関数定数定義
    Public Const DefWindowReSet As Short = 255


    '返された結果定数
    Public Const RS_OK As Short = 1
    ''' <summary>
    ''' RS_OK is 1 and every other result code here lies from 91 to 99, so a value of 91 or more
    ''' marks a result other than OK.
    ''' </summary>
    Public Const RS_APRIERR As Short = 91
    Public Const RS_NOTEST As Short = 92

    Public Const RS_DATNO As Short = 94
    Public Const RS_EMPTY As Short = 95
    Public Const RS_DATERR As Short = 96
    Public Const RS_CMDERR As Short = 97
    Public Const RS_TIME_OUT As Short = 98
    Public Const RS_BREAK As Short = 99
    ''' <summary>
    ''' vbCr is the single carriage-return character, Chr(13).
    ''' </summary>
    Public Const RS_Delmiter As String = vbCr

    'USB worte
    Public Const DefUSBBreak As String = "USB_Break"


    'SetWindowPos用定数定義
    Public Const HWND_TOPMOST As Short = -1
    ''' <summary>
    ''' HWND_TOPMOST -1 is the Win32 SetWindowPos insert-after value; the SWP_ values are bit flags,
    ''' so SWP_NOSIZE Or SWP_NOMOVE = 3 keeps both the size and the position.
    ''' </summary>
    Public Const HWND_TOPLOST As Short = -2
    Public Const SWP_NOSIZE As Integer = 1
    Public Const SWP_NOMOVE As Integer = 2

    '初期化用定数定義
    Public Const NotInit As Integer = 0
    Public Const InitSet As Integer = 1

    ''' <summary>
    ''' Each Init value is a distinct power of two, so several can share one Integer through Or and
    ''' be tested with And; e.g. SysInit Or LogInit = 17, and 17 And PrjInit = 0.
    ''' </summary>
    Public Const SysInit As Integer = 1
    Public Const PrjInit As Integer = 2
    Public Const MsgInit As Integer = 4
    Public Const AmpInit As Integer = 8
    Public Const LogInit As Integer = 16
    Public Const RXCInit As Integer = 32

    'ファイル操作用定数定義
    Public Const DefSaveProjectDialog As Short = 1
    Public Const DefCSVSaveDialog As Short = 3
    Public Const DefCSVLoadDialog As Short = 4
    Public Const DefPrjLoadDialog As Short = 5
    Public Const DefCSVLoadDialog2 As Short = 6
    Public Const DefTempCSVSaveDialog As Short = 7
    Public Const DefOdsCSVLoadDialog As Short = 8
    Public Const DefOdsCSVSaveDialog As Short = 9

    ''' <summary>
    ''' The test state codes are not contiguous: there is no 3, and the stop and error states sit at
    ''' -1, 97, 98 and 99.
    ''' </summary>
    Public Const DefErrStop As Short = -1                '-1:エラーで停止中
    Public Const DefTestStop As Short = 0                '0:試験停止中
    Public Const DefTestStart As Short = 1               '1:試験開始シーケンス
    Public Const DefDataRockWait As Short = 2            '2:データロック待ち
    Public Const DefItemRead As Short = 4                '4:アイテムデータ読込
    Public Const DefGraphRead As Short = 5               '5:生データ読込
    Public Const DefTestEndWait As Short = 6             '6:試験終了待ち
    Public Const DefTestEnd As Short = 7                 '7:試験終了シーケンス
    Public Const DefEmsStop As Short = 99                '99:STOP要求による停止
    Public Const DefNotData As Short = 98                '終了Time0
    Public Const DefReadErr As Short = 97

    'データ転送要求関数の定数定義
    Public Const ComOffline As Short = 0
    Public Const ComOnline As Short = 1

    Public Const RsOpen As Short = 0
    Public Const RsClose As Short = 1


    Public Const DefJobNone As Short = 0

    Public Const DefTestTab As Short = 1
    Public Const DefTestCondition As Short = 2
    Public Const DefGraphSetting As Short = 3

    Public Const DefTotalData As Short = 4

    ''' <summary>
    ''' Declared Byte, so the value must stay within 0 to 255.
    ''' </summary>
    Public Const DefrmTotalDataScanMax As Byte = 20


    Public Const DefAxisMax As Short = 2
    Public Const DefAutoScale As Short = 0
    Public Const DefManualScale As Short = 1

    'オーバードロウ円の範囲を定数化
    Public Const DefOverDrawMax As Short = 10

    '試験データの格納領域を定数化
    Public Const DefDataSampleMax As Integer = 65000
    ''' <summary>
    ''' The sample limit above, 65000, exceeds Short's maximum of 32767, so these limits are
    ''' declared Integer.
    ''' </summary>
    Public Const DefApriCountMax As Integer = 30000

    Public Const DefGraphOut As Short = 0
    Public Const DefPrintOut As Short = 1

    Public Const DefSpecMax As Short = 6
    Public Const DefCursorSetMax As Short = 100
    Public Const DefItemMax As Short = 120
    Public Const DefItemMaxOld As Short = 83

    Public Const DefCmdNone As Short = 0
    Public Const DefCmdPrjRead As Short = 1
    Public Const DefCmdPrjSave As Short = 2
    Public Const DefCmdAsRecv As Short = 3
    Public Const DefCmdAsSend As Short = 4
    Public Const DefCmdRecvErr As Short = 5
    Public Const DefCmdSendErr As Short = 6

    Public Const DefDisplCalc As Single = 0.0125
    Public Const DefV80090A As Short = 0
    Public Const DefHighFS As Short = 2000
    Public Const DefLowFS As Short = 500

    ''' <summary>
    ''' The # suffix makes 125.0 a Double literal; the declaration stores it as Single, where 125 is
    ''' exact.
    ''' </summary>
    Public Const DefHighSpeed2 As Single = 125.0#

    ''' <summary>
    ''' 999999 needs Integer, because Short would overflow above 32767.
    ''' </summary>
    Public Const DefMaxTestCount As Integer = 999999
    Public Const DefTestWait As Short = 0
    Public Const DefNowTest As Short = 1
    Public Const DefBlinkTime As Short = 500
    Public Const DefDataItem As Short = 8
    Public Const DefRsolutItem As Short = 6
    Public Const DefStandTest As Short = 0
    Public Const DefTimerTest As Short = 1

    'ヒストグラム関連定数
    Public Const DefDataItemNo As Short = 3
    ''' <summary>
    ''' DefDataItemNo (3) counts the selectors 0 to 2 that follow; DefXAxisItemNo and DefYAxisItemNo
    ''' below likewise each count their two selectors, 0 and 1.
    ''' </summary>
    Public Const DefDisplData As Short = 0
    Public Const DefForceData As Short = 1
    Public Const DefTimeData As Short = 2

    Public Const DefXAxisItemNo As Short = 2
    Public Const DefXAxisDispl As Short = 0
    Public Const DefXAxisTime As Short = 1

    Public Const DefYAxisItemNo As Short = 2
    Public Const DefYAxisForce As Short = 0
    Public Const DefYAxisDispl As Short = 1


    Public Const DefUnitDefult As Short = 0
    Public Const DefUnitNtoN As Short = 1
    Public Const DefUnitKgftoKgf As Short = 2
    Public Const LangInitDef As Short = 0

    'プロジェクトファイルセット、リード
    Public Const DefErrN99 As Short = -99

    Public Const DefrmAppMainExit As Short = 1
    Public Const DefSubExit As Short = 2

    '単位定数定義
    Public Const DefForceUnitNo As Short = 4
    Public Const DefDisplUnitNo As Short = 2
    Public Const DefTimeUnitNo As Short = 4

    Public Const DefDataItemTmp As Short = 0
    Public Const DefDataItemInt As Short = 1

    Public Const DefFullSpec As Short = 0

End Module
