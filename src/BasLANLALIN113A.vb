' Sends text commands to a connected device, parses its replies and keeps the reported settings in
' the module-wide LANLALIN1Base. LANLALIN1CmdList maps each DefCmd number to a command text. The
' table is either loaded from the command file or rebuilt by InitialCommandItem, so
' InitialLANLALIN1Command must run before any CmdInput. CmdInput adds an option to the listed text
' and sends it with retries. The Get functions then strip the echoed command with
' CommandAnserCheck, parse the rest and store it, or store fixed fallbacks when a read fails.
' StatusRead calls these reads in a fixed order so the mode and ROM version are known before the
' calls that depend on them, and the display routines show what was stored.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VELNOVEX.BaseObjectString
Imports VELNOVEX.BaseVariable

Module BasLANLALIN113A

    'パラメータファイルのｶｽﾀﾑ指定
    Private Const DefFileStatus As String = "LANLALIN1 Stand Command File"
    ''' <summary>
    ''' InitialCommandItem uses DefFileStatus and DefFileVersion as the comment texts of rows 0 and
    ''' 1 when it rebuilds the table. InitialLANLALIN1Command joins DefCommandFileName to the
    ''' application folder to name the file it loads or rewrites.
    ''' </summary>
    Private Const DefFileVersion As String = "Ver.2.0.5a"
    Private Const DefCommandFileName As String = "LANLALIN1.cmd"
    ''' <summary>
    ''' Zero means success everywhere in this module: it is the good result of CmdInput, CalCmdSend,
    ''' CommandAnserCheck and SetCommandItem, and every Get function compares iRet against it.
    ''' </summary>
    Private Const DefFileOK As Short = 0
    ''' <summary>
    ''' Results of LanlalinVal.SetData. Below DefRetLine a row was read, DefFileEOF marks the last row,
    ''' and DefFileNG a failed read.
    ''' </summary>
    Private Const DefFileNG As Short = 999
    Private Const DefRetLine As Short = 99
    Private Const DefFileEOF As Short = 62

    'カンマ区切りの内，コマンドの構成要素No.
    Private Const DefListNo As Short = 0
    ''' <summary>
    ''' SetCommandItem stores the DefCommand and DefComment columns of each CSV row. ListNo comes
    ''' from the row's position through SetCmdValue, not from the file, so a row's place in the file
    ''' decides which DefCmd number it answers to.
    ''' </summary>
    Private Const DefCommand As Short = 1
    Private Const DefComment As Short = 2

    ''' <summary>
    ''' CmdInput and CalCmdSend compare the whole reply with DefCmdNG and DefCmdNO, so a reply that
    ''' only begins with these letters counts as an ordinary answer.
    ''' </summary>
    Public Const DefCmdOK As String = "OK"
    Public Const DefCmdNG As String = "NG"
    Public Const DefCmdNO As String = "NO"
    ''' <summary>
    ''' Number of sends that CmdInput and CalCmdSend allow when the reply is DefCmdNG, or when the
    ''' transport returns an error code other than 0 or 1.
    ''' </summary>
    Private Const DefReTryNo As Short = 3

    'コマンド応答形式
    Public Const DefDataReq As String = "?"
    ''' <summary>
    ''' In the default table the password rows hold asterisks. InitialLANLALIN1Command writes these
    ''' two texts into those rows in memory after each load or rebuild, so the rebuilt file does not
    ''' carry them.
    ''' </summary>
    Public Const DefSetPassCmd As String = "EWP"
    Public Const DefGetPassCmd As String = "ERP"

    '表示位置
    Private Const DefPosDisp1 As Short = 1
    Private Const DefPosDisp2 As Short = 2
    Private Const DefPosDisp3 As Short = 3

    'データセットのモード
    Private Const DefCMD_DISP_STR As Short = 0
    Private Const DefCMD_SET_STR As Short = 1

    'ステータス
    Public Const DefStsStandUp As Byte = &H1
    Public Const DefStsStandDown As Byte = &H2
    Public Const DefStsNowSetting As Byte = &H4
    Public Const DefStsNowTest As Byte = &H8
    Public Const DefStsOverLoad As Byte = &H10
    Public Const DefStsLimit2on As Byte = &H20
    Public Const DefStsLimit1on As Byte = &H40
    Public Const DefStsEMSSwon As Byte = &H80
    ''' <summary>
    ''' DefStsAlarmOn combines the upper four bits into &amp;HF0. Status And DefStsAlarmOn is
    ''' nonzero when any of DefStsEMSSwon, DefStsLimit1on, DefStsLimit2on or DefStsOverLoad is set;
    ''' a status of &amp;H41 gives &amp;H40.
    ''' </summary>
    Public Const DefStsAlarmOn As Byte = DefStsEMSSwon Or DefStsLimit1on Or DefStsLimit2on Or DefStsOverLoad

    'パネルコンディション
    Public Const DefrmCondSettingLED1 As Byte = &H1
    Public Const DefrmCondSettingLED2 As Byte = &H2
    Public Const DefrmCondSettingLED3 As Byte = &H4
    Public Const DefrmCondSettingLED4 As Byte = &H8
    Public Const DefrmCondSettingLED5 As Byte = &H10
    Public Const DefrmCondSettingLED6 As Byte = &H20
    Public Const DefrmCondSettingLED7 As Byte = &H40
    Public Const DefrmCondSettingLED8 As Byte = &H80

    'コマンド定数
    Public Const DefCmdConnect As Short = 5
    Public Const DefCmdVR As Short = 6
    Public Const DefCmdSN As Short = 7
    Public Const DefCmdMN As Short = 8
    Public Const DefCmdFS As Short = 9
    Public Const DefCmdFU As Short = 10
    Public Const DefCmdDU As Short = 11
    Public Const DefCmdF As Short = 12
    Public Const DefCmdD As Short = 13
    Public Const DefCmdX As Short = 14
    Public Const DefCmdH As Short = 15
    Public Const DefCmdS As Short = 16
    Public Const DefCmdC As Short = 17
    Public Const DefCmdFZ As Short = 18
    Public Const DefCmdDZ As Short = 19
    Public Const DefCmdKU As Short = 20
    Public Const DefCmdKD As Short = 21
    Public Const DefCmdKR As Short = 22
    Public Const DefCmdKL As Short = 23
    Public Const DefCmdKE As Short = 24
    Public Const DefCmdKS As Short = 25
    Public Const DefCmdKP As Short = 26
    Public Const DefCmdPL As Short = 27
    Public Const DefCmdAC As Short = 28
    Public Const DefCmdMC As Short = 29
    Public Const DefCmdTM As Short = 30
    Public Const DefCmdSM1000 As Short = 31
    Public Const DefCmdSM1100 As Short = DefCmdSM1000 + 1
    Public Const DefCmdSM2100 As Short = DefCmdSM1000 + 2
    Public Const DefCmdSM2200 As Short = DefCmdSM1000 + 3
    Public Const DefCmdSM2300 As Short = DefCmdSM1000 + 4
    Public Const DefCmdSM2400 As Short = DefCmdSM1000 + 5
    Public Const DefCmdSM3100 As Short = DefCmdSM1000 + 6
    Public Const DefCmdSM3200 As Short = DefCmdSM1000 + 7
    Public Const DefCmdSM4100 As Short = DefCmdSM1000 + 8
    Public Const DefCmdSM4200 As Short = DefCmdSM1000 + 9
    Public Const DefCmdSM4300 As Short = DefCmdSM1000 + 10
    Public Const DefCmdSM4400 As Short = DefCmdSM1000 + 11
    Public Const DefCmdSM5100 As Short = DefCmdSM1000 + 12
    Public Const DefCmdSM6100 As Short = DefCmdSM1000 + 13
    Public Const DefCmdSM6200 As Short = DefCmdSM1000 + 14
    Public Const DefCmdSM6300 As Short = DefCmdSM1000 + 15
    Public Const DefCmdSM6400 As Short = DefCmdSM1000 + 16
    Public Const DefCmdSM6500 As Short = DefCmdSM1000 + 17
    Public Const DefCmdSM6600 As Short = DefCmdSM1000 + 18
    Public Const DefCmdSM6700 As Short = DefCmdSM1000 + 19
    Public Const DefCmdSM7110 As Short = DefCmdSM1000 + 20
    Public Const DefCmdSM7111 As Short = DefCmdSM1000 + 21
    Public Const DefCmdSM7112 As Short = DefCmdSM1000 + 22
    Public Const DefCmdSM7120 As Short = DefCmdSM1000 + 23
    Public Const DefCmdSM7121 As Short = DefCmdSM1000 + 24
    Public Const DefCmdSM7130 As Short = DefCmdSM1000 + 25
    Public Const DefCmdSM7140 As Short = DefCmdSM1000 + 26
    Public Const DefCmdSM7150 As Short = DefCmdSM1000 + 27
    Public Const DefCmdSM7210 As Short = DefCmdSM1000 + 28
    Public Const DefCmdSM7220 As Short = DefCmdSM1000 + 29
    Public Const DefCmdSM7221 As Short = DefCmdSM1000 + 30
    Public Const DefCmdSM7222 As Short = DefCmdSM1000 + 31
    Public Const DefCmdSM7223 As Short = DefCmdSM1000 + 32
    Public Const DefCmdSM7224 As Short = DefCmdSM1000 + 33
    Public Const DefCmdSM7230 As Short = DefCmdSM1000 + 34
    Public Const DefCmdSM7231 As Short = DefCmdSM1000 + 35
    Public Const DefCmdSM7232 As Short = DefCmdSM1000 + 36
    Public Const DefCmdSM7233 As Short = DefCmdSM1000 + 37
    Public Const DefCmdSM7234 As Short = DefCmdSM1000 + 38
    Public Const DefCmdSM7240 As Short = DefCmdSM1000 + 39
    Public Const DefCmdSM7241 As Short = DefCmdSM1000 + 40
    Public Const DefCmdSM7242 As Short = DefCmdSM1000 + 41
    Public Const DefCmdSM7243 As Short = DefCmdSM1000 + 42
    Public Const DefCmdSM7244 As Short = DefCmdSM1000 + 43
    Public Const DefCmdSM7250 As Short = DefCmdSM1000 + 44
    Public Const DefCmdSM7251 As Short = DefCmdSM1000 + 45
    Public Const DefCmdSM7252 As Short = DefCmdSM1000 + 46
    Public Const DefCmdSM8110 As Short = DefCmdSM1000 + 47
    Public Const DefCmdSM8111 As Short = DefCmdSM1000 + 48
    Public Const DefCmdSM8120 As Short = DefCmdSM1000 + 49
    Public Const DefCmdSM8121 As Short = DefCmdSM1000 + 50
    Public Const DefCmdSM8130 As Short = DefCmdSM1000 + 51
    Public Const DefCmdSM8131 As Short = DefCmdSM1000 + 52
    Public Const DefCmdSM8140 As Short = DefCmdSM1000 + 53
    Public Const DefCmdSM8141 As Short = DefCmdSM1000 + 54
    Public Const DefCmdSM8142 As Short = DefCmdSM1000 + 55
    Public Const DefCmdSM8143 As Short = DefCmdSM1000 + 56
    Public Const DefCmdSM8144 As Short = DefCmdSM1000 + 57
    Public Const DefCmdSM8145 As Short = DefCmdSM1000 + 58
    ''' <summary>
    ''' Index 92 has no constant. In the default table that row holds the #HD command, so DefCmdDA1
    ''' starts at DefCmdDI + 3.
    ''' </summary>
    Public Const DefCmdDI As Short = 90
    Public Const DefCmdDO As Short = DefCmdDI + 1
    Public Const DefCmdDA1 As Short = DefCmdDI + 3
    Public Const DefCmdDA2 As Short = DefCmdDI + 4
    Public Const DefCmdRS As Short = DefCmdDI + 5
    Public Const DefCmdEWP As Short = DefCmdDI + 6
    Public Const DefCmdERP As Short = DefCmdDI + 7
    Public Const DefCmdLD As Short = DefCmdDI + 8
    Public Const DefCmdSM7160 As Short = DefCmdDI + 9
    Public Const DefCmdEW06 As Short = DefCmdDI + 10
    Public Const DefCmdSM7225 As Short = DefCmdDI + 11
    Public Const DefCmdSM7235 As Short = DefCmdDI + 12
    Public Const DefCmdSM7245 As Short = DefCmdDI + 13
    Public Const DefCmdSM8112 As Short = DefCmdDI + 14
    Public Const DefCmdSM8146 As Short = DefCmdDI + 15
    Public Const DefCmdSM7180 As Short = DefCmdDI + 16
    Public Const DefCmdSM7190 As Short = DefCmdSM7180 + 1
    Public Const DefCmdSM7191 As Short = DefCmdSM7180 + 2
    Public Const DefCmdSM7192 As Short = DefCmdSM7180 + 3
    Public Const DefCmdSM7193 As Short = DefCmdSM7180 + 4
    Public Const DefCmdSM7194 As Short = DefCmdSM7180 + 5
    Public Const DefCmdSM7195 As Short = DefCmdSM7180 + 6
    Public Const DefCmdSM7196 As Short = DefCmdSM7180 + 7
    ''' <summary>
    ''' DefCmdEND is the first filler row after the last SM7190-series command. InitialCommandItem
    ''' pads from here up to the first &lt;RS row.
    ''' </summary>
    Public Const DefCmdEND As Short = 114

    'ステータスNo(ﾌﾚｰﾑ)定数
    Public Const DefXAxis As Short = 0
    Public Const DefYAxis As Short = 1

    'モード情報
    Public Const DefModeTest As Short = 0
    Public Const DefModeSetting As Short = 1

    'OutPut(D/A変換に渡すモード)
    Public Const DefDAOutOff As Short = 0
    ''' <summary>
    ''' DefDAOutForce and DefDAOutDispl share the value 1, so DacOutSel.Voltage and
    ''' DacOutSel.Position are equal and cannot be told apart by value.
    ''' </summary>
    Public Const DefDAOutForce As Short = 1
    Public Const DefDAOutDispl As Short = 1
    Public Const DefDAOutCommand As Short = 2
    Public Enum DacOutSel As Short
        Zero = DefDAOutOff
        Voltage = DefDAOutForce
        Position = DefDAOutDispl
    End Enum

    'ROMバージョン
    Private Const DefRomV800 As String = "V800"
    Private Const DefRomV801 As String = "V801"
    Private Const DefRomV900 As String = "V900"
    Public Const DefRomV800No As Short = 0
    Public Const DefRomV900No As Short = 1

    ''' <summary>
    ''' Shared CSV reader and writer. InitialLANLALIN1Command sets its file name, SetCommandItem
    ''' reads rows through it, and CommandFileMake writes the default table back through it.
    ''' </summary>
    Public LanlalinVal As New ClsCSVLineInput


    ''' <summary>
    ''' Module-wide copy of everything read from the device. The Get functions write it, StatusRead
    ''' fills it in order, and GageInfoDisp, GageInfoDispText and CheckRomVer read it. Its Unit and
    ''' DecimalPont arrays are Nothing until Initialize is called on it.
    ''' </summary>
    Public LANLALIN1Base As LANLALIN1BaseForm

    ''' <summary>
    ''' One row of the command table: ListNo is the row index, strCommand is the text CmdInput sends
    ''' before its option, and Comment is the description kept for the file.
    ''' </summary>
    Public Structure ListForm
        Public ListNo As Integer
        Public strCommand As String
        Public Comment As String
    End Structure

    ''' <summary>
    ''' Declared with 138 rows, but InitialCommandItem and SetCommandItem replace it with ReDim.
    ''' Afterwards its size follows the rows written or loaded, plus one empty trailing row added by
    ''' SetCmdValue.
    ''' </summary>
    Public LANLALIN1CmdList(137) As ListForm 'コマンドリスト

    '------------- 基本データ機能 ------------------

    'ＦＴＮ１のステータスを構造体にセット
    Public Structure LANLALIN1BaseForm
        ''' <summary>
        ''' LANLALIN1ConnectCheck sets this to 1 or 0. StatusRead clears it after a caught runtime
        ''' error, and both display routines show the stored values only while it is nonzero.
        ''' </summary>
        Public ConnectFlg As Byte 'ステータス
        Public Status As Byte 'ステータス
        Public ConditionLED As Byte 'ステータス(Condition LED)
        Public RomVersion As String 'ROM Version
        Public ModelName As String 'MODEL NAME
        Public StandNo As Byte '機器No.
        Public Unit() As String
        Public Mode As Byte 'モード
        Public TestMode As Byte 'TEST MODE(0.廃止 1.破断 2.任意)
        Public ForceFormat As String 'Calibration画面の各項目入力表示用（xxxxx.xxx）
        Public DisplFormat As String 'データ表示用（xx.xxx or xxx.xx or xxxx.x ..）
        ''' <summary>
        ''' Decimal places for the two display formats. SetDecPoint sets index 1 from the full-scale
        ''' reply together with ForceFormat; StatusRead sets index 0 to 2 together with DisplFormat.
        ''' </summary>
        Public DecimalPont() As Short
        Public CellCh As Short 'ロードセルチャンネル
        Public Calibration As CalValueForm
        Public StandVal As HardValueForm
        ''' <summary>
        ''' Sizes Unit and DecimalPont to two elements each, indexes 0 and 1. It must run before
        ''' LANLALIN1GetFullScal, LANLALIN1GetUnit or StatusRead, which index these arrays.
        ''' </summary>
        Public Sub Initialize()
            ReDim DecimalPont(1)
            ReDim Unit(1)
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the calibration of one load-cell channel at a time. LANLALIN1GetCH1CalbVal,
    ''' LANLALIN1GetCH2CalbVal and LANLALIN1GetCH3CalbVal all write the same fields, so after
    ''' several reads only the last channel's values remain.
    ''' </summary>
    Public Structure CalValueForm
        Public FullScal As Single  'フルスケール値
        Public Zero As Integer 'ゼロ点AD値
        Public PlusFS As Integer 'プラスキャリブレーション値
        Public MinusFS As Integer 'マイナスキャリブレーション値
        Public LoadCellSens As Single 'ロードセルセンサービリティー
        Public CalUnit As Short
    End Structure
    ''' <summary>
    ''' LANLALIN1GetPassWord reads PassWord. LANLALIN1SetModelName and the D/A select functions put
    ''' it in front of their option text and mask it in their logs.
    ''' </summary>
    Public Structure HardValueForm
        Public PassWord As String
        Public SamplingRate As Single 'サンプリングレート
        Public OutPutRate As Single 'アウトプットレート
        Public DisplyRate As Short 'ディスプレイレート
        Public DACh1Select As Short
        Public DACh1ZeroPoint As Short
        Public DACh2Select As Short
        Public DACh2ZeroPoint As Short
        Public MoterPulse As Short 'モーターパルス
        Public EncoderPulse As Short 'エンコーダーパルス
        Public HoseiPulse As Short '速度補正パルス
        Public ScrewPitch As Short 'ネジピッチ
        Public ModeratingRate As Single '減速比
        Public PulleyRate As Single 'プーリー比
    End Structure

    ''' <summary>
    ''' Sends the DefCmdConnect row with no option and records whether the transport succeeded. It
    ''' returns the CmdInput result, and Connect receives 1 or 0.
    ''' </summary>
    Public Function LANLALIN1ConnectCheck( _
                     ByVal TimeOut As Short, _
                     Optional ByRef Connect As Short = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""

        'コマンドをセット
        lsCmd = ""
        iRet = CmdInput(DefCmdConnect, strBuf, TimeOut, lsCmd)

        ' Only the transport result is checked here: any reply that CmdInput accepts, other than
        ' NG or NO, counts as connected.
        If iRet = DefFileOK Then
            '応答あり
            LANLALIN1Base.ConnectFlg = 1
        Else
            LANLALIN1Base.ConnectFlg = 0 'ステータス
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        '戻り値セット(0以外ｴﾗｰ)
        Connect = LANLALIN1Base.ConnectFlg
        LANLALIN1ConnectCheck = iRet

    End Function

    ''' <summary>
    ''' Reads the ROM version with a query option and stores the stripped reply in
    ''' LANLALIN1Base.RomVersion. It sets the speed limits of gTmpSpeedItem(0) from the reply's last
    ''' characters. The text stored here later decides which rows LANLALIN1GetCellSelCh and the D/A
    ''' functions use, and what CheckRomVer returns.
    ''' </summary>
    Public Function LANLALIN1GetRomVersion(ByVal TimeOut As Short, Optional ByRef RomVer As String = "") As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short
        Dim strVer As String
        Dim strComm As String

        '戻り値初期化
        strBuf = ""

        'コマンドをセット
        strComm = DefDataReq
        strComm = "?"
        iRet = CmdInput(DefCmdVR, strBuf, TimeOut, strComm)

        ' VB's And evaluates both sides, so CommandAnserCheck runs even after a failed send. It
        ' checks that the reply starts with the sent command up to its first space and, if so,
        ' leaves only the rest in strBuf. The returned code comes from CmdInput alone, so when
        ' only the prefix check fails the fallback is stored and DefFileOK is still returned.
        If iRet = DefFileOK And CommandAnserCheck(strComm, strBuf) >= DefFileOK Then
            LANLALIN1Base.RomVersion = strBuf
            ' The speed class is the first two of the last three characters after trimming. A
            ' reply ending in "912" gives "91", and so limits of 400 and 5. Any other pair leaves
            ' gTmpSpeedItem(0) as it was.
            strVer = Right(Trim(LANLALIN1Base.RomVersion), 3)
            strVer = Mid(strVer, 1, 2)
            Select Case strVer
                Case "01" '標準機
                    gTmpSpeedItem(0).cMaxValue = 300.0#
                    gTmpSpeedItem(0).cMinValue = 5.0#
                Case "90" '高速機
                    gTmpSpeedItem(0).cMaxValue = 300.0#
                    gTmpSpeedItem(0).cMinValue = 0.1#
                Case "91" 'ボール、フェロー複合機
                    gTmpSpeedItem(0).cMaxValue = 400.0#
                    gTmpSpeedItem(0).cMinValue = 5.0#
            End Select
        Else
            LANLALIN1Base.RomVersion = ""
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & strComm
            SetMessage(strBuf1, 0, "log")
        End If
        RomVer = LANLALIN1Base.RomVersion
        LANLALIN1GetRomVersion = iRet

    End Function

    ''' <summary>
    ''' Reads the model name with a query option. On failure it stores an empty name and logs the
    ''' full command text that CmdInput wrote back into lsCmd.
    ''' </summary>
    Public Function LANLALIN1GetModelName( _
                     ByVal TimeOut As Short, _
                     Optional ByRef ModelName As String = "") As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSN, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.ModelName = strBuf
        Else
            LANLALIN1Base.ModelName = ""
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        ModelName = LANLALIN1Base.ModelName
        LANLALIN1GetModelName = iRet

    End Function

    ''' <summary>
    ''' Reads the stand number with a query option. Val gives 0 for text that is not numeric, and a
    ''' number above 255 raises an overflow error when it is stored in the Byte field.
    ''' </summary>
    Public Function LANLALIN1GetStandNo(ByVal TimeOut As Short, Optional ByRef StandNo As Byte = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdMN, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandNo = Val(strBuf)
        Else
            LANLALIN1Base.StandNo = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        StandNo = LANLALIN1Base.StandNo
        LANLALIN1GetStandNo = iRet

    End Function

    ''' <summary>
    ''' Reads the full-scale value and derives the force display format and decimal count from the
    ''' reply text, so the formatting follows the digits the device sends.
    ''' </summary>
    Public Function LANLALIN1GetFullScal(ByVal TimeOut As Short, Optional ByRef lFullScal As Single = 0.0#) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdFS, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' The decimal layout is taken from the reply text before Val discards it, so
            ' DecimalPont must already be sized by LANLALIN1BaseForm.Initialize.
            SetDecPoint(strBuf, LANLALIN1Base.ForceFormat, LANLALIN1Base.DecimalPont(1))
            LANLALIN1Base.Calibration.FullScal = Val(strBuf)
        Else
            ' On failure 500 is assumed. CStr gives "500", which SetDecPoint turns into
            ' ForceFormat "000" with DecimalPont(1) = 0.
            LANLALIN1Base.Calibration.FullScal = CSng(500)
            SetDecPoint(CStr(LANLALIN1Base.Calibration.FullScal), LANLALIN1Base.ForceFormat, LANLALIN1Base.DecimalPont(1))
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lFullScal = LANLALIN1Base.Calibration.FullScal
        LANLALIN1GetFullScal = iRet

    End Function

    ''' <summary>
    ''' Reads the force unit into Unit(DefYAxis) first, then the displacement unit into
    ''' Unit(DefXAxis), falling back to "N" and "mm". The return value is the result of the last
    ''' command sent.
    ''' </summary>
    Public Function LANLALIN1GetUnit( _
                    ByVal TimeOut As Short, _
                    Optional ByRef XUnit As String = "", _
                    Optional ByRef YUnit As String = "") As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        '取得は逆に読み込む。目的は①荷重値単位　②変位単位
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"

        iRet = CmdInput(DefCmdFU, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Unit(DefYAxis) = strBuf
        Else
            LANLALIN1Base.Unit(DefYAxis) = "N" '標準単位
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        ' The displacement unit is requested only when the force-unit send succeeded. Otherwise
        ' Unit(DefXAxis) keeps what it held before, and XUnit returns that.
        If iRet = DefFileOK Then
            'コマンドをセット
            lsCmd = DefDataReq
            lsCmd = "?"
            iRet = CmdInput(DefCmdDU, strBuf, TimeOut, lsCmd)

            If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
                LANLALIN1Base.Unit(DefXAxis) = strBuf
            Else
                LANLALIN1Base.Unit(DefXAxis) = "mm" '標準単位
                strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
                SetMessage(strBuf1, 0, "log")
            End If
        End If

        YUnit = LANLALIN1Base.Unit(DefYAxis)
        XUnit = LANLALIN1Base.Unit(DefXAxis)
        LANLALIN1GetUnit = iRet

    End Function

    ''' <summary>
    ''' Reads the mode with a query option into LANLALIN1Base.Mode. Val gives 0 for non-numeric
    ''' text, and a failure also stores 0. Both equal DefModeTest, so LANLALIN1Get7SegDispData still
    ''' sends its data command after a failed mode read.
    ''' </summary>
    Public Function LANLALIN1GetMode(ByVal TimeOut As Short, Optional ByRef lMode As Short = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdMC, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Mode = Val(strBuf)
        Else
            LANLALIN1Base.Mode = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lMode = LANLALIN1Base.Mode
        LANLALIN1GetMode = iRet

    End Function

    ''' <summary>
    ''' Reads the selected load-cell channel, trying up to five times. The stored value is one less
    ''' than the channel number, since StatusRead passes CellCh + 1 to LANLALIN1GetCalbVal; the
    ''' fallback of 1 therefore selects channel 2.
    ''' </summary>
    Public Function LANLALIN1GetCellSelCh(ByVal TimeOut As Short, Optional ByRef lCellCh As Short = 0) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short
        Dim strComm As String
        Dim elpTim As Integer

        strBuf = ""

        Do
            'コマンドをセット
            strComm = DefDataReq
            strComm = "?"
            ' ROMs whose version text contains V801 use the SM7180 row, all others the SM7210 row.
            ' Until LANLALIN1GetRomVersion has stored a version containing V801, the SM7210 row is
            ' used.
            If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
                iRet = CmdInput(DefCmdSM7180, strBuf, TimeOut, strComm)
            Else
                iRet = CmdInput(DefCmdSM7210, strBuf, TimeOut, strComm)
            End If

            If iRet = DefFileOK And CommandAnserCheck(strComm, strBuf) >= DefFileOK Then
                LANLALIN1Base.CellCh = Val(strBuf)
                Exit Do
            Else
                ' elpTim starts at 0 and grows only on a failed or rejected attempt. The loop ends
                ' on the first accepted reply, or after the fifth failure, when the fallback is
                ' stored and logged.
                elpTim = elpTim + 1
                If elpTim >= 5 Then
                    LANLALIN1Base.CellCh = 1
                    strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & strComm
                    SetMessage(strBuf1, 0, "log")
                    Exit Do
                End If

            End If
        Loop

        lCellCh = LANLALIN1Base.CellCh
        LANLALIN1GetCellSelCh = iRet

    End Function

    ''' <summary>
    ''' Writes the load-cell channel using the same V801 choice of row as LANLALIN1GetCellSelCh. The
    ''' channel number is sent as plain text after the command, and the reply is not parsed.
    ''' </summary>
    Public Function LANLALIN1SetCellSelCh(ByVal TimeOut As Short, ByVal lCellCh As Short) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short
        Dim strComm As String

        strBuf = ""
        strComm = CStr(lCellCh)

        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7180, strBuf, TimeOut, strComm)
        Else
            iRet = CmdInput(DefCmdSM7210, strBuf, TimeOut, strComm)
        End If

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & strComm
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetCellSelCh = iRet

    End Function

    ''' <summary>
    ''' Dispatches to the calibration read for channel 1, 2 or 3. Any other channel sends nothing
    ''' and returns the function's default value 0, which equals DefFileOK.
    ''' </summary>
    Public Function LANLALIN1GetCalbVal(ByVal TimeOut As Short, ByVal lChSel As Short) As Short

        Select Case lChSel
            Case 1
                LANLALIN1GetCalbVal = LANLALIN1GetCH1CalbVal(TimeOut)
            Case 2
                LANLALIN1GetCalbVal = LANLALIN1GetCH2CalbVal(TimeOut)
            Case 3
                LANLALIN1GetCalbVal = LANLALIN1GetCH3CalbVal(TimeOut)
        End Select
    End Function

    ''' <summary>
    ''' Reads the zero point, the plus and minus calibration points, and the sensitivity of channel
    ''' 1 through four commands in order. Each of the first three stops the sequence on failure,
    ''' leaving the later fields unread and none of the ByRef outputs written. A failed sensitivity
    ''' read only stores a fallback.
    ''' </summary>
    Public Function LANLALIN1GetCH1CalbVal(ByVal TimeOut As Short, _
                Optional ByRef lFs As Single = 0, _
                Optional ByRef lZero As Integer = 0, _
                Optional ByRef lPFs As Integer = 0, _
                Optional ByRef lNFs As Integer = 0, _
                Optional ByRef lCellSens As Single = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7221, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' The stripped reply is read as hexadecimal: "1A2B" becomes "&h00001A2B", which CInt
            ' converts to 6699. Text that is not hexadecimal makes CInt raise an error, which
            ' StatusRead's handler catches when it is installed.
            LANLALIN1Base.Calibration.Zero = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.Zero = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            ' Jumping to L0 skips the remaining reads and the copies into the ByRef outputs, so
            ' the caller's optional variables keep their previous values.
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7222, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.PlusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.PlusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7223, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.MinusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.MinusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7224, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' Sensitivity codes 0, 1 and 2 map to 1.0, 1.5 and 2.0. Any other code leaves
            ' LoadCellSens as it was.
            Select Case Val(strBuf)
                Case 0
                    LANLALIN1Base.Calibration.LoadCellSens = 1.0!
                Case 1
                    LANLALIN1Base.Calibration.LoadCellSens = 1.5!
                Case 2
                    LANLALIN1Base.Calibration.LoadCellSens = 2.0!
            End Select
        Else
            ' The channel 1 fallback is 1.5, while the channel 2 and 3 functions fall back to 2.0.
            LANLALIN1Base.Calibration.LoadCellSens = 1.5!
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        ' FullScal is not read here; lFs returns what LANLALIN1GetFullScal stored.
        lFs = LANLALIN1Base.Calibration.FullScal
        lZero = LANLALIN1Base.Calibration.Zero
        lPFs = LANLALIN1Base.Calibration.PlusFS
        lNFs = LANLALIN1Base.Calibration.MinusFS
        lCellSens = LANLALIN1Base.Calibration.LoadCellSens
L0:
        LANLALIN1GetCH1CalbVal = iRet

    End Function

    ''' <summary>
    ''' Channel 2 version of LANLALIN1GetCH1CalbVal. Its results overwrite the same
    ''' LANLALIN1Base.Calibration fields, and a failed sensitivity read falls back to 2.0.
    ''' </summary>
    Public Function LANLALIN1GetCH2CalbVal(ByVal TimeOut As Short, _
                Optional ByRef lFs As Single = 0, _
                Optional ByRef lZero As Integer = 0, _
                Optional ByRef lPFs As Integer = 0, _
                Optional ByRef lNFs As Integer = 0, _
                Optional ByRef lCellSens As Single = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short


        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7231, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' Same steps and jumps as LANLALIN1GetCH1CalbVal, using the CH2 commands SM7231 to SM7234.
            LANLALIN1Base.Calibration.Zero = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.Zero = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7232, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.PlusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.PlusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7233, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.MinusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.MinusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7234, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            Select Case Val(strBuf)
                Case 0
                    LANLALIN1Base.Calibration.LoadCellSens = 1.0!
                Case 1
                    LANLALIN1Base.Calibration.LoadCellSens = 1.5!
                Case 2
                    LANLALIN1Base.Calibration.LoadCellSens = 2.0!
            End Select
        Else
            LANLALIN1Base.Calibration.LoadCellSens = 2.0!
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lFs = LANLALIN1Base.Calibration.FullScal
        lZero = LANLALIN1Base.Calibration.Zero
        lPFs = LANLALIN1Base.Calibration.PlusFS
        lNFs = LANLALIN1Base.Calibration.MinusFS
        lCellSens = LANLALIN1Base.Calibration.LoadCellSens
L0:

        LANLALIN1GetCH2CalbVal = iRet

    End Function

    ''' <summary>
    ''' Channel 3 version. It shares the Calibration fields with the other two channels and also
    ''' falls back to a sensitivity of 2.0.
    ''' </summary>
    Public Function LANLALIN1GetCH3CalbVal(ByVal TimeOut As Short, _
                Optional ByRef lFs As Single = 0, _
                Optional ByRef lZero As Integer = 0, _
                Optional ByRef lPFs As Integer = 0, _
                Optional ByRef lNFs As Integer = 0, _
                Optional ByRef lCellSens As Single = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7241, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' Same steps and jumps as LANLALIN1GetCH1CalbVal, using the CH3 commands SM7241 to SM7244.
            LANLALIN1Base.Calibration.Zero = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.Zero = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7242, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.PlusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.PlusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7243, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.Calibration.MinusFS = CInt("&h0000" & strBuf)
        Else
            LANLALIN1Base.Calibration.MinusFS = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM7244, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            Select Case Val(strBuf)
                Case 0
                    LANLALIN1Base.Calibration.LoadCellSens = 1.0!
                Case 1
                    LANLALIN1Base.Calibration.LoadCellSens = 1.5!
                Case 2
                    LANLALIN1Base.Calibration.LoadCellSens = 2.0!
            End Select
        Else
            LANLALIN1Base.Calibration.LoadCellSens = 2.0!
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lFs = LANLALIN1Base.Calibration.FullScal
        lZero = LANLALIN1Base.Calibration.Zero
        lPFs = LANLALIN1Base.Calibration.PlusFS
        lNFs = LANLALIN1Base.Calibration.MinusFS
        lCellSens = LANLALIN1Base.Calibration.LoadCellSens
L0:

        LANLALIN1GetCH3CalbVal = iRet

    End Function

    ''' <summary>
    ''' Maps the sampling code from the SM8110 reply to SamplingRate and OutPutRate. SamplingRate is
    ''' 2 to the power of the code, and OutPutRate is SamplingRate / 1000 except at code 0, which
    ''' keeps 0.002. Code 3 gives 8 and 0.008, both shown as 8 mS by the display routines. Codes
    ''' outside 0 to 6 change nothing.
    ''' </summary>
    Public Sub SetSampleRate(ByVal cNo As Short)
        Select Case cNo
            Case 0
                LANLALIN1Base.StandVal.SamplingRate = 1.0! 'CmdOp = "0"
                LANLALIN1Base.StandVal.OutPutRate = 0.002 'CmdOp = "0"
            Case 1
                LANLALIN1Base.StandVal.SamplingRate = 2.0! 'CmdOp = "1"
                LANLALIN1Base.StandVal.OutPutRate = 0.002 'CmdOp = "1"
            Case 2
                LANLALIN1Base.StandVal.SamplingRate = 4.0! 'CmdOp = "2"
                LANLALIN1Base.StandVal.OutPutRate = 0.004 'CmdOp = "2"
            Case 3
                LANLALIN1Base.StandVal.SamplingRate = 8.0! 'CmdOp = "3"
                LANLALIN1Base.StandVal.OutPutRate = 0.008 'CmdOp = "3"
            Case 4
                LANLALIN1Base.StandVal.SamplingRate = 16.0! 'CmdOp = "4"
                LANLALIN1Base.StandVal.OutPutRate = 0.016 'CmdOp = "4"
            Case 5
                LANLALIN1Base.StandVal.SamplingRate = 32.0! 'CmdOp = "5"
                LANLALIN1Base.StandVal.OutPutRate = 0.032 'CmdOp = "5"
            Case 6
                LANLALIN1Base.StandVal.SamplingRate = 64.0! 'CmdOp = "6"
                LANLALIN1Base.StandVal.OutPutRate = 0.064 'CmdOp = "6"
        End Select
    End Sub
    ''' <summary>
    ''' Reads the sampling code and applies it through SetSampleRate. Val of non-numeric text gives
    ''' code 0.
    ''' </summary>
    Public Function LANLALIN1GetSamplingRate(ByVal TimeOut As Short, Optional ByRef lSamplRate As Single = 0.0#) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8110, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            SetSampleRate(CShort(Val(strBuf)))
        Else
            ' The fallback sets only SamplingRate, to 0.1; OutPutRate keeps its previous value.
            LANLALIN1Base.StandVal.SamplingRate = 0.1
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lSamplRate = LANLALIN1Base.StandVal.SamplingRate
        LANLALIN1GetSamplingRate = iRet

    End Function

    ''' <summary>
    ''' Display-rate codes 0 to 4 map to 50, 100, 200, 500 and 1000. Other codes leave DisplyRate
    ''' unchanged, and a failed read stores 500. The Short field is returned through a Single
    ''' parameter.
    ''' </summary>
    Public Function LANLALIN1GetDisplyRate(ByVal TimeOut As Short, Optional ByRef lDisplyRate As Single = 0.0#) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short


        '戻り値初期化
        strBuf = ""

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8111, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then

            Select Case Val(strBuf)
                Case 0
                    LANLALIN1Base.StandVal.DisplyRate = 50
                Case 1
                    LANLALIN1Base.StandVal.DisplyRate = 100
                Case 2
                    LANLALIN1Base.StandVal.DisplyRate = 200
                Case 3
                    LANLALIN1Base.StandVal.DisplyRate = 500
                Case 4
                    LANLALIN1Base.StandVal.DisplyRate = 1000
            End Select
        Else
            LANLALIN1Base.StandVal.DisplyRate = 500
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lDisplyRate = LANLALIN1Base.StandVal.DisplyRate
        LANLALIN1GetDisplyRate = iRet

    End Function

    ''' <summary>
    ''' Reads the D/A channel 1 source selection and zero point. V801 ROMs use the SM7193 and SM7194
    ''' rows, others SM8120 and SM8121. A failure in either read stores a fallback and skips the
    ''' ByRef outputs.
    ''' </summary>
    Public Function LANLALIN1GetDACh1( _
                ByVal TimeOut As Short, _
                Optional ByRef lDASel As Short = 0, _
                Optional ByRef lDAZeroP As Short = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7193, strBuf, TimeOut, lsCmd)
        Else
            iRet = CmdInput(DefCmdSM8120, strBuf, TimeOut, lsCmd)
        End If

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.DACh1Select = Val(strBuf)
        Else
            LANLALIN1Base.StandVal.DACh1Select = 1
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7194, strBuf, TimeOut, lsCmd)
        Else
            iRet = CmdInput(DefCmdSM8121, strBuf, TimeOut, lsCmd)
        End If

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' The zero point arrives as hexadecimal text, and Val reads it through the "&h"
            ' prefix, so "800" becomes 2048. LANLALIN1SetOutputDA1 and LANLALIN1SetOutputDA2 also
            ' send their values as hex text.
            LANLALIN1Base.StandVal.DACh1ZeroPoint = CShort(Val("&h" & strBuf))
        Else
            LANLALIN1Base.StandVal.DACh1ZeroPoint = 1661 '&H67D
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If

        lDASel = LANLALIN1Base.StandVal.DACh1Select
        lDAZeroP = LANLALIN1Base.StandVal.DACh1ZeroPoint
L0:
        LANLALIN1GetDACh1 = iRet

    End Function

    ''' <summary>
    ''' Channel 2 counterpart using SM7195 and SM7196, or SM8130 and SM8131. Unlike channel 1, a
    ''' failed zero-point read stores its fallback and still fills both ByRef outputs; only a failed
    ''' selection read skips them.
    ''' </summary>
    Public Function LANLALIN1GetDACh2( _
                ByVal TimeOut As Short, _
                Optional ByRef lDASel As Short = 0, _
                Optional ByRef lDAZeroP As Short = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7195, strBuf, TimeOut, lsCmd)
        Else
            iRet = CmdInput(DefCmdSM8130, strBuf, TimeOut, lsCmd)
        End If

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.DACh2Select = Val(strBuf)
        Else
            LANLALIN1Base.StandVal.DACh2Select = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7196, strBuf, TimeOut, lsCmd)
        Else
            iRet = CmdInput(DefCmdSM8131, strBuf, TimeOut, lsCmd)
        End If

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.DACh2ZeroPoint = CShort(Val("&h" & strBuf))
        Else
            LANLALIN1Base.StandVal.DACh2ZeroPoint = 1661 '&H67D
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lDASel = LANLALIN1Base.StandVal.DACh2Select
        lDAZeroP = LANLALIN1Base.StandVal.DACh2ZeroPoint
L0:
        LANLALIN1GetDACh2 = iRet

    End Function

    ''' <summary>
    ''' Reads the motor, encoder and correction pulse counts in turn; the first two stop the
    ''' sequence on failure. CShort raises an overflow error for replies above 32767.
    ''' </summary>
    Public Function LANLALIN1GetAllPulse(ByVal TimeOut As Short, _
                    Optional ByRef lMoterPulse As Short = 0, _
                    Optional ByRef lEncoderPulse As Short = 0, _
                    Optional ByRef lHoseiPulse As Short = 0) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8140, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.MoterPulse = CShort(Val(strBuf))
        Else
            LANLALIN1Base.StandVal.MoterPulse = 12800
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8141, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.EncoderPulse = CShort(Val(strBuf))
        Else
            LANLALIN1Base.StandVal.EncoderPulse = 400
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8142, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.HoseiPulse = CShort(Val(strBuf))
        Else
            LANLALIN1Base.StandVal.HoseiPulse = 400
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lMoterPulse = LANLALIN1Base.StandVal.MoterPulse
        lEncoderPulse = LANLALIN1Base.StandVal.EncoderPulse
        lHoseiPulse = LANLALIN1Base.StandVal.HoseiPulse
L0:
        LANLALIN1GetAllPulse = iRet

    End Function

    ''' <summary>
    ''' Reads screw pitch, reduction ratio and pulley ratio as selection codes and converts each
    ''' through a fixed table. A code outside its table leaves the field unchanged. A failure in
    ''' either of the first two reads stores a fallback and skips the outputs.
    ''' </summary>
    Public Function LANLALIN1GetHradSet( _
                    ByVal TimeOut As Short, _
                    Optional ByRef lScrewPitch As Short = 0, _
                    Optional ByRef lModeratingRate As Single = 0.0#, _
                    Optional ByRef lPulleyRate As Single = 0.0#) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8143, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            ' Pitch codes 0 to 4 map to 2, 3, 4, 5 and 20. A reply of "2" stores 4, the same value
            ' the failure branch uses.
            Select Case Val(strBuf)
                Case 0 : LANLALIN1Base.StandVal.ScrewPitch = 2
                Case 1 : LANLALIN1Base.StandVal.ScrewPitch = 3
                Case 2 : LANLALIN1Base.StandVal.ScrewPitch = 4
                Case 3 : LANLALIN1Base.StandVal.ScrewPitch = 5
                Case 4 : LANLALIN1Base.StandVal.ScrewPitch = 20 'Length/Rev of HTM large stand
            End Select
        Else
            LANLALIN1Base.StandVal.ScrewPitch = 4
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If

        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8144, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            '今迄逆にしてあったのを変更
            Select Case Val(strBuf)
                Case 0 : LANLALIN1Base.StandVal.ModeratingRate = 1 '減速なし
                Case 1 : LANLALIN1Base.StandVal.ModeratingRate = 0.5 '1/2
                Case 2 : LANLALIN1Base.StandVal.ModeratingRate = 0.2 '1/5
                Case 3 : LANLALIN1Base.StandVal.ModeratingRate = 0.1 '1/10
            End Select
        Else
            LANLALIN1Base.StandVal.ModeratingRate = 0.1
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
            GoTo L0
        End If
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdSM8145, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            '今迄逆にしてあったのを変更
            Select Case Val(strBuf)
                Case 0 : LANLALIN1Base.StandVal.PulleyRate = 1 '1/1 減速なし
                Case 1 : LANLALIN1Base.StandVal.PulleyRate = 0.5 '1/2
                Case 2 : LANLALIN1Base.StandVal.PulleyRate = 0.2 '1/5
                Case 3 : LANLALIN1Base.StandVal.PulleyRate = 0.1 '1/10
            End Select
        Else
            LANLALIN1Base.StandVal.PulleyRate = 0.1
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        lScrewPitch = LANLALIN1Base.StandVal.ScrewPitch
        lModeratingRate = LANLALIN1Base.StandVal.ModeratingRate
        lPulleyRate = LANLALIN1Base.StandVal.PulleyRate
L0:
        LANLALIN1GetHradSet = iRet

    End Function

    ''' <summary>
    ''' Reads the password with the ERP row. LANLALIN1SetModelName and the D/A select functions
    ''' later send the stored value in front of their data and mask it in their logs.
    ''' </summary>
    Public Function LANLALIN1GetPassWord(ByVal TimeOut As Short, Optional ByRef lPass As String = "") As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdERP, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            LANLALIN1Base.StandVal.PassWord = strBuf
        Else
            LANLALIN1Base.StandVal.PassWord = "000001" 'PasswordNo. = 000001
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lPass = LANLALIN1Base.StandVal.PassWord
        LANLALIN1GetPassWord = iRet

    End Function

    '------------- ＦＴＮ１のコマンド送信結果の計算機への収納結果に関する処理（eg.CH1の戻り値をCH2へ収納する処理）

    '''''''''''''''''''''''''''''''''''''
    'ＦＴＮ１のコマンドをセット
    '''''''''''''''''''''''''''''''''''''


    '//////////////////////////////////////////////////////////////////////////////
    '   NAME        :LANLALIN1SetPassWord
    '
    '   Description :パスワードを設定する
    '   Parameter   :[in]lPass パスワードNo
    '   Return      :0               正常
    '//////////////////////////////////////////////////////////////////////////////
    '
    Public Function LANLALIN1SetPassWord( _
                     ByVal TimeOut As Short, _
                     ByVal lPass As String) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        'パスワードは単に６桁の数字
        lPass = VB6.Format(lPass, "000000")
        ' After padding, "12" becomes "000012". CmdInput then overwrites lPass with the whole
        ' command, password included, which is why the error log below builds its text from the
        ' table row and a mask instead of from lPass.
        iRet = CmdInput(DefCmdEWP, strBuf, TimeOut, lPass)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & LANLALIN1GetCommandStr(DefCmdEWP) & "******"
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetPassWord = iRet

    End Function

    ''' <summary>
    ''' Writes the model name behind the stored password. The error log replaces the password with
    ''' asterisks.
    ''' </summary>
    Public Function LANLALIN1SetModelName(ByVal TimeOut As Short, ByVal lno As String) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        ' The format gives a leading space and eight character positions filled left to right, so
        ' "AB" becomes a space, "AB" and six spaces.
        lno = VB6.Format(lno, " !@@@@@@@@")

        ' No separator is added here; the leading space from the format separates the password
        ' from the name.
        lsCmd = LANLALIN1Base.StandVal.PassWord & lno

        iRet = CmdInput(DefCmdSN, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & Replace(lsCmd, LANLALIN1Base.StandVal.PassWord, "******")
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetModelName = iRet

    End Function

    ''' <summary>
    ''' Writes the stand number padded to two digits, so "5" is sent as "05". No password is added.
    ''' </summary>
    Public Function LANLALIN1SetStandNo(ByVal TimeOut As Short, ByVal lno As String) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        lno = VB6.Format(lno, "00")
        lsCmd = lno
        iRet = CmdInput(DefCmdMN, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetStandNo = iRet

    End Function

    Public Function LANLALIN1SetPanelRock(ByVal TimeOut As Short, ByVal lRock As Short) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""

        '0 or Other to lock system is set,1 for removing lock
        If lRock = 1 Then 'Removing lock
            lRock = 0
        Else
            lRock = 1 'Lock system
        End If
        ' After the inversion the option is a single digit; a caller passing 1 sends the PL row
        ' followed by "0".
        lsCmd = CStr(lRock)

        iRet = CmdInput(DefCmdPL, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetPanelRock = iRet

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   概要      :コマンド応答の前半部分のチェック
    '   入力      :lCmd   チェックするコマンド／レシーブバッファ
    '   出力      :ステータス
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    Private Function CommandAnserCheck(ByVal lCmd As String, ByRef lbuf As String) As Short

        'Command Response Start  =     " "
        Dim iRet As Short
        Dim iSpace As Short
        Dim i As Short

        ' Compares the reply with the sent command up to, but not including, the command's first
        ' space. With "#VR ?" sent, "#VR V801" passes and leaves "V801" in lbuf. When the command
        ' has no space, the loop does not run, iRet stays 0 and the whole reply is only trimmed.
        iSpace = CShort(InStr(lCmd, " "))
        For i = 1 To iSpace - 1
            If Left(lCmd, i) = Left(lbuf, i) Then
                iRet = DefFileOK
            Else
                iRet = -1
                ' Setting i to iSpace ends the loop after the first mismatch, so iRet stays -1.
                i = iSpace
            End If
        Next
        If iRet = DefFileOK Then
            ' Only an accepted reply is cut down; after a mismatch lbuf keeps the full reply text.
            lbuf = Trim(Mid(lbuf, iSpace + 1))
        End If

        CommandAnserCheck = iRet

    End Function

    ''' <summary>
    ''' Sends a key row with no option, and every key function below goes through here. The reply is
    ''' not examined beyond CmdInput's NG and NO checks.
    ''' </summary>
    Private Function SendKeyCmd( _
                     ByVal CmNo As Short, _
                     ByVal TimeOut As Short) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        lsCmd = ""
        iRet = CmdInput(CmNo, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")

        End If
        SendKeyCmd = iRet

    End Function

    ''' <summary>
    ''' Sends the AC row with rsNo as the option. CmdInput replaces rsNo with the full command text,
    ''' so the log shows the whole command.
    ''' </summary>
    Public Function SendDataClearCmd(ByVal rsNo As String, ByVal TimeOut As Short) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        iRet = CmdInput(DefCmdAC, strBuf, TimeOut, rsNo)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & rsNo
            SetMessage(strBuf1, 0, "log")
        End If

        SendDataClearCmd = iRet

    End Function

    ''' <summary>
    ''' Sends the RS row with rsNo as the option. As with SendDataClearCmd, the log shows the full
    ''' command that CmdInput wrote back.
    ''' </summary>
    Public Function SendReturnStatusCmd(ByVal rsNo As String, ByVal TimeOut As Short) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""

        iRet = CmdInput(DefCmdRS, strBuf, TimeOut, rsNo)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & rsNo
            SetMessage(strBuf1, 0, "log")
        End If

        SendReturnStatusCmd = iRet

    End Function

    ''' <summary>
    ''' Each key function sends one fixed row from the table through SendKeyCmd and returns its
    ''' result.
    ''' </summary>
    Public Function LANLALIN1ForceZeroKey( _
                    ByVal TimeOut As Short _
                    ) As Short
        LANLALIN1ForceZeroKey = SendKeyCmd(DefCmdFZ, TimeOut)
    End Function

    Public Function LANLALIN1DisplZeroKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1DisplZeroKey = SendKeyCmd(DefCmdDZ, TimeOut)
    End Function

    Public Function LANLALIN1CursolUpKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1CursolUpKey = SendKeyCmd(DefCmdKU, TimeOut)
    End Function

    Public Function LANLALIN1CursolDownKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1CursolDownKey = SendKeyCmd(DefCmdKD, TimeOut)
    End Function

    Public Function LANLALIN1CursolRightKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1CursolRightKey = SendKeyCmd(DefCmdKR, TimeOut)
    End Function

    Public Function LANLALIN1CursolLeftKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1CursolLeftKey = SendKeyCmd(DefCmdKL, TimeOut)
    End Function

    Public Function LANLALIN1CursolEnterKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1CursolEnterKey = SendKeyCmd(DefCmdKE, TimeOut)
    End Function

    Public Function LANLALIN1TestStartKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1TestStartKey = SendKeyCmd(DefCmdKS, TimeOut)
    End Function

    Public Function LANLALIN1TestStopKey(ByVal TimeOut As Short _
            ) As Short
        LANLALIN1TestStopKey = SendKeyCmd(DefCmdKP, TimeOut)
    End Function

    ''' <summary>
    ''' Derives a display format and a decimal count from a number held as text. It counts the
    ''' integer digits between the sign and the point and the digits after the point, then builds a
    ''' zero-padded format. For "+012.34" the sign is at 1 and the point at 5, giving "000" plus
    ''' ".00", with lDecp = 2.
    ''' </summary>
    Private Sub SetDecPoint(ByVal lbuf As String, ByRef lFormat As String, Optional ByRef lDecp As Short = 0)

        Dim iLen As Short
        Dim i As Short

        iLen = CShort(Len(lbuf))

        ' Without a point the whole text counts as integer digits. "500" sets lDecp to 3, which
        ' leads to "00" and then "0", so "000" with 0 decimals. Only an empty string leaves lDecp
        ' at 0.
        lDecp = CShort(InStr(lbuf, "."))   'get dec. point
        If lDecp = 0 Then
            lDecp = iLen
        End If

        i = CShort(InStr(lbuf, "+"))   'get sign Position
        If i = 0 Then
            i = CShort(InStr(lbuf, "-"))
        End If

        If lDecp <> 0 Then
            ' i becomes the number of integer digits. More than four digits give an empty integer
            ' part, so "12345.6" ends as ".0".
            i = lDecp - 1 - i
            Select Case i                      'digit positon of string
                Case 1
                    lFormat = "0"
                Case 2
                    lFormat = "00"
                Case 3
                    lFormat = "000"
                Case 4
                    lFormat = "0000"
                Case Else
                    lFormat = ""
            End Select

            ' lDecp becomes the number of characters after the point. More than four replaces the
            ' whole format with "00000", while lDecp keeps the real count.
            lDecp = iLen - lDecp
            Select Case lDecp
                Case 0
                    lFormat = lFormat & "0"
                Case 1
                    lFormat = lFormat & ".0"
                Case 2
                    lFormat = lFormat & ".00"
                Case 3
                    lFormat = lFormat & ".000"
                Case 4
                    lFormat = lFormat & ".0000"
                Case Else
                    lFormat = "00000"
            End Select
        Else
            ' Reached only for an empty input: the format becomes "000000" and lDecp stays 0.
            lFormat = "000000"
        End If

    End Sub

    '////////////////////////////////////////////////////////////////////////////
    '   概要        : 7SEGDispInData（7セグディスプレイに表示されている荷重、変位値の取得）
    '   入力        : lRetData[out] 応答データの戻り
    '               : TimeOut[in] 応答までの待ち時間
    '   出力        :　7SEGDispInData（成功時は、7セグディスプレイに表示されている荷重、変位値を返す）
    '////////////////////////////////////////////////////////////////////////////
    Public Function LANLALIN1Get7SegDispData(ByVal TimeOut As Short, ByRef lData As lDataForm, _
                ByVal lsCmd As String) As Short
        ' Static, so the last reply is kept between calls. When the mode is not DefModeTest, no
        ' command is sent and the values parsed below come from an earlier call's reply.
        Static strBuf As String
        Dim strBuf1 As String
        Dim iRet As Short

        ' Every call first asks the device for its mode, so each update costs two commands. The
        ' mode read's result is not checked, and its fallback of 0 lets the data command go out.
        LANLALIN1GetMode(TimeOut)
        If LANLALIN1Base.Mode = DefModeTest Then
            iRet = CmdInput(DefCmdX, strBuf, TimeOut, lsCmd)

            If iRet = DefFileOK Then
            Else
                strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
                SetMessage(strBuf1, 0, "log")
                '                想定外の状態　エラー　リターン0Force,0Displ
            End If
        End If

        ' The reply is fixed width, with force in the first 7 characters and displacement in the
        ' last 7, e.g. "+012.34 +005.67". Text that is not a number, or an empty buffer, gives 0.
        lData.Force = CSng(Val(Trim(Left(strBuf, 7))))
        lData.Displ = CSng(Val(Trim(Right(strBuf, 7))))

        ' When the mode is not DefModeTest, iRet is never assigned, so the function returns 0
        ' together with the earlier values.
        LANLALIN1Get7SegDispData = iRet
    End Function

    ''' <summary>
    ''' Reads the status byte as hexadecimal from the whole reply, without the prefix check. "41"
    ''' gives &amp;H41, with DefStsLimit1on and DefStsStandUp set, and a value above FF raises an
    ''' overflow error in CByte.
    ''' </summary>
    Public Function LANLALIN1GetStatus( _
        ByVal TimeOut As Short, _
        Optional ByRef lStatus As Byte = 0 _
        ) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short
        ' prvStatus survives between calls. On success it takes the value held before this read;
        ' on failure Status is set back to it. A failure therefore restores the value from before
        ' the last successful read: reads of &H01 and &H05 followed by a failure leave Status at
        ' &H01.
        Static prvStatus As Byte

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = ""
        iRet = CmdInput(DefCmdS, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
            prvStatus = LANLALIN1Base.Status
            LANLALIN1Base.Status = CByte(Val("&H" & strBuf))
        Else
            LANLALIN1Base.Status = prvStatus
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lStatus = LANLALIN1Base.Status
        LANLALIN1GetStatus = iRet

    End Function

    ''' <summary>
    ''' Reads the condition LED byte as hexadecimal from the whole reply, without the prefix check,
    ''' into LANLALIN1Base.ConditionLED.
    ''' </summary>
    Public Function LANLALIN1GetCondition( _
        ByVal TimeOut As Short, _
        Optional ByRef lCondition As Byte = 0 _
        ) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short
        Static prvStatus As Byte

        '戻り値初期化
        strBuf = ""
        lsCmd = ""
        iRet = CmdInput(DefCmdC, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
            prvStatus = LANLALIN1Base.ConditionLED
            ' Same rollback rule as LANLALIN1GetStatus. This Static prvStatus is separate from the one
            ' there.
            LANLALIN1Base.ConditionLED = CByte(Val("&H" & strBuf))
        Else
            LANLALIN1Base.ConditionLED = prvStatus
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        lCondition = LANLALIN1Base.ConditionLED

        LANLALIN1GetCondition = CShort(iRet)

    End Function

    ''' <summary>
    ''' Reads the digital input byte from the stripped reply as hexadecimal, so "0F" gives 15. A
    ''' failure returns 0 in lDin.
    ''' </summary>
    Public Function LANLALIN1GetInputIO(ByVal TimeOut As Short, ByRef lDin As Byte) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        '戻り値初期化
        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        iRet = CmdInput(DefCmdDI, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            lDin = CByte(Val("&H" & strBuf))
        Else
            lDin = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        LANLALIN1GetInputIO = iRet

    End Function

    '////////////////////////////////////////////////////////////////////////////
    '   概要        : LANLALIN1GetOutputIO（D/Aに出す値の取得）
    '   入力        : lDout[out] 成功なら、D/Aに出す値を返す。
    '               : TimeOut[in] 応答までの待ち時間
    '   出力        : D/Aに出す値 ---- 成功
    '   備考        : NG+ERROR NO
    '////////////////////////////////////////////////////////////////////////////
    Public Function LANLALIN1GetOutputIO(ByVal TimeOut As Short, ByRef lDout As Byte) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        'コマンドをセット
        lsCmd = DefDataReq
        lsCmd = "?"
        ' Queries the same DO row that LANLALIN1SetOutputIO writes and parses the stripped reply
        ' as hexadecimal; a failure returns 0.
        iRet = CmdInput(DefCmdDO, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK And CommandAnserCheck(lsCmd, strBuf) >= DefFileOK Then
            lDout = CByte(Val("&H" & strBuf))
        Else
            lDout = 0
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1GetOutputIO = iRet

    End Function

    '////////////////////////////////////////////////////////////////////////////
    '   概要        : LANLALIN1SetOutputIO（D/Aに値を送る）
    '   入力        : lDout[out] D/Aに出力する値を渡す
    '               : TimeOut[in] 応答までの待ち時間
    '   出力        : ERROR NO
    '////////////////////////////////////////////////////////////////////////////
    Public Function LANLALIN1SetOutputIO(ByVal TimeOut As Short, ByVal lDout As Byte) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        ' The byte is sent as two hex digits, so 10 becomes "0A" and 255 becomes "FF".
        lsCmd = Hex(lDout).PadLeft(2, "0"c) 'Data out is hex
        iRet = CmdInput(DefCmdDO, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If

        LANLALIN1SetOutputIO = iRet

    End Function

    '     Mode 0:Displ
    '          1:command
    '          2:analog out
    Public Function LANLALIN1SetOutputSelectDA1( _
                     ByVal TimeOut As Short, _
                     ByVal lDNo As Short) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short
        Dim strComm As String

        strBuf = ""

        'コマンドをセット
        strComm = LANLALIN1Base.StandVal.PassWord & " "
        ' The option is the stored password, a space and the selection code. The log swaps the
        ' password for asterisks.
        strComm = strComm & CStr(lDNo)

        ' Writes to the same pair of rows that LANLALIN1GetDACh1 reads, so both depend on the same
        ' stored RomVersion.
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7193, strBuf, TimeOut, strComm)
        Else
            iRet = CmdInput(DefCmdSM8120, strBuf, TimeOut, strComm)
        End If

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & Replace(strComm, LANLALIN1Base.StandVal.PassWord, "******")
            SetMessage(strBuf1, 0, "log")
        End If
        LANLALIN1SetOutputSelectDA1 = iRet

    End Function

    Public Function LANLALIN1SetOutputDA1(ByVal TimeOut As Short, ByVal lDout As Short) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        ' The D/A value is sent as at least three hex digits: 1661 becomes "67D" and 5 becomes
        ' "005". Values above 4095 give four digits, and a negative Short gives its
        ' two's-complement form, such as "FFFF" for -1.
        lsCmd = Hex(lDout).PadLeft(3, "0"c)
        iRet = CmdInput(DefCmdDA1, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        LANLALIN1SetOutputDA1 = iRet

    End Function

    Public Function LANLALIN1SetOutputSelectDA2( _
                     ByVal TimeOut As Short, _
                     ByVal lDNo As Short) As Short

        Dim strBuf, strBuf1 As String
        Dim iRet As Short
        Dim strComm As String

        strBuf = ""

        'コマンドをセット
        strComm = LANLALIN1Base.StandVal.PassWord & " "
        strComm = strComm & CStr(lDNo)

        ' Same password prefix and V801 choice as channel 1, here between SM7195 and SM8130, the
        ' rows LANLALIN1GetDACh2 reads.
        If InStr(1, LANLALIN1Base.RomVersion, DefRomV801, CompareMethod.Text) Then
            iRet = CmdInput(DefCmdSM7195, strBuf, TimeOut, strComm)
        Else
            iRet = CmdInput(DefCmdSM8130, strBuf, TimeOut, strComm)
        End If

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & Replace(strComm, LANLALIN1Base.StandVal.PassWord, "******")
            SetMessage(strBuf1, 0, "log")
        End If
        LANLALIN1SetOutputSelectDA2 = iRet

    End Function

    Public Function LANLALIN1SetOutputDA2(ByVal TimeOut As Short, ByVal lDout As Short) As Short

        Dim lsCmd, strBuf, strBuf1 As String
        Dim iRet As Short

        strBuf = ""
        ' Same three-digit hex form as LANLALIN1SetOutputDA1, sent with the DA2 row.
        lsCmd = Hex(lDout).PadLeft(3, "0"c)
        iRet = CmdInput(DefCmdDA2, strBuf, TimeOut, lsCmd)

        If iRet = DefFileOK Then
        Else
            strBuf1 = ErrMsg(iRet).StrMessage & " : Command : " & lsCmd
            SetMessage(strBuf1, 0, "log")
        End If
        LANLALIN1SetOutputDA2 = iRet

    End Function

    '****************************************************************
    '   概要      : LANLALIN1からの各ステータスを送ってもらう
    '   入力      : TimeOut 応答待ち時間
    '****************************************************************
    Public Function StatusRead(ByVal TimeOut As Short) As Short

        Dim strBuf As String
        Dim iRet As Short

        ' The error handler is installed only when GFlg.Debug is 0. With debugging on, a runtime
        ' error such as a failed hex conversion goes up to the caller instead of reaching L1.
        If GFlg.Debug = 0 Then
            On Error GoTo L1
        End If

        '   Debug Set for don't exit Pgm.
        iRet = LANLALIN1ConnectCheck(TimeOut)
        ' Each checked step ends the sequence at its first failed send, leaving the later fields
        ' of LANLALIN1Base as they were.
        If iRet <> DefFileOK Then
            GoTo L1
        End If


        iRet = LANLALIN1GetMode(TimeOut)  ' Getting the mode must be before getting DisplyStatus
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        ' The ROM version must be read before LANLALIN1GetCellSelCh, the D/A reads and CheckRomVer,
        ' which choose commands or speed limits from it.
        iRet = LANLALIN1GetRomVersion(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetModelName(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetStandNo(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetFullScal(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetCellSelCh(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If


        ' CellCh + 1 turns the stored value into a channel number, so 0 selects channel 1. The
        ' result is not checked, because the next call overwrites iRet.
        iRet = LANLALIN1GetCalbVal(TimeOut, LANLALIN1Base.CellCh + 1)

        'Backlash correction should be done before gettting moter&encoder pulse
        iRet = LANLALIN1GetUnit(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If


        iRet = LANLALIN1GetSamplingRate(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetDisplyRate(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        ' Neither D/A result is checked; a failure stores fallbacks and the sequence continues.
        iRet = LANLALIN1GetDACh1(TimeOut)

        iRet = LANLALIN1GetDACh2(TimeOut)

        iRet = LANLALIN1GetAllPulse(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetHradSet(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        iRet = LANLALIN1GetPassWord(TimeOut)
        If iRet <> DefFileOK Then
            GoTo L1
        End If

        ' The ROM version chooses the speed table. V800 and V801 take gTmpSpeedItem(0), whose
        ' limits LANLALIN1GetRomVersion set; V900 and any other version take gTmpSpeedItem(1).
        If CheckRomVer() = 0 Then
            lVal.SpeedItem = gTmpSpeedItem(0)
        Else
            lVal.SpeedItem = gTmpSpeedItem(1)
        End If

' L1 is reached after the last step, after any failed step and, with the handler installed, after
' a runtime error, so the display format below is set on every path.
L1:

        '
        '   7セグ表示フォーマットの初期化         2年生忘れ物
        '
        LANLALIN1Base.DisplFormat = "000.00"
        LANLALIN1Base.DecimalPont(0) = 2
        '
        '   Connectをとれない場合
        '
        If Err.Number <> DefFileOK Then
            LANLALIN1Base.ConnectFlg = 0

            '2.2.5   From New Stand LANLALIN1Connectエラー処理
            strBuf = ErrMsg(DefVBSystemErr).StrMessage & VB6.Format(Err.Number, "00000") & ")"
            SetMessage(strBuf)

        End If

        StatusRead = iRet

    End Function

    '''''''''''''''''''''''''''''''''''''
    'データを取得する
    ''''''''''''''''''''''''''''''''''''
    Public Function GetData(ByVal TimeOut As Short, ByRef lData As String) As String

        Dim ErrNo As Short

        GetData = ""
        ' Reads waiting input into lData through frmMSComm.InputBuf. It returns an empty string on
        ' success, or the error message text for the returned code.
        ErrNo = frmMSComm.InputBuf(lData, TimeOut)

        If ErrNo = DefFileOK Then
        Else
            GetData = ErrMsg(ErrNo).StrMessage
        End If

    End Function

    'コマンドを取得する
    Public Function LANLALIN1GetCommandStr(ByVal lCmdNo As Short) As String
        ' lCmdNo must lie within LANLALIN1CmdList, whose size depends on the loaded file.
        LANLALIN1GetCommandStr = LANLALIN1CmdList(lCmdNo).strCommand

    End Function

    'データを送信する
    Public Function CmdInput(ByVal no As Short, ByRef str_Renamed As String, ByVal TimeOut As Short, Optional ByRef CmdOP As String = "") As Short

        ' Sends one table row plus an option and applies the retry rule. no must lie within
        ' LANLALIN1CmdList.
        Dim RetryNo As Short 'Error No
        Dim lCmd As String
        Dim ErrNo As Short

        RetryNo = DefReTryNo

        ' The row text and the option are joined without a separator, so rows that take an option
        ' end with a space: "#MN " with "?" becomes "#MN ?".
        lCmd = LANLALIN1CmdList(no).strCommand & CmdOP
        ' The full command is written back into CmdOP. Callers that pass their own variable get
        ' the sent text for logging and for CommandAnserCheck's prefix comparison.
        CmdOP = lCmd

        Do
            ErrNo = frmMSComm.InputDataCR(lCmd, str_Renamed, TimeOut)
            If ErrNo = DefFileOK Then
                ' An NG reply uses one of the DefReTryNo attempts and the command is sent again;
                ' after three NG replies the result is 6. NG, NG and then an answer returns 0
                ' after three sends.
                If str_Renamed = DefCmdNG Then
                    RetryNo = RetryNo - 1
                    If RetryNo <= 0 Then
                        ErrNo = 6 'NG
                    End If
                Else
                    ' A NO reply ends the loop at once with 10. Any other reply ends it with 0 and
                    ' leaves the text in str_Renamed.
                    If str_Renamed = DefCmdNO Then
                        ErrNo = 10 'NO
                    End If
                    RetryNo = 0
                End If
            ElseIf ErrNo = 1 Then  '取得値が無い場合
                ' Result 1 ends the loop without a retry and is returned as it is.
                RetryNo = 0
            Else
                ' Any other error code counts as an attempt; after three the last code is
                ' returned.
                RetryNo = RetryNo - 1
            End If
        Loop Until RetryNo <= 0

        CmdInput = ErrNo

    End Function

    'データを送信する
    Public Function CalCmdSend(ByVal no As Short, ByRef str_Renamed As String, ByVal TimeOut As Short, Optional ByRef CmdOP As String = "") As Short

        Dim lCmd As String
        Dim ErrNo As Short
        Dim RetryNo As Short 'Error No
        Dim xCmd As String
        Dim yCmd As String

        ' Builds its command from gCal.strCalData instead of the command table, then uses the same
        ' retry rule and results as CmdInput.
        RetryNo = DefReTryNo

        ' For entry 29 and entries above 47, " 000001 " is inserted between the first word and the
        ' rest, e.g. "AB 5" becomes "AB 000001 5", and then CmdOP is added. These entries must
        ' contain a space. The inserted digits are the same six that LANLALIN1GetPassWord falls back
        ' to.
        If no = 29 Or no > 47 Then
            xCmd = Mid(gCal.strCalData(no), 1, InStr(1, gCal.strCalData(no), " ", CompareMethod.Text) - 1)
            yCmd = Mid(gCal.strCalData(no), InStr(1, gCal.strCalData(no), " ", CompareMethod.Text) + 1)

            lCmd = xCmd & " 000001 " & yCmd & CmdOP
        Else
            lCmd = gCal.strCalData(no) & CmdOP
        End If
        ' As in CmdInput, the caller's CmdOP receives the full command text.
        CmdOP = lCmd

        Do
            ErrNo = frmMSComm.InputDataCR(lCmd, str_Renamed, TimeOut)
            If ErrNo = DefFileOK Then
                If str_Renamed = DefCmdNG Then
                    RetryNo = RetryNo - 1
                    If RetryNo <= 0 Then
                        ErrNo = 6 'NG
                    End If
                Else
                    If str_Renamed = DefCmdNO Then
                        ErrNo = 10 'NO
                    End If
                    RetryNo = 0
                End If
            ElseIf ErrNo = 1 Then  '取得値が無い場合
                RetryNo = 0
            Else
                RetryNo = RetryNo - 1
            End If
        Loop Until RetryNo <= 0

        CalCmdSend = ErrNo

    End Function

    ''' <summary>
    ''' Loads the command table from the CSV file, passing lFName only on the first SetData call.
    ''' Each row whose result is below DefRetLine is appended, including the DefFileEOF row.
    ''' DefFileNG logs the load error and returns cRow.
    ''' </summary>
    Public Function SetCommandItem(Optional ByVal lFName As String = "") As Short

        Dim cRow As Integer
        Dim ErrNo As Short
        Dim rCellBuf() As Object
        Dim realN As String
        Dim cno As Integer

        cno = 0
        ' The table is reset to a single empty row before loading, so rows from an earlier load do
        ' not remain.
        ReDim LANLALIN1CmdList(cno)

        Do

            ReDim rCellBuf(0)
            cRow = 0
            ErrNo = LanlalinVal.SetData(rCellBuf, cRow, lFName)
            lFName = ""

            ' Results at or above DefRetLine, other than DefFileNG, add no row, and the loop reads
            ' again.
            If ErrNo < DefRetLine Then
                ' Stores columns DefCommand and DefComment; SetCmdValue advances cno and grows the
                ' table by one row.
                SetCmdValue(LANLALIN1CmdList, cno, rCellBuf(DefCommand), rCellBuf(DefComment))
                If ErrNo = DefFileEOF Then  '取得値が終了した場合
                    ErrNo = DefFileOK
                    Exit Do
                End If
            ElseIf ErrNo = DefFileNG Then
                '
                'コマンドファイル名がない　2001.06.06
                realN = ErrMsg(DefSystemLoadErr).StrMessage
                realN &= VB6.Format(cRow, "000") & vbCrLf
                realN &= lFName

                SetMessage(realN, ErrMsg(DefSystemLoadErr).CmdAttr1 + ErrMsg(DefSystemLoadErr).CmdAttr2)

                ' The row count reported by the reader becomes the return value, and
                ' InitialLANLALIN1Command treats any nonzero value as a failed load.
                ErrNo = cRow

                Exit Do
            End If

        Loop

        SetCommandItem = ErrNo

    End Function
    '****************************************************************
    '   概要      : カスタム設定項目のファイルを読み込む
    '   出力      :  成功 DefFileOK
    '****************************************************************
    '''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name        : InitialLANLALIN1Command
    '   Description :設定すべきコマンドの存在するファイルを読み込む
    '   History     :2001.04.20
    '''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function InitialLANLALIN1Command(ByVal flg As Short) As Short

        Dim ErrNo As Short

        ErrNo = DefFileOK
        ' The command file sits in the application folder under DefCommandFileName, for both
        ' loading and rewriting.
        LanlalinVal.ObjectAttrFileName = My.Application.Info.DirectoryPath & "\" & DefCommandFileName
        ' flg is the FileInit bit mask: bit 1 (/init sys) rebuilds the defaults, otherwise the
        ' file is loaded.
        flg = flg And 1
        If flg = DefFileOK Then
            If SetCommandItem() = DefFileOK Then
                LANLALIN1CmdList(DefCmdEWP).strCommand = DefSetPassCmd
                LANLALIN1CmdList(DefCmdERP).strCommand = DefGetPassCmd
            Else
                ' A failed load sets flg to 1, so the defaults are built and the file is rewritten
                ' from them.
                flg = 1
            End If
        End If

        If flg = 1 Then
            ' The order matters: CommandFileMake writes the table out before the password rows get
            ' their real commands.
            InitialCommandItem()
            CommandFileMake()
            LANLALIN1CmdList(DefCmdEWP).strCommand = DefSetPassCmd
            LANLALIN1CmdList(DefCmdERP).strCommand = DefGetPassCmd
        End If

        ' ErrNo is not changed after its first assignment, so the function returns DefFileOK on
        ' every path. A failed load shows only through the rebuilt table.
        InitialLANLALIN1Command = ErrNo

    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '   Description :ファイルの作成　　　　　2001.04.20
    '''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub CommandFileMake()

        Dim Buf() As String
        Dim cRow, i As Integer

        cRow = 0
        ' SetCmdValue keeps one empty row at the end, so UBound - 1 is the last real row. For the
        ' default table, rows 0 to 137 are written.
        For i = cRow To UBound(LANLALIN1CmdList) - 1

            ReDim Preserve Buf(i)
            ' Each line holds the row number, the command in double quotes so trailing spaces
            ' survive, the comment and a closing asterisk. Row 6 becomes 6,"#VR ",プログラムバージョン取得,*.
            Buf(i) = CStr(LANLALIN1CmdList(i).ListNo) & ",""" & LANLALIN1CmdList(i).strCommand & """," & LANLALIN1CmdList(i).Comment & ",*"

        Next

        ' After the loop i equals UBound(LANLALIN1CmdList), the number of rows written.
        LanlalinVal.PutData(DefCommand, Buf, i)

    End Sub

    ''' <summary>
    ''' Writes one row at index lno, with lno as its ListNo, then increments lno and grows the array
    ''' with ReDim Preserve. The array therefore always ends with one empty row, and UBound equals
    ''' the number of rows written. The caller's counter advances through ByRef.
    ''' </summary>
    Private Function SetCmdValue(ByRef lbuf() As ListForm, ByRef lno As Integer, ByVal lCmd As String, ByVal lCmt As String) As Short

        lbuf(lno).ListNo = lno
        lbuf(lno).strCommand = lCmd
        lbuf(lno).Comment = lCmt
        lno = lno + 1
        ReDim Preserve lbuf(lno)

    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '   Name        : InitialCommandItem
    '   Description :コマンドファイルの作成　　　　　2001.04.20
    '   Note        : 取得コマンド指定(ﾃﾞｨｽﾌｧｲｱｰｿﾞｰﾝ設定・他）
    '''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub InitialCommandItem()

        Dim RetNo As Integer


        RetNo = 0
        ' Starts from one empty row and appends in DefCmd order. The index each call gets is the
        ' constant that refers to that row, so inserting or removing a call here shifts every
        ' later command.
        ReDim LANLALIN1CmdList(RetNo)

        SetCmdValue(LANLALIN1CmdList, RetNo, "FileStatus", DefFileStatus)
        SetCmdValue(LANLALIN1CmdList, RetNo, "FileVersion", DefFileVersion)  'for 2.0.5a
        SetCmdValue(LANLALIN1CmdList, RetNo, "None", "None")
        SetCmdValue(LANLALIN1CmdList, RetNo, "None", "None")
        SetCmdValue(LANLALIN1CmdList, RetNo, "None", "None")

        ' Row 5, DefCmdConnect, is DefDataReq on its own, and LANLALIN1ConnectCheck adds no option
        ' to it.
        SetCmdValue(LANLALIN1CmdList, RetNo, DefDataReq, "接続確認")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#VR ", "プログラムバージョン取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SN ", "スタンド形式No.取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#MN ", "機器No.取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#FS ", "フルスケール情報取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#FU ", "荷重単位取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DU ", "変位単位取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">F ", "荷重値取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">D ", "変位値取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">X ", "荷重＋変位取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">H ", "HEXデータ取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">S", "ステータス取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, ">C", "パネルConditionLED取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#FZ", "荷重ゼロリセット（ZEROキー相当）")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DZ", "変位ゼロリセット（ZEROキー相当）")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KU", "操作パネル上キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KD", "操作パネル下キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KR", "操作パネル左キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KL", "操作パネル右キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KE", "操作パネルENTERキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KS", "操作パネルSTARTキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#KP", "操作パネルSTOPキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#PL ", "操作パネルキーロック")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#AC ", "各、荷重、変位ゼロクリア")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#MC ", "モード設定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#TM ", "測定モード、結果表示")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM1000 ", "測定条件一括取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM1100 ", "測定モード")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM2100 ", "測定速度")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM2200 ", "復帰速度")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM2300 ", "インチング速度")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM2400 ", "復帰速度、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM3100 ", "測定方向")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM3200 ", "往復測定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM4100 ", "コンパレーター、荷重値")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM4200 ", "コンパレーター、変位値")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM4300 ", "コンパレーター、荷重動作")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM4400 ", "コンパレーター、変位動作")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM5100 ", "測定回数")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6100 ", "測定条件デフォルト読込")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6200 ", "測定条件ユーザー１読込")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6300 ", "測定条件ユーザー１保存")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6400 ", "測定条件ユーザー２読込")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6500 ", "測定条件ユーザー２保存")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6600 ", "測定条件ユーザー３読込")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM6700 ", "測定条件ユーザー３保存")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7110 ", "トリガーソース、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7111 ", "荷重トリガーレベル")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7112 ", "変位トリガーレベル")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7120 ", "リミットSW1動作、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7121 ", "リミットSW2動作、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7130 ", "移動平均回数、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7140 ", "破断検出感度、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7150 ", "破断時動作、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7210 ", "使用ロードセル、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7220 ", "ロードセルCH1、FS設定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7221 ", "ロードセルCH1、ｾﾞﾛ点校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7222 ", "ロードセルCH1、ﾌﾟﾗｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7223 ", "ロードセルCH1、ﾏｲﾅｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7224 ", "ロードセルCH1、感度選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7230 ", "ロードセルCH2、FS設定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7231 ", "ロードセルCH2、ｾﾞﾛ点校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7232 ", "ロードセルCH2、ﾌﾟﾗｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7233 ", "ロードセルCH2、ﾏｲﾅｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7234 ", "ロードセルCH2、感度選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7240 ", "ロードセルCH3、FS設定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7241 ", "ロードセルCH3、ｾﾞﾛ点校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7242 ", "ロードセルCH3、ﾌﾟﾗｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7243 ", "ロードセルCH3、ﾏｲﾅｽ側校正")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7244 ", "ロードセルCH3、感度選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7250 ", "変位ソース、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7251 ", "ﾘﾆｱｹﾞｰｼﾞ分解能、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7252 ", "変位Maxｽﾄﾛｰｸ")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8110 ", "サンプリングタイム、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8111 ", "表示周期、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8120 ", "CH1、D/A出力、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8121 ", "CH1、D/A出力、ゼロ点調整")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8130 ", "CH2、D/A出力、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8131 ", "CH2、D/A出力、ゼロ点調整")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8140 ", "モーターパルス")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8141 ", "エンコーダーパルス")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8142 ", "速度補正パルス")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8143 ", "ネジピッチ、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8144 ", "減速比、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8145 ", "プーリー比選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DI ", "デジタル入力信号")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DO ", "デジタル出力信号")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#HD ", "サンプルホールド制御")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DA1 ", "アナログ出力CH1データ出力")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#DA2 ", "アナログ出力CH2データ出力")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#RS ", "通信ステータス出力、選択")
        ' Rows 96 and 97 (DefCmdEWP, DefCmdERP) are written as asterisks. InitialLANLALIN1Command puts
        ' the real commands back in memory after a file load or a rebuild.
        SetCmdValue(LANLALIN1CmdList, RetNo, "********", "パスワード設定")
        SetCmdValue(LANLALIN1CmdList, RetNo, "********", "パスワード取得")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#LD ", "操作パネルLED操作")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7160 ", "ﾃﾞｼﾞﾀﾙﾌｨﾙﾀｰ選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "EW06", "DA出力、電圧調整")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7225 ", "ﾛｰﾄﾞｾﾙCH1校正時荷重値単位選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7235 ", "ﾛｰﾄﾞｾﾙCH2校正時荷重値単位選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7245 ", "ﾛｰﾄﾞｾﾙCH3校正時荷重値単位選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8112 ", "荷重値単位選択許可/不許可")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM8146 ", "7セグLEDデューティ比選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7180 ", "使用ロードセル、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7190 ", "変位ソース、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7191 ", "ﾘﾆｱｹﾞｰｼﾞ分解能、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7192 ", "変位Maxｽﾄﾛｰｸ")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7193 ", "CH1、D/A出力、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7194 ", "CH1、D/A出力、ゼロ点調整")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7195 ", "CH2、D/A出力、選択")
        SetCmdValue(LANLALIN1CmdList, RetNo, "#SM7196 ", "CH2、D/A出力、ゼロ点調整")
        ' Pads rows 114 (DefCmdEND) to 118 with fillers, so the <RS rows occupy 119 to 137, the
        ' size declared for LANLALIN1CmdList.
        Do
            SetCmdValue(LANLALIN1CmdList, RetNo, "None", "None")
        Loop Until RetNo >= 119

        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS FZKEY", "荷重ZEROキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS DZKEY", "変位ZEROキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS ENTKEY", "ENTERキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS UPKEY", "▲キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS DWNKEY", "▼キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS LETKEY", "＜キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS RGTKEY", "＞キー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS SATKEY", "STARTキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS STPKEY", "STOPキー")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS TESTSTAT", "測定開始")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS FSPON", "トリガー検出､測定開始点登録時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS XTTPON", "変位コンパレータ検出時､折返し点登録時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS YTTPON", "荷重コンパレータ検出時､折返し点登録時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS BRAKEON", "破断位置検出時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS TESTSTOP", "スタンド停止､測定終了時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS LM1ON", "リミットSW1検出時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS LM2ON", "リミットSW2検出時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS EMSWON", "非常停止SW検出時")
        SetCmdValue(LANLALIN1CmdList, RetNo, "<RS OLON", "オーバーロード検出時")
    End Sub

    ''' <summary>
    ''' Lists the stored device values in ListBox1 after clearing it; nothing is sent to the device.
    ''' When ConnectFlg is 0, only the NG line is shown.
    ''' </summary>
    Public Sub GageInfoDisp(ByVal ListBox1 As System.Windows.Forms.ListBox)

        With ListBox1
            .Items.Clear()

            If LANLALIN1Base.ConnectFlg <> 0 Then
                'OK log file and main screen are shown.
                .Items.Add("Confirm connect of Gage ..... OK")
                .Items.Add("Version of Program .......... " & LANLALIN1Base.RomVersion)
                .Items.Add("MODEL ....................... " & LANLALIN1Base.ModelName)
                .Items.Add("Stand no. ................... " & CStr(LANLALIN1Base.StandNo))
                ' 1 is added to CellCh for display, matching the channel number StatusRead passes
                ' to LANLALIN1GetCalbVal.
                .Items.Add("Load Cell Select CH.......... " & CStr(LANLALIN1Base.CellCh + 1))
                ' ForceFormat comes from SetDecPoint on the full-scale reply; a reply of "500.0"
                ' gives "000.0".
                .Items.Add("Full Scale .................. " & VB6.Format(LANLALIN1Base.Calibration.FullScal, LANLALIN1Base.ForceFormat))
                .Items.Add("Zero Point(AD Value) ........ " & CStr(LANLALIN1Base.Calibration.Zero))
                .Items.Add("Plus Cal. Point(AD Value) ... " & CStr(LANLALIN1Base.Calibration.PlusFS))
                .Items.Add("Minus Cal. Point(AD Value) .. " & CStr(LANLALIN1Base.Calibration.MinusFS))
                .Items.Add("Load Cell Sensitivness ...... " & CStr(LANLALIN1Base.Calibration.LoadCellSens) & "mV/V")
                .Items.Add("Unit of X Axis .............. " & LANLALIN1Base.Unit(DefXAxis))
                .Items.Add("Unit of Y Axis .............. " & LANLALIN1Base.Unit(DefYAxis))
                .Items.Add("Sampling Rate ............... " & CStr(LANLALIN1Base.StandVal.SamplingRate) & "mS")
                ' OutPutRate is multiplied by 1000 for display, so a stored 0.008 is shown as 8mS.
                .Items.Add("Output Rate ................. " & CStr(LANLALIN1Base.StandVal.OutPutRate * 1000) & "mS")
            Else
                .Items.Add("Confirm connect of Gage ..... NG")
                LANLALIN1Base.ConnectFlg = 0

            End If

            ' DoEvents lets the form repaint the list before the caller continues.
            Application.DoEvents()
        End With

    End Sub

    'TextBox表示
    Private Sub TextOut(ByVal TextBox1 As System.Windows.Forms.TextBox, ByVal lstr As String)
        ' Appends the line and a CrLf to the text already in the box.
        TextBox1.Text = TextBox1.Text & lstr & vbCrLf
    End Sub

    ''' <summary>
    ''' Text version of GageInfoDisp. It appends to TextBox1 without clearing it first, so repeated
    ''' calls add another block.
    ''' </summary>
    Public Sub GageInfoDispText(ByVal TextBox1 As System.Windows.Forms.TextBox)

        If LANLALIN1Base.ConnectFlg <> 0 Then
            'OK log file and main screen are shown.
            TextOut(TextBox1, "Confirm connect of Gage ..... OK")
            TextOut(TextBox1, "Version of Program .......... " & LANLALIN1Base.RomVersion)
            TextOut(TextBox1, "MODEL ....................... " & LANLALIN1Base.ModelName)
            TextOut(TextBox1, "Stand no. ................... " & CStr(LANLALIN1Base.StandNo))
            TextOut(TextBox1, "Load Cell Select CH.......... " & CStr(LANLALIN1Base.CellCh + 1))
            TextOut(TextBox1, "Full Scale .................. " & VB6.Format(LANLALIN1Base.Calibration.FullScal, LANLALIN1Base.ForceFormat))
            TextOut(TextBox1, "Zero Point(AD Value) ........ " & CStr(LANLALIN1Base.Calibration.Zero))
            TextOut(TextBox1, "Plus Cal. Point(AD Value) ... " & CStr(LANLALIN1Base.Calibration.PlusFS))
            TextOut(TextBox1, "Minus Cal. Point(AD Value) .. " & CStr(LANLALIN1Base.Calibration.MinusFS))
            TextOut(TextBox1, "Load Cell Sensitivness ...... " & CStr(LANLALIN1Base.Calibration.LoadCellSens) & "mV/V")
            TextOut(TextBox1, "Unit of X Axis .............. " & LANLALIN1Base.Unit(DefXAxis))
            TextOut(TextBox1, "Unit of Y Axis .............. " & LANLALIN1Base.Unit(DefYAxis))
            TextOut(TextBox1, "Sampling Rate ............... " & CStr(LANLALIN1Base.StandVal.SamplingRate) & "mS")
            TextOut(TextBox1, "Output Rate ................. " & CStr(LANLALIN1Base.StandVal.OutPutRate * 1000) & "mS")
        Else
            TextOut(TextBox1, "Confirm connect of Gage ..... NG")
            LANLALIN1Base.ConnectFlg = 0

        End If

    End Sub

    ''' <summary>
    ''' Classifies the stored ROM version by its first four characters: V800 and V801 give
    ''' DefRomV800No, V900 gives DefRomV900No, and anything else gives -1. StatusRead maps -1 to
    ''' gTmpSpeedItem(1).
    ''' </summary>
    Public Function CheckRomVer() As Short

        Select Case Left(LANLALIN1Base.RomVersion, 4)
            Case DefRomV800, DefRomV801
                CheckRomVer = DefRomV800No
            Case DefRomV900
                CheckRomVer = DefRomV900No
            Case Else
                CheckRomVer = -1
        End Select

    End Function

End Module
