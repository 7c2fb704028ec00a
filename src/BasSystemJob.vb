' Loads and saves the serial-port settings in lComm, the system options in lVal and the data-item
' formats in lVal and gTmpSpeedItem, using the CSV-style parameter file system.prm in the
' application folder. SystemInitJob always resets everything to defaults with SystemValInit first.
' It then either reads the file through SetSystemValue (flg 0) or rewrites it through
' SystemFileMake (flg >= 1). Each item line holds a type code, an item name, values and a closing
' "*". Reading dispatches on the same code and name, so a name renamed in only one direction stops
' round-tripping. Any item the file lacks keeps its default.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Module BasSystemJob
    Const DefSysFile As String = "system.prm"

    Const DefFileOK As Short = 0
    Const DefFileNG As Short = 999
    ''' <summary>
    ''' SetSystemValue treats a SetData result below DefRetLine as a parsed line, DefFileEOF as that
    ''' line also being the last, and DefFileNG as a read failure.
    ''' </summary>
    Const DefRetLine As Short = 99
    Const DefFileEOF As Short = 62

    ''' <summary>
    ''' Only the five DataItemBase members are written to and read from the file; the thresholds,
    ''' handshaking, buffer sizes and input settings come from SystemValInit alone.
    ''' </summary>
    Public Structure CommBaseForm
        Dim PortNo As DataItemBase
        Dim BaundRate As DataItemBase
        Dim Parity As DataItemBase
        Dim DataBits As DataItemBase
        Dim StopBit As DataItemBase
        Dim RThreshold As Short
        Dim SThreshold As Short
        Dim Handshaking As Short
        Dim InBufferSize As Short
        Dim OutBufferSize As Short

        Dim InputLen As Short
        Dim InputMode As Short

    End Structure

    ''' <summary>
    ''' Data and Index are written as two separate fields by SetCommStr and read back into the same
    ''' members by SetCommItem.
    ''' </summary>
    Public Structure DataItemBase
        Dim Data As String
        Dim Index As Short
    End Structure

    ''' <summary>
    ''' Shared reader and writer for the parameter file; SystemInitJob must set its file name before
    ''' SetData or PutData is used.
    ''' </summary>
    Dim SysVal As New ClsCSVLineInput

    Public lComm As CommBaseForm

    ''' <summary>
    ''' Defaults come first so values read from the file overwrite them. With flg &gt;= 1 the file
    ''' is rewritten from the values just reset, and a negative flg only resets.
    ''' </summary>
    Public Sub SystemInitJob(ByVal flg As Short)
        SysVal.ObjectAttrFileName = My.Application.Info.DirectoryPath & "\" & DefSysFile

        SystemValInit()
        If flg = 0 Then
            SetSystemValue()
        End If
        If flg >= 1 Then
            SystemFileMake()
        End If
    End Sub
#Region "ファイル出力関連"
    ''' <summary>
    ''' Record type codes stored in the first field of each item line and tested by SetSystemValue.
    ''' </summary>
    Private Const DefNone As Short = 0
    Private Const DefCommItem As Short = 1
    Private Const DefSystemItem As Short = 2
    Private Const DefDataItem As Short = 3

    ''' <summary>
    ''' Field positions within a parsed line: type code, item name, value, and the Index of a
    ''' communication item.
    ''' </summary>
    Private Const DefObjType As Short = 0
    Private Const DefObjName As Short = 1
    Private Const DefData As Short = 2
    Private Const DefLIndex As Short = 3

    ''' <summary>
    ''' Each helper writes at lbuf(lcnt), advances lcnt and grows the array by one, so lcnt ends as
    ''' the number of lines written and lbuf keeps one unused trailing slot. The result is always 0.
    ''' </summary>
    Public Function SystemFileMake() As Short

        Dim lbuf() As String
        Dim lcnt As Integer
        lcnt = 0
        ReDim lbuf(lcnt)

        ' Header lines carry type 0, so reading them reaches Case DefNone and changes nothing.
        SetPGStatusStr(lbuf, lcnt, "Programname,LANLALIN-3001")
        SetPGStatusStr(lbuf, lcnt, "ProgramVersion,Ver.1.0.0,a")
        SetPGStatusStr(lbuf, lcnt, "FileVersion,Ver.1.0.0,a")
        ' Blank separator lines follow the same write, advance and grow pattern as the helpers.
        lbuf(lcnt) = ""
        lcnt = lcnt + 1
        ReDim Preserve lbuf(lcnt)

        SetCommentStr(lbuf, lcnt, "ret = 通信用アイテム =====================")
        SetCommStr(lbuf, lcnt, "ComportNo", lComm.PortNo)
        SetCommStr(lbuf, lcnt, "BaudRate", lComm.BaundRate)
        SetCommStr(lbuf, lcnt, "Datalength", lComm.DataBits)
        SetCommStr(lbuf, lcnt, "StopBit", lComm.StopBit)
        SetCommStr(lbuf, lcnt, "Parity", lComm.Parity)
        lbuf(lcnt) = ""
        lcnt = lcnt + 1
        ReDim Preserve lbuf(lcnt)

        SetCommentStr(lbuf, lcnt, "ret = システム設定アイテム =====================")
        SetSysStr(lbuf, lcnt, "TimeOutValue", lVal.TimeOut)
        SetSysStr(lbuf, lcnt, "TrackDispTimeValue", lVal.DispTimer)
        SetSysStr(lbuf, lcnt, "OfflineCountValue", lVal.OfflineCount)
        SetSysStr(lbuf, lcnt, "SysTimerValue", lVal.SysTimer)
        SetSysStr(lbuf, lcnt, "ScreenFrontFlg", lVal.flgScreenFront)
        SetSysStr(lbuf, lcnt, "PanelRockFlg", lVal.flgPanelRock)
        SetSysStr(lbuf, lcnt, "KeyRockFlg", lVal.flgInchingKeyRock)
        SetSysStr(lbuf, lcnt, "FreeSpeeedValue", lVal.FreeSpeed)
        SetSysStr(lbuf, lcnt, "LogInitialFlg", lVal.flgLogFileInitial)
        SetSysStr(lbuf, lcnt, "RTimeGraphFlg", lVal.flgRealTimeGraph)
        SetSysStr(lbuf, lcnt, "DataClearFlg", lVal.flgDataClear)
        '2012.09.01 システムデータ追加
        SetSysStr(lbuf, lcnt, "ForceUnitFlg", lVal.ForceUnitFlg)
        SetSysStr(lbuf, lcnt, "LanguageFlg", lVal.LanguageFlg)
        '2012.09.01 システムデータ追加
        SetSysStr(lbuf, lcnt, "ConditionRockFlg", lVal.flgConditionRock)
        '2012.11.15 システムデータ追加
        SetSysStr(lbuf, lcnt, "ForceZeroFlg", lVal.flgForceZero)
        SetSysStr(lbuf, lcnt, "DisplZeroFlg", lVal.flgDisplZero)

        '2012.11.15 システムデータ追加
        lbuf(lcnt) = ""
        lcnt = lcnt + 1
        ReDim Preserve lbuf(lcnt)

        SetCommentStr(lbuf, lcnt, "ret = データアイテム =====================")
        ' SpeedItemV800 and SpeedItemV900 both carry index 1; reading picks gTmpSpeedItem(0) or
        ' (1) by name, not by that index.
        SetDataStr(lbuf, lcnt, "ForceItem", 1, lVal.ForceItem(1))
        SetDataStr(lbuf, lcnt, "ForceItem", 2, lVal.ForceItem(2))
        SetDataStr(lbuf, lcnt, "ForceItem", 3, lVal.ForceItem(3))
        SetDataStr(lbuf, lcnt, "ForceItem", 4, lVal.ForceItem(4))
        SetDataStr(lbuf, lcnt, "DisplItem", 1, lVal.DisplItem(1))
        SetDataStr(lbuf, lcnt, "DisplItem", 2, lVal.DisplItem(2))
        SetDataStr(lbuf, lcnt, "TimeItem", 1, lVal.TimeItem(1))
        SetDataStr(lbuf, lcnt, "TimeItem", 2, lVal.TimeItem(2))
        SetDataStr(lbuf, lcnt, "TimeItem", 3, lVal.TimeItem(3))
        SetDataStr(lbuf, lcnt, "TimeItem", 4, lVal.TimeItem(4))
        SetDataStr(lbuf, lcnt, "SpeedItemV800", 1, gTmpSpeedItem(0))
        SetDataStr(lbuf, lcnt, "SpeedItemV900", 1, gTmpSpeedItem(1))

        SysVal.PutData(1, lbuf, lcnt, "")

        Return 0
    End Function

    '* function  : SetCommentStr
    '*
    '* description : システムファイル
    '*
    '* argument 1:  input _ string
    '* argument 2:  input _ integer
    '* argument 3:  input _ string
    '*
    '* return :     0 - fix
    '*
    Private Function SetCommentStr(ByRef lbuf() As String, ByRef lno As Integer, ByVal ItemStr As String) As Short

        ' Comment lines end with ",*" but have no leading type code.
        lbuf(lno) = ItemStr & ",*"
        lno = lno + 1
        ReDim Preserve lbuf(lno)
    End Function

    '* function  : SetPGStatusStr
    '*
    '* description : システムファイル
    '*
    '* argument 1:  input _ string
    '* argument 2:  input _ integer
    '* argument 3:  input _ string
    '*
    '* return :     0 - fix
    '*
    Private Function SetPGStatusStr(ByRef lbuf() As String, ByRef lno As Integer, ByVal ItemStr As String) As Short

        ' For example, the first header call produces "0,Programname,LANLALIN-3001,*".
        lbuf(lno) = DefNone & "," & ItemStr & ",*"
        lno = lno + 1
        ReDim Preserve lbuf(lno)
    End Function

    '* function  : SetCommStr
    '*
    '* description : システムファイル
    '*
    '* argument 1:  input _ string
    '* argument 2:  input _ integer
    '* argument 3:  input _ string
    '* argument 4:  input
    '*
    '* return :     0 - fix
    '*
    Private Function SetCommStr(ByRef lbuf() As String, ByRef lno As Integer, _
                                ByVal ItemStr As String, ByRef aa As DataItemBase) As Short

        ' With the defaults, PortNo is written as "1,ComportNo,8,7,*".
        lbuf(lno) = DefCommItem & "," & ItemStr & "," & aa.Data & "," & aa.Index & ",*"
        lno = lno + 1
        ReDim Preserve lbuf(lno)
    End Function

    '* function  : SetSysStr
    '*
    '* description : システムファイル
    '*
    '* argument 1:  input _ string
    '* argument 2:  input _ integer
    '* argument 3:  input _ string
    '* argument 4:  input
    '*
    '* return :     0 - fix
    '*
    Private Function SetSysStr(ByRef lbuf() As String, ByRef lno As Integer, _
                                ByVal ItemStr As String, ByVal aa As Object) As Short

        ' The value arrives as Object and is turned into text by &, so a TimeOut of 20 gives
        ' "2,TimeOutValue,20,*".
        lbuf(lno) = DefSystemItem & "," & ItemStr & "," & aa & "," & "*"
        lno = lno + 1
        ReDim Preserve lbuf(lno)
    End Function

    '* function  : SetDataStr
    '*
    '* description : システムファイル
    '*
    '* argument 1:  input _ string
    '* argument 2:  input _ integer
    '* argument 3:  input _ string
    '* argument 4:  input _ short
    '* argument 5:  input _ structure
    '*
    '* return :     0 - fix
    '*
    Private Function SetDataStr(ByRef lbuf() As String, ByRef lno As Integer, _
                                ByVal ItemStr As String, ByVal lIndex As Short, ByRef aa As lDataItemForm) As Short

        ' Fields 3 to 9 (format, decimal places, unit, multiplier 1, multiplier 2, max, min) line
        ' up with DefFormat through DefcMinValue, which SetDataItem uses to read them back.
        lbuf(lno) = DefDataItem & "," & ItemStr & "," & lIndex & "," & aa.cFormat & _
                    "," & aa.cDecimalPont & "," & aa.cUnit & "," & aa.cMultipl1 & "," & _
                    aa.cMultipl2 & "," & aa.cMaxValue & "," & aa.cMinValue & ",*"
        lno = lno + 1
        ReDim Preserve lbuf(lno)
    End Function
#End Region

#Region "システムの設定関数"
    ''' <summary>
    ''' DefIndex equals DefData because data lines put the item index where communication and system
    ''' lines put their value.
    ''' </summary>
    Const DefIndex As Short = 2
    Const DefFormat As Short = 3
    Const DefDecimalPont As Short = 4
    Const DefUnit As Short = 5

    Const DefcMultipl1 As Short = 6
    Const DefcMultipl2 As Short = 7
    Const DefcMaxValue As Short = 8
    Const DefcMinValue As Short = 9

    ''' <summary>
    ''' Reads the file one line per SetData call and routes each line by its type code. The value
    ''' returned is the last SetData result, DefFileEOF after a full read or DefFileNG after a
    ''' failure.
    ''' </summary>
    Public Function SetSystemValue(Optional ByVal lFName As String = "") As Short

        Dim lobj() As Object
        Dim lcnt As Integer
        Dim lret As Short

        Do While True
            ' The field buffer is reset before every line so values from a longer earlier line
            ' cannot carry over.
            ReDim lobj(0)
            lcnt = 0

            lret = SysVal.SetData(lobj, lcnt, lFName)
            ' Only the first SetData call receives the caller's file name; each later call passes
            ' an empty string.
            lFName = ""

            ' A result at or above DefRetLine other than DefFileNG is skipped, and the loop reads
            ' on.
            If lret < DefRetLine Then
                Select Case CShort(lobj(DefObjType))
                    Case DefCommItem
                        SetCommItem(lobj, lcnt)
                    Case DefSystemItem
                        SetSystemItem(lobj, lcnt)
                    Case DefDataItem
                        SetDataItem(lobj, lcnt)
                    Case DefNone
                        '空白行
                End Select
                ' The line returned together with DefFileEOF has already been applied before the
                ' loop ends.
                If lret = DefFileEOF Then
                    Exit Do
                End If
            ElseIf lret = DefFileNG Then
                ' Shows error message entry 34 with lcnt formatted to three digits (for example, 7
                ' becomes "007") and stops reading.
                Dim FindIndex As Integer = 34
                Dim lMsg As String

                lMsg = BaseObjectString.ErrMsg(FindIndex).StrMessage
                lMsg = lMsg & VB6.Format(lcnt, "000") & vbNewLine
                lMsg = lMsg & lFName
                SetMessage(lMsg, BaseObjectString.ErrMsg(FindIndex).CmdAttr1 + _
                                    BaseObjectString.ErrMsg(FindIndex).CmdAttr2, "")
                Exit Do
            End If
        Loop
        Return lret
    End Function

    Private Sub SetCommItem(ByRef ldat() As Object, ByVal lcnt As Integer)

        ' A name not listed here is ignored, so that setting keeps its default. Option Strict Off
        ' lets the Object fields be assigned without explicit conversion.
        Select Case ldat(DefObjName)
            Case "ComportNo"	'ComportNo
                ' The port number is normalised through CShort, so "08" is stored as "8"; text
                ' that is not numeric raises a conversion error.
                lComm.PortNo.Data = CStr(CShort(ldat(DefData)))
                lComm.PortNo.Index = ldat(DefLIndex)

            Case "BaudRate"	'BaudRate
                lComm.BaundRate.Data = ldat(DefData)
                lComm.BaundRate.Index = ldat(DefLIndex)

            Case "Datalength"	'Datalength
                lComm.DataBits.Data = ldat(DefData)
                lComm.DataBits.Index = ldat(DefLIndex)

            Case "StopBit"	'StopBit
                lComm.StopBit.Data = ldat(DefData)
                lComm.StopBit.Index = ldat(DefLIndex)

            Case "Parity"	'Parity
                lComm.Parity.Data = ldat(DefData)
                lComm.Parity.Index = ldat(DefLIndex)
        End Select
    End Sub

    Private Sub SetSystemItem(ByRef ldat() As Object, ByVal lcnt As Integer)

        ' As with communication items, an unknown name leaves the current value unchanged.
        Select Case ldat(DefObjName)
            Case "TimeOutValue"	'タイマー値
                lVal.TimeOut = ldat(DefData)
            Case "TrackDispTimeValue"	'タイマー値
                lVal.DispTimer = ldat(DefData)
            Case "OfflineCountValue"	'タイマー値
                lVal.OfflineCount = ldat(DefData)
            Case "SysTimerValue"	'タイマー値
                lVal.SysTimer = ldat(DefData)
            Case "ScreenFrontFlg"	'画面前面処理
                lVal.flgScreenFront = ldat(DefData)
            Case "PanelRockFlg"	'画面ロック
                lVal.flgPanelRock = ldat(DefData)
            Case "KeyRockFlg"	'キーロック
                lVal.flgInchingKeyRock = ldat(DefData)
            Case "FreeSpeeedValue"	'フリースピード
                lVal.FreeSpeed = ldat(DefData)

            Case "LogInitialFlg"	'Logファイル初期化
                lVal.flgLogFileInitial = ldat(DefData)
            Case "RTimeGraphFlg"	'リアルタイムグラフ
                lVal.flgRealTimeGraph = ldat(DefData)
            Case "DataClearFlg"	'データ初期化
                lVal.flgDataClear = ldat(DefData)
            Case "ForceUnitFlg"	'荷重単位切換
                lVal.ForceUnitFlg = ldat(DefData)
            Case "LanguageFlg"	'表示言語切換
                lVal.LanguageFlg = ldat(DefData)

            Case "ConditionRockFlg"	'初期ロック設定
                lVal.flgConditionRock = ldat(DefData)

            Case "ForceZeroFlg"	'表示ロック時 強制ゼロ切換
                lVal.flgForceZero = ldat(DefData)
            Case "DisplZeroFlg"	'表示ロック時 表示ゼロ切換
                lVal.flgDisplZero = ldat(DefData)

        End Select
    End Sub

    ''' <summary>
    ''' ltmp starts empty on every call and replaces the whole target element. Any field the line
    ''' lacks becomes the structure's default rather than keeping the value from SystemValInit.
    ''' </summary>
    Private Sub SetDataItem(ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim ltmp As lDataItemForm
        Dim lIndex As Short

        lIndex = ldat(DefIndex)
        ' lcnt is treated as the highest field index present. For example, lcnt = 5 fills format,
        ' decimal places and unit, but not the multipliers.
        If lcnt >= 3 Then
            ltmp.cFormat = ldat(DefFormat)
        End If
        If lcnt >= 4 Then
            ltmp.cDecimalPont = ldat(DefDecimalPont)
        End If
        If lcnt >= 5 Then
            ltmp.cUnit = ldat(DefUnit)
        End If

        Select Case ldat(DefObjName)
            Case "ForceItem"	'データアイテム
                ' Only ForceItem takes the multipliers; for DisplItem and TimeItem they are
                ' dropped even when present.
                If lcnt >= 6 Then
                    ltmp.cMultipl1 = ldat(DefcMultipl1)
                End If
                If lcnt >= 7 Then
                    ltmp.cMultipl2 = ldat(DefcMultipl2)
                End If
                ' The index from the file is used directly as the array subscript.
                lVal.ForceItem(lIndex) = ltmp
            Case "DisplItem"	'データアイテム
                lVal.DisplItem(lIndex) = ltmp
            Case "TimeItem"	'データアイテム
                lVal.TimeItem(lIndex) = ltmp
            Case "SpeedItemV800"
                ' The speed limits are read from fields 8 and 9 without an lcnt check.
                ltmp.cMaxValue = ldat(DefcMaxValue)
                ltmp.cMinValue = ldat(DefcMinValue)
                gTmpSpeedItem(0) = ltmp
            Case "SpeedItemV900"
                ltmp.cMaxValue = ldat(DefcMaxValue)
                ltmp.cMinValue = ldat(DefcMinValue)
                gTmpSpeedItem(1) = ltmp
        End Select

    End Sub

    '*******************************************************************
    '					各項目デフォルト値設定
    '*******************************************************************
    '* function  : SystemValInit
    '*
    '* description : データの初期設定
    '*
    '* argument :
    '*
    '* return :     無し
    '*
    Private Sub SystemValInit()

        ' Default link settings are 115200 baud, 8 data bits, no parity and 1 stop bit, each with
        ' the Index that is also written to the file.
        lComm.PortNo.Data = CStr(8)
        lComm.PortNo.Index = 7
        lComm.BaundRate.Data = "115200"
        lComm.BaundRate.Index = 2
        lComm.Parity.Data = "N"
        lComm.Parity.Index = 0
        lComm.DataBits.Data = "8"
        lComm.DataBits.Index = 1
        lComm.StopBit.Data = "1"
        lComm.StopBit.Index = 0
        lComm.RThreshold = 0
        lComm.SThreshold = 0
        lComm.Handshaking = 0
        ' Buffer sizes and handshaking are set only here because the file carries no entries for
        ' them.
        lComm.InBufferSize = 9600
        lComm.OutBufferSize = 2048

        lComm.InputLen = 0
        lComm.InputMode = 0                 'false:テキストモード 　true:バイナリモード

        'データの初期化
        lVal.Initialize()

        ' These defaults are set after lVal.Initialize(), so they are the values kept when the
        ' file omits an item.
        lVal.TimeOut = 20
        lVal.DispTimer = 1

        lVal.SysTimer = 100

        '追加2006/05/16
        lVal.OfflineCount = 5
        '追加2006/05/16
        lVal.flgScreenFront = 0

        lVal.flgPanelRock = 0
        lVal.flgInchingKeyRock = 1

        '2010.12.09 フリースビード変更
        lVal.FreeSpeed = 100
        '2010.12.09
        '追加2006/07/10
        lVal.flgLogFileInitial = 0

        '追加2006/07/25
        lVal.flgRealTimeGraph = 1               '有効


        lVal.flgDataClear = 0
        lVal.ForceUnitFlg = 0
        lVal.LanguageFlg = 0
        lVal.flgConditionRock = 1

        lVal.flgForceZero = 1
        lVal.flgDisplZero = 1

        'データ単位の初期化
        lVal.DisplItem(1).cUnit = "mm"
        ' Units, formats and decimal places get defaults only for element 1 of each item array.
        lVal.ForceItem(1).cUnit = "N"
        lVal.TimeItem(1).cUnit = "Sec"
        gTmpSpeedItem(0).cUnit = "mm/min"
        gTmpSpeedItem(1).cUnit = "mm/min"

        '表示フォーマットの初期化
        lVal.DisplItem(1).cFormat = "000.00"
        lVal.ForceItem(1).cFormat = "000.0"
        lVal.TimeItem(1).cFormat = "0.000"
        gTmpSpeedItem(0).cFormat = "000.0"
        gTmpSpeedItem(1).cFormat = "0000.0"

        '小数点桁数の初期化
        lVal.DisplItem(1).cDecimalPont = 2
        lVal.ForceItem(1).cDecimalPont = 1
        lVal.ForceItem(1).cMultipl1 = 1
        lVal.TimeItem(1).cDecimalPont = 3
        gTmpSpeedItem(0).cDecimalPont = 1
        ' Speed limits default to 5–300 for slot 0 and 5–1000 for slot 1; after this, only the
        ' file can change them.
        gTmpSpeedItem(0).cMaxValue = 300    'V807
        gTmpSpeedItem(0).cMinValue = 5      'V807
        gTmpSpeedItem(1).cDecimalPont = 1   'V809
        gTmpSpeedItem(1).cMaxValue = 1000    'V809
        gTmpSpeedItem(1).cMinValue = 5      'V809

    End Sub
#End Region

End Module
