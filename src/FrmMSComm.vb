' Serial port I/O for a command/reply protocol over the MSComm control. OnComm splits incoming
' text into carriage-return-terminated lines and queues them in a ring buffer; cmd_inp and
' InputBuf poll that buffer until a line arrives or a timeout passes. InputDataCR bypasses the
' ring buffer and reads the port directly with its own pending text. rs_init must open the port
' first, and RsBufInit empties the ring and resets its indices and wrap flag.
Option Strict Off
Option Explicit On
Partial Friend Class frmMSComm
	Inherits System.Windows.Forms.Form

    '通信用定数
    Const DefCmdEOFHEX As Integer = 26 'EOF
    Const cr As String = vbCr
    Const LANLALIN_OK As Short = 0
    Const LANLALIN_COM_REVE_NG As Short = 1
    Const LANLALIN_RSTOUTERR As Short = 8
    Const DefCmdEOF As String = "EOF"   'EOF
    Const DefRecveMax As Short = 5000        '受信バッファＭＡＸ
    '受信ファイル
    Dim gRsBuf(DefRecveMax) As String
    Dim gRsWCnt As Integer                 'バッファ書き込み先
    Dim gRsRCnt As Integer                 '読込み先
    ''' <summary>
    ''' Set to 1 when the write index wraps, cleared when the read index wraps; RsBufSet uses it to
    ''' detect the writer overtaking the reader.
    ''' </summary>
    Dim gRsFlg As Short                    '0... 正常  1... エラー

    Dim lngReqID As Integer   '追加

    Dim SendStatus As Short

    Private Sub MSComm1_OnComm(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MSComm1.OnComm
        ' Holds an unterminated fragment between receive events, so a line split across two events
        ' is joined. For example, "AB" then "C" & vbCr queues "ABC".
        Static m_str_pack As String
        Dim c_Last As Short
        Dim str_pack As String
        Dim str_Work As String

        Select Case MSComm1.CommEvent()
            Case MSCommLib.OnCommConstants.comEvReceive
                str_Work = MSComm1.Input

                Do
                    ' Each pass queues one complete line. For "AB" & vbCr & "C": c_Last = 3, "AB"
                    ' is queued, and "C" goes to the Else branch to wait for its CR.
                    c_Last = InStr(str_Work, Chr(13))
                    If c_Last > 0 Then

                        If c_Last > 1 Then
                            str_pack = m_str_pack & Strings.Left(str_Work, c_Last - 1)
                        Else
                            str_pack = m_str_pack
                        End If

                        m_str_pack = ""
                        Call CheckLF(str_pack)
                        ' The "EOF" marker is queued before the line that carried character 26.
                        If CheckEOF(str_pack) Then
                            Call RsBufSet(DefCmdEOF)
                        End If
                        Call RsBufSet(str_pack)

                        If c_Last = Len(str_Work) Then Exit Do

                        str_Work = Mid(str_Work, c_Last + 1)

                    Else

                        ' LF and EOF are stripped from the fragment now, so only the first of each
                        ' per fragment is removed before it is joined.
                        Call CheckLF(str_Work)
                        If CheckEOF(str_Work) Then
                            Call RsBufSet(DefCmdEOF)
                        End If
                        m_str_pack = m_str_pack & str_Work
                        Exit Do
                    End If
                Loop
        End Select

    End Sub

    Public Function InputDataCR(ByVal cmd As String, ByRef buf As String, ByVal TmOut As Short) As Short
        ' Separate from OnComm's pending text; anything after the first CR is kept here for the
        ' next call.
        Static m_str_pack As String
        Dim str_Work As String
        Dim c_Last As Short
        Dim dwTim As Integer
        Dim timeLimit As String = "OK" & cr

        On Error GoTo InputDataCRErr

        InputDataCR = LANLALIN_OK

        ' timeGetTime counts milliseconds, so TmOut is in tenths of a second; TmOut = 5 gives 500
        ' ms.
        Dim lTmp As Integer = TmOut * 100
        MSComm1.Output = cmd & cr
        Application.DoEvents()

        System.Threading.Thread.Sleep(10)

        dwTim = timeGetTime
        Do
            str_Work = MSComm1.Input
            m_str_pack = m_str_pack & str_Work

            c_Last = InStr(m_str_pack, cr)

            ' Timeout is tested after the read. A reply completed on the last pass is still
            ' returned.
            If c_Last <= 0 AndAlso (timeGetTime - dwTim) >= lTmp Then
                InputDataCR = LANLALIN_RSTOUTERR
                Exit Do
            End If
        Loop While c_Last <= 0

        If InputDataCR = LANLALIN_OK Then
            buf = Strings.Left(m_str_pack, c_Last - 1)
            m_str_pack = Mid(m_str_pack, c_Last + 1)
        End If

        Exit Function

InputDataCRErr:
        InputDataCR = LANLALIN_COM_REVE_NG
        Err.Clear()

    End Function

    Private Sub RsBufClear()
        '受信バッファクリア
        Dim sTmp As String

        Do
            sTmp = ""
            ' Reads up to 11 entries per batch, with DoEvents letting OnComm add more, and stops
            ' after a batch yields nothing. A queued empty line reads the same as an empty ring.
            For i As Short = 0 To 10
                Call Application.DoEvents()
                sTmp = sTmp & RsBufInp()
            Next i
        Loop While sTmp <> ""
    End Sub

    Sub RsBufInit()
        '受信バッファクリア

        RsBufClear()

        'バッファーポインタ、書き込みフラグクリア
        gRsWCnt = 0
        gRsRCnt = 0
        gRsFlg = 0

    End Sub

    Private Function RsBufInp() As String


        ' Equal indices mean the ring is empty.
        If gRsWCnt = gRsRCnt Then
            RsBufInp = ""
        Else
            RsBufInp = gRsBuf(gRsRCnt)
            gRsRCnt = gRsRCnt + 1

            If gRsRCnt > DefRecveMax Then
                gRsRCnt = 0
                gRsFlg = 0
            End If
        End If
    End Function

    Private Function RsBufSet(ByVal str_Renamed As String) As Boolean

        RsBufSet = True

        gRsBuf(gRsWCnt) = str_Renamed
        gRsWCnt = gRsWCnt + 1

        ' Wraps after slot 5000 and marks that the writer is one lap ahead of the reader.
        If gRsWCnt > DefRecveMax Then
            gRsWCnt = 0
            gRsFlg = 1
        End If

        If gRsWCnt > gRsRCnt And gRsFlg = 1 Then
            'エラーコード設定
            SetDefErrMessage(DefRBufOverFlrow, "")
        End If


    End Function

    Function cmd_inp(ByVal cmd As String, ByRef buf As String, ByVal TmOut As Short) As Short

        '指定秒数はTmOut * 100を使用
        Dim str_Renamed As String
        Dim timer As Integer
        Dim dwTim As Integer

        '送信する
        MSComm1.Output = cmd & vbCr
        '送信終了

        timer = TmOut * 100
        dwTim = timeGetTime
        Do
            Application.DoEvents()
            str_Renamed = RsBufInp()
            ' "EOF" markers are skipped. The result stays 0 unless the wait times out, and 8
            ' equals LANLALIN_RSTOUTERR.
            If str_Renamed = DefCmdEOF Then
                'EOF
            ElseIf str_Renamed <> "" Then
                buf = str_Renamed
                Exit Do
            End If
            '受信時間超過チェック
            If (timeGetTime - dwTim) >= timer Then
                cmd_inp = 8    '受信時間超過
                Exit Do
            End If
        Loop
    End Function

    ''' <summary>
    ''' Same polling as cmd_inp, without sending a command first.
    ''' </summary>
    Function InputBuf(ByRef buf As String, ByVal TmOut As Short) As Short

        Dim str_Renamed As String
        Dim timer As Integer
        Dim dwTim As Integer

        timer = TmOut * 100
        dwTim = timeGetTime
        Do
            Application.DoEvents()
            str_Renamed = RsBufInp()
            If str_Renamed <> "" Then
                If str_Renamed <> DefCmdEOF Then
                    buf = str_Renamed

                    Exit Do
                End If
            End If

            If (timeGetTime - dwTim) >= timer Then
                InputBuf = 8
                Exit Do
            End If
        Loop
    End Function

    Sub SetRThreshold(ByVal lFlg As Short)

        ' With MSComm, 0 stops comEvReceive events, so OnComm no longer fills the ring; a positive
        ' value raises the event once that many characters are buffered.
        MSComm1.RThreshold = lFlg

    End Sub

    Function rs_init(ByVal flg As Short) As Short
        Dim lTmp As String

        rs_init = 0

        If flg = 0 Then
            ' Every setting runs even if one fails; a nonzero Err.Number afterwards turns the
            ' result into -1.
            On Error Resume Next

            MSComm1.CommPort = lComm.PortNo.Data

            ' Builds the MSComm settings string in the order baud, parity, data bits, stop bits,
            ' for example "9600,N,8,1".
            lTmp = lComm.BaundRate.Data & "," & lComm.Parity.Data & "," & lComm.DataBits.Data & "," & lComm.StopBit.Data
            MSComm1.Settings = lTmp

            MSComm1.RThreshold = lComm.RThreshold
            MSComm1.SThreshold = lComm.SThreshold
            MSComm1.Handshaking = lComm.Handshaking
            MSComm1.InBufferSize = lComm.InBufferSize
            MSComm1.OutBufferSize = lComm.OutBufferSize
            MSComm1.InputLen = lComm.InputLen
            MSComm1.InputMode = lComm.InputMode
            MSComm1.RTSEnable = True

            MSComm1.PortOpen = True

            If Err.Number Then
                rs_init = -1
            End If

        Else
            MSComm1.PortOpen = False
            If Err.Number Then
                rs_init = -1
            End If
        End If

        Err.Clear()

    End Function

    Private Sub CheckLF(ByRef str_Renamed As String)
        Dim wLf As Short

        ' Only the first LF is removed. "AB" & vbLf & "C" becomes "ABC", and a trailing LF is
        ' simply cut off.
        wLf = InStr(str_Renamed, Chr(10))
        If wLf > 0 Then
            If wLf <> Len(str_Renamed) Then
                If wLf = 1 Then
                    str_Renamed = Mid(str_Renamed, wLf + 1)
                Else
                    str_Renamed = Strings.Left(str_Renamed, wLf - 1) + Mid(str_Renamed, wLf + 1)
                End If
            Else
                str_Renamed = Strings.Left(str_Renamed, wLf - 1)
            End If
        End If
    End Sub

    Private Function CheckEOF(ByRef str_Renamed As String) As Boolean
        Dim wLf As Short

        CheckEOF = False

        ' Like CheckLF, but for character 26, and it returns True when one was removed.
        wLf = InStr(str_Renamed, Chr(DefCmdEOFHEX))
        If wLf > 0 Then
            If wLf <> Len(str_Renamed) Then
                If wLf = 1 Then
                    str_Renamed = Mid(str_Renamed, wLf + 1)
                Else
                    str_Renamed = Strings.Left(str_Renamed, wLf - 1) + Mid(str_Renamed, wLf + 1)
                End If
            Else
                str_Renamed = Strings.Left(str_Renamed, wLf - 1)
            End If
            CheckEOF = True
        End If
    End Function

End Class
