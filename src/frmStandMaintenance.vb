' Reads three identification values from the connected stand device through frmMSComm and shows
' each as a formatted row in List1. If all three reads report status 0, it writes the whole
' CmdList array to a binary file the user picks. CmdList is the state shared between the row
' builder and the file write. CmdInput handles retries for each command. On load the form centres
' itself over frmAppMain.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmStandMaintenance
    Inherits System.Windows.Forms.Form
    '-------------------------------------------------------------------------------
    '   機能：スタンド定数一覧表作成及び機器との定数比較フォーム
    '-------------------------------------------------------------------------------
    Private Structure ListForm
        ''' <summary>
        ''' One row per device command: its slot number, the command sent, a caption, CmdInput's
        ''' status and the raw reply text.
        ''' </summary>
        Dim ListNo As Integer                           'インデックス
        Dim Command_Renamed As String                   'コマンド
        Dim Comment As String                           '説明
        Dim Status As Short                             'コマンド応答状態
        Dim Data As String                              'テータ引数
    End Structure

    Const DefFileStatus As String = "LANLALIN Condition Save File"
    Const DefNoErr As Short = 0                         'エラー無し
    Const DefRSBreak As Short = 1                       'GPIBエラー
    Const DefCmdSendErr As Short = 6                    'コマンド送信2回リトライ失敗
    Const DefCmdSetErr As Short = 10                    'センサー未対応

    Const DefFileOK As Short = 0                        'ファイルエラー無し
    Const DefFileNG As Short = 999                      'ファイルエラーあり

    ''' <summary>
    ''' CmdList has DefCmmandMax + 1 = 106 slots, indexed 0 to 105.
    ''' </summary>
    Const DefCmmandMax As Short = 105                   'データイベント個数：0～DefCmmandMAX‐１

    'GPIB応答条件（後尾文字の情報）
    'CR+LF，LF + CR，CR ＝モニタ受信時：応答完了　％DC(デバイスクリア)　％ET(エラータイムアウト)
    '                   設定送信時：応答完了　ＯＫ（正常）　ＮＧ（コマンドエラー）　ＮＯ(未対応コマンド)
    Const DefCmdOK As String = "OK"                     '状態確認OK応答
    Const DefCmdNG As String = "NG"                     '状態確認NG応答
    Const DefCmdNO As String = "NO"                     '状態確認NO応答
    Const DefDataReq As String = "?"                    '読み込み要求

    Const DefSetPassCmd As String = "EWP"               '設定モード
    Const DefGetPassCmd As String = "ERP"               '取得モード

    ''' <summary>
    ''' Held as a string and converted to the Short value 3 on assignment, because Option Strict is
    ''' Off.
    ''' </summary>
    Const DefReTryNo As String = "3"                    'インデックス毎の再取得回数初期値

    Private CmdList(DefCmmandMax) As ListForm           'Command Data File

    Private Function SaveConditionJob(ByVal lno As Short, ByVal lCmd As String, ByVal lcommnt As String) As Short
        '   機能：VELNOVEX定数をファイル書き込みと表示
        '   入力：lno－インデックス
        '   戻値：0-正常終了

        Dim lstr As String
        Dim i As Integer

        i = lno
        ' The reply is written straight into the slot's Data field through the ByRef parameter, so
        ' lno must be within 0 to 105.
        CmdList(i).Status = CmdInput(lCmd, CmdList(i).Data, DefCmdSetErr)
        CmdList(i).ListNo = lno                                                         'インデックス
        CmdList(i).Command_Renamed = lCmd                                               'コマンド
        CmdList(i).Comment = lcommnt                                                    'コメント
        ' Builds the list row. For example, slot 1 becomes "001 :", the caption is left-aligned in
        ' a fixed-width column, and "#SN ?" is right-aligned in seven characters before the reply.
        lstr = VB6.Format(CmdList(i).ListNo, "000 :") & VB6.Format(CmdList(i).Comment, "!@@@@@@@@@@@@@@@@@@@@ :") & VB6.Format(CmdList(i).Command_Renamed, "@@@@@@@ :") & CmdList(i).Data   '表示文字列設定
        List1.Items.Add(lstr)
        SaveConditionJob = CmdList(i).Status

    End Function

    Private Sub SaveCondition()
        '   機能：VELNOVEXデータ把握

        Dim FileNo As Short
        Dim lstr As String

        lstr = ""                                                               'ファイル名
        ' Any runtime error skips to the end and shows the file error; rows already added stay in
        ' the list.
        On Error GoTo ExitErr

        List1.Items.Clear()
        Dim ErrorStatus As Short = 0

        ' The three statuses are added together, so any nonzero status blocks the save below.
        ErrorStatus = ErrorStatus + SaveConditionJob(0, "#VR ?", "プログラムバージョン取得")
        ErrorStatus = ErrorStatus + SaveConditionJob(1, "#SN ?", "スタンド形式No.取得")

        ErrorStatus = ErrorStatus + SaveConditionJob(2, "#MN ?", "機器No.取得")

        ' For example, statuses 0, 0 and 10 add up to 10, so no file is written, but all three
        ' rows stay listed.
        If ErrorStatus = 0 Then 'コマンド応答状態判定
            Dim dlg As New System.Windows.Forms.SaveFileDialog
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then lstr = dlg.FileName
            dlg.Dispose()
            ' Cancelling the dialog returns here, before the error handler runs.
            If lstr = "" Then Exit Sub
            FileNo = FreeFile()
            FileOpen(FileNo, lstr, OpenMode.Binary)
            ' Writes all 106 slots, including the ones this routine never fills.
            FilePut(FileNo, CmdList)
            FileClose(FileNo)
        End If
ExitErr:
        ' The label is also reached on the normal path, so it reports an error only when one was
        ' raised.
        If Err.Number <> 0 Then
            ' FileNo is still 0 if the error came before FreeFile, so no file is closed in that
            ' case.
            If FileNo <> 0 Then FileClose(FileNo)
            SetMessage(ErrMsg(DefSystemSaveErr).StrMessage & CStr(Err.Number), ErrMsg(DefSystemSaveErr).CmdAttr1 + ErrMsg(DefSystemSaveErr).CmdAttr2, "")
        End If
    End Sub

    Private Sub UploadCondition()

    End Sub

    Private Sub CmdOpereation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOpereation.Click
        ' The button's position in the control array picks the action: 0 saves, any other index
        ' uploads.
        Dim Index As Short = CmdOpereation.GetIndex(eventSender)

        If Index = 0 Then
            SaveCondition()
        Else
            UploadCondition()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   機能：COMM指令コマンドエラーチェックリトライ有り
    '   引数：lCmd-送信コマンド
    '       ：str_Renamed-応答テータ文字列
    '       ：TimeOut - タイムアウト秒数（秒）
    '   戻値：  0-正常実行エラー無し
    '       ：  1-GPIB通信エラー。リトライ無し
    '       ：  NON0-エラー
    '   備考：フォーム共通関数はERR.RaiseのErrコード範囲で表示を行う
    '       ：関数は0-正常終了　２００－ユーザ定義（FTNエラー等）を使用
    '-------------------------------------------------------------------------------
    Private Function CmdInput(ByVal lCmd As String, ByRef str_Renamed As String, ByVal TimeOut As Short) As Short
        Dim lret As Short
        Dim lreTry As Short

        ' The retry budget starts at 3 and is spent by NG replies and by errors other than
        ' DefRSBreak.
        lreTry = DefReTryNo
        Do
            lret = frmMSComm.InputDataCR(lCmd, str_Renamed, TimeOut)
            If lret = DefNoErr Then
                ' An NG reply with retries left keeps lret at 0 and resends the command. Three NG
                ' replies in a row return DefCmdSendErr (6).
                If str_Renamed = DefCmdNG Then
                    lreTry = lreTry - 1
                    If lreTry <= 0 Then
                        lret = DefCmdSendErr
                    End If
                ElseIf str_Renamed = DefCmdNO Then
                    lret = DefCmdSetErr
                    lreTry = 0
                Else
                    lreTry = 0
                End If
            ElseIf lret = DefRSBreak Then
                lreTry = 0                                  '通信エラー
            Else
                ' Any other error code is retried. After three failures, the last code received is
                ' returned.
                lreTry = lreTry - 1
            End If
        Loop While lreTry > 0
        CmdInput = lret
    End Function

    Private Sub FrmStandMaintenance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres the form over frmAppMain: half the width difference plus the main form's left
        ' edge, converted through twips.
        Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left))
        Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top))
    End Sub
End Class
