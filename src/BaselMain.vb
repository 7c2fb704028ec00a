' Starts the application and shuts it down. Main runs MainInitJob, which shows a progress form
' while it resets startup flags, applies command-line options, loads system files, language tables
' and the log, and checks for another running copy before it touches the instrument port.
' GFlg.InitDisp, set by the options, picks the form that Main then shows, and ProguramEndJob
' closes the port, saves the log and ends the process. GFlg.CommPortInit is state shared by every
' routine here: at 0 the instrument is skipped, and ComInitJob sets it to lVal.OfflineCount when
' the port opens.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Compatibility
Module BaselMain
    Public bolAbout As Boolean
    Public bolStarting As Boolean
    Private Const DefStringMsgList As Short = 0

    ''' <summary>
    ''' Moves the current drive and directory to the executable's folder so that later relative file
    ''' names resolve there, then sets the startup flags to defaults. It must run before
    ''' CommandLineOPCheckJob, because the options overwrite these defaults.
    ''' </summary>
    Private Sub InitValue()
        'フォルダーの変更

        ChDrive(My.Application.Info.DirectoryPath)
        ChDir(My.Application.Info.DirectoryPath)

        GFlg.Debug = 0 'デバッグフラグ GFlgIniに書き込まない
        GFlg.FileInit = 0        'ファイル初期化フラグ
        GFlg.LanguageInit = 0    '言語設定フラグ
        GFlg.InitDisp = 0        'データ初期表示
        ' A default of 1 means the port is tried at startup unless /com off clears it.
        GFlg.CommPortInit = 1    '試験機に繋がっているかのフラグ    

    End Sub

    Private Sub MainInitJob()
        Const StrSep As String = Cr & Lf
        Dim strFile As String = ""
        Dim StrErrMessage As String

        SystemValueInit()

        System.Windows.Forms.Application.DoEvents()

        bolAbout = False  'Aboutポップアップタイミングオフ
        FrmAbout.Show()
        BaseOther.ProgressBarSet(FrmAbout, "init", Nothing, 0.0#, "Initial")
        ' The bar spans 0 to 11, and each later "set" call moves it to a fixed step. It reaches 11
        ' only when the port stage runs.
        BaseOther.ProgressBarSet(FrmAbout, "max", Nothing, 11.0#, "")
        System.Windows.Forms.Application.DoEvents()

        'パラメータ初期化
        InitValue()

        '起動パラメータチェック
        CommandLineOPCheckJob()
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 3.0#, "")
        'システムファイルの初期化とデータ読込み
        BasSystemJob.SystemInitJob(GFlg.FileInit)

        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 4.0#, "")

        '20140516追加　文字テーブルのセット 
        lVal.LanguageNo = lVal.LanguageFlg


        ' The raw flag value initializes the tables, and LanguageNo is then reduced by one for a
        ' non-zero flag before the file-name lookup. For example, flag 2 initializes with 2 and
        ' looks up file 1, while flag 0 uses 0 for both.
        clsLngC.IntialLanguge(lVal.LanguageNo)
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 5.0#, "")
        If lVal.LanguageFlg <> 0 Then
            lVal.LanguageNo = lVal.LanguageNo - 1
        End If
        ' Flag 0 selects ja-JP and any other value en-US, and the UI culture is copied so both
        ' stay the same.
        If lVal.LanguageFlg = 0 Then
            System.Threading.Thread.CurrentThread.CurrentCulture =
                    System.Globalization.CultureInfo.CreateSpecificCulture("ja-JP")
        Else
            System.Threading.Thread.CurrentThread.CurrentCulture =
                    System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        End If
        System.Threading.Thread.CurrentThread.CurrentUICulture =
                System.Threading.Thread.CurrentThread.CurrentCulture
        strFile = clsLngC.GetLanguageFileNmae(lVal.LanguageNo, 0)

        'パラメータ初期化の文字テーブル設定
        BaseObjectString.BaseInitila(strFile)
        'ログファイルデーターセットエラーがあったらここに表示
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 6.0#, "")
        BaseObjectString.SetDefMessage(DefProgramStart, "log")
        BaseObjectString.SetMessage("LanguageFile:" + strFile, 0, "log")

        ' With any /init bit set, the log buffer is saved instead of the log file being read.
        LogInitJob(GFlg.FileInit)
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 8.0#, "")
        'フォームオブジェクト文字列セット

        BaseObjectString.SetObjct(FrmAbout, "")
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 9.0#, "")
        'メニューコマンド（ファンクションキー）初期化
        BasLANLALIN113A.InitialLANLALIN1Command(GFlg.FileInit)
        BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 10.0#, "")

        ' GetProcessesByName includes this process, so an upper bound above 0 means at least one
        ' other process with the same name is running. If the user answers No, InitDisp 999 skips
        ' the port stage and matches no case in Main, so the program goes straight to
        ' ProguramEndJob.
        If UBound(System.Diagnostics.Process.GetProcessesByName(
            System.Diagnostics.Process.GetCurrentProcess().ProcessName)) > 0 Then
            StrErrMessage = NomalMsg(DefPrevInstance1).StrMessage + StrSep + NomalMsg(DefPrevInstance2).StrMessage
            If BaseObjectString.SetMessage(StrErrMessage,
                NomalMsg(DefPrevInstance1).CmdAttr1 + NomalMsg(DefPrevInstance1).CmdAttr2, "") = vbNo Then GFlg.InitDisp = 999
        End If
        If GFlg.InitDisp <> 999 Then

            ' The port is marked closed first so GageinfoSet opens it itself. Starting from 1 (also
            ' under /com on), this runs; /com off, or an OfflineCount of 0, skips
            ' all instrument access.
            If GFlg.CommPortInit >= 1 Then
                GFlg.CommPortInit = 0
                GageinfoSet(FrmAbout.List1)
            End If
            BaseOther.ProgressBarSet(FrmAbout, "set", Nothing, 11.0#, "")
        End If

        BaseOther.ProgressBarSet(FrmAbout, "false", Nothing, 0.0#, "")
        FrmAbout.Dispose()
        'Initialフォーム開放

    End Sub


    ''' <summary>
    ''' Opens the port when the flag shows it closed. Only if the flag is at least 1 afterwards does
    ''' it read the status with lVal.TimeOut: 0 fills the list through GageInfoDisp, and any other
    ''' result closes the port.
    ''' </summary>
    Public Sub GageinfoSet(ByVal lList As System.Windows.Forms.ListBox)

        Dim stRet As Short

        If GFlg.CommPortInit <= 0 Then
            ComInitJob(1)
        End If

        If GFlg.CommPortInit >= 1 Then
            stRet = StatusRead(lVal.TimeOut)
            If stRet = 0 Then
                Call GageInfoDisp(lList)
            Else
                Call ComInitJob(0)
            End If
        End If

    End Sub

    Public Sub Main()

        MainInitJob()

        ' Only the listed values open a form. 50, and any value without a case such as 999, fall
        ' through directly to ProguramEndJob.
        Select Case GFlg.InitDisp
            Case 0
                lVal.GraphS.ReDrawGraphFlg = 1 'スライド再描画必要

                frmAppMain.Show()
                frmAppMain.mainjob()


            Case 20
                frmSystemSetting.ShowDialog()

            Case 50 'プリンター用に開く

            Case 9
                FrmAbout.ShowDialog()

            Case 91
                FrmCommandCheck.ShowDialog()

            Case 92
                '20140707追加
                frmBordInspection.ShowDialog()
                '20140707追加
        End Select

        ProguramEndJob()

    End Sub

    ''' <summary>
    ''' The end message is logged before LogInitJob(1) saves, so it is included in the saved log.
    ''' End stops the process, so nothing placed after a call to this routine runs.
    ''' </summary>
    Public Sub ProguramEndJob()
        If GFlg.CommPortInit >= 1 Then
            Call ComInitJob(0)
        End If

        BaseObjectString.SetDefMessage(DefProgramEnd, "log")

        LogInitJob(1)

        End

    End Sub
    ''' <summary>
    ''' Each argument is compared as a whole string. The /init options OR their bits together, while
    ''' repeated /com or /disp options overwrite each other, so the last one given wins.
    ''' </summary>
    Private Sub CommandLineOPCheckJob()
        Dim intI As Short
        Dim intCnt As Short
        Dim strArgs() As String
        BaseOther.CommandLineSet(strArgs, intCnt)

        '起動パラメータの処理
        For intI = 0 To intCnt - 1
            Select Case strArgs(intI)
                Case "/debug"                                'デバックモード
                    GFlg.Debug = 1
                Case "/init all"                             'システムとプロジェクト初期化
                    GFlg.FileInit = GFlg.FileInit Or 1
                    GFlg.FileInit = GFlg.FileInit Or 2
                    GFlg.FileInit = GFlg.FileInit Or 4
                    GFlg.FileInit = GFlg.FileInit Or 16
                Case "/init sys"                             'システムファイル初期化
                    GFlg.FileInit = GFlg.FileInit Or 1
                Case "/init prj"                             'プロジェクトファイル初期化

                    GFlg.FileInit = GFlg.FileInit Or 2
                Case "/init msg"                             '文字ファイル初期化

                    GFlg.FileInit = GFlg.FileInit Or 4

                Case "/init log"                             'エラーログ初期化
                    GFlg.FileInit = GFlg.FileInit Or 16
                Case "/com off"                              'コミュニケーション操作せず
                    GFlg.CommPortInit = 0
                Case "/com on"                               'コミュニケーション操作する
                    GFlg.CommPortInit = 1
                Case "/disp about"                           'Aboutダイアログ表示
                    GFlg.InitDisp = 9
                Case "/disp cond"                            '試験条件入力画面表示
                    GFlg.InitDisp = 30
                Case "/disp sys"                             'システム初期化画面表示
                    GFlg.InitDisp = 20
                Case "/disp cmdchk"                          'コマンドチェック画面表示
                    GFlg.InitDisp = 91
                Case "/disp prn"                             'プリント処理タスク起動
                    GFlg.InitDisp = 50
                    '//////////////////20140707////////////////////////
                Case "/disp BordInspection"
                    GFlg.InitDisp = 92
                    '/////////////////////////////////////////////////

            End Select
        Next
    End Sub

    ''' <summary>
    ''' A flg of 1 or more opens through rs_init(0), and anything else closes through rs_init(1); -1
    ''' signals failure. A failed open leaves the flag at 0 and shows an error, and a failed close
    ''' shows an error and leaves the flag unchanged.
    ''' </summary>
    Public Sub ComInitJob(ByVal flg As Short)

        If flg >= 1 Then
            If VELNOVEX.frmMSComm.rs_init(0) = -1 Then
                GFlg.CommPortInit = 0
                BaseObjectString.SetDefErrMessage(DefPortOpenErr, "")
            Else
                ' If OfflineCount is 0, the flag stays 0 even though the port opened, so the
                ' status checks that need 1 or more are skipped.
                GFlg.CommPortInit = lVal.OfflineCount

                BaseObjectString.SetDefMessage(DefPortOnLine, "log")
            End If

        ElseIf flg <= 0 Then
            If VELNOVEX.frmMSComm.rs_init(1) = -1 Then
                BaseObjectString.SetDefErrMessage(DefPortCloseErr, "")
            Else
                GFlg.CommPortInit = 0
                BaseObjectString.SetDefMessage(DefPortOffLine, "log")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A flg of 1 or more saves the log, otherwise it reads it. A non-zero return code is reported
    ''' padded to three digits, for example 5 gives ",ErrorNo.= 005,", followed by a line break and
    ''' PULog.GetRegstFileName.
    ''' </summary>
    Private Sub LogInitJob(ByVal flg As Short)
        Dim sRetCode As Short
        Dim strErrMessage As String

        If flg >= 1 Then

            sRetCode = PULog.FileSave()

            If sRetCode <> 0 Then
                strErrMessage = ErrMsg(DefLogWriteErr).StrMessage

                strErrMessage = strErrMessage & ",ErrorNo.= " & VB6.Format(sRetCode, "000") & ","
                strErrMessage = strErrMessage & CrLf & PULog.GetRegstFileName
                Call BaseObjectString.SetMessage(strErrMessage, 0, "")
            End If
        Else
            sRetCode = PULog.FileRead()
            If sRetCode <> 0 Then
                strErrMessage = ErrMsg(DefLogReadErr).StrMessage

                strErrMessage = strErrMessage & ",ErrorNo.= " & VB6.Format(sRetCode, "000") & ","
                strErrMessage = strErrMessage & CrLf & PULog.GetRegstFileName
                Call BaseObjectString.SetMessage(strErrMessage, 0, "")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Resets the PULog buffer first, then saves, so the log file receives the reset buffer.
    ''' </summary>
    Public Sub LogFileClear()
        PULog.BufInit()
        LogInitJob(1)
    End Sub
End Module
