' Runs a scripted series of numbered commands through CmdInput and shows each exchange as one line
' in List1. CommandCheck resets the shared counter lCmdNo, then runs each check group whose menu
' item is ticked. Every group calls SetCommand to send a command and store the exchange in the
' lCmd table, then calls DispCmdData to append that entry as a line. The table stays filled after
' a run, so the redisplay menu can redraw it in the other display mode without sending again, and
' the save menu can write it to a CSV file. Loading the form starts a run only when
' gFlg.CommPortInit is nonzero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class FrmCommandCheck
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bound of lCmd. Slot 0 is never used, so a run can hold 200 entries; all five groups
    ''' together send 159 commands (7 + 27 + 62 + 59 + 4).
    ''' </summary>
    Private Const DefCmdMax As Short = 200
    ''' <summary>
    ''' One sent command. iCmdNo is the command number and sWrightData is the argument handed to
    ''' CmdInput. sCmd is the copy of that argument taken after the call, used for display and
    ''' saving. sReadData is the reply slot passed to CmdInput, and sStatus is either "OK" or the
    ''' nonzero status as text.
    ''' </summary>
    Private Structure DataForm
        Dim iCmdNo As Short
        Dim sCmd As String
        Dim sReadData As String
        Dim sWrightData As String
        Dim sStatus As String
    End Structure
    Dim lCmd(DefCmdMax) As DataForm
    ''' <summary>
    ''' Number of filled entries in lCmd. Only CommandCheck resets it to 0; the redisplay and save
    ''' handlers read it.
    ''' </summary>
    Dim lCmdNo As Short
    ''' <summary>
    ''' Timeout passed to every CmdInput call. It is set only when the form loads with the port
    ''' initialized; otherwise it stays 0.
    ''' </summary>
    Dim lTimeOut As Short

    ''' <summary>
    ''' Advances lCmdNo, then records one command at that slot, so entries run from 1 to lCmdNo. It
    ''' returns 0 when CmdInput gives 0 and 1 otherwise.
    ''' </summary>
    Private Function SetCommand(ByVal lcc As Short, Optional ByVal lRet As String = "") As Short
        Dim lCnt As Short
        Dim i As Integer
        Dim lSts As Short

        SetCommand = 0
        lCmdNo = lCmdNo + 1
        i = lCmdNo
        lCmd(i).iCmdNo = lcc
        lCmd(i).sWrightData = lRet

        ' sReadData and sWrightData are passed as arguments, so whatever they hold once CmdInput
        ' returns is what the entry keeps.
        lSts = CmdInput(lCmd(i).iCmdNo, lCmd(i).sReadData, lTimeOut, lCmd(i).sWrightData)
        ' The Short status is stored as text, for example 3 becomes "3", and it stays that way
        ' unless it is 0.
        lCmd(i).sStatus = lSts
        lCmd(i).sCmd = lCmd(i).sWrightData

        ' A status of 0 from CmdInput counts as success and is stored as "OK".
        If (lSts = 0) Then
            lCmd(i).sStatus = "OK"
        Else
            SetCommand = 1
        End If

    End Function

    ''' <summary>
    ''' Sends command 5 with an empty argument, then queries commands 6 through 11 with "?". Each
    ''' assignment overwrites the return value, so the result reflects command 11 only.
    ''' </summary>
    Private Function CheckAppinfo(ByVal lDflg As Boolean) As Short
        Dim i As Short

        CheckAppinfo = 0
        CheckAppinfo = SetCommand(5, "")
        DispCmdData(List1, lDflg, lCmdNo)
        For i = 6 To 11
            CheckAppinfo = SetCommand(i, "?")
            DispCmdData(List1, lDflg, lCmdNo)
        Next i
    End Function
    ''' <summary>
    ''' Sends commands 12 and 13 with arguments 0 to 7 and command 14 with 0 to 8, then commands 16
    ''' and 17 with no argument: 27 entries in all. Under Option Strict Off each number becomes its
    ''' text, so 3 is sent as "3". The return comes from the last call only.
    ''' </summary>
    Private Function CheckGetData(ByVal lDflg As Boolean) As Short
        Dim lCnt As Short

        CheckGetData = 0
        '平均処理データ取得
        For lCnt = 0 To 7
            CheckGetData = SetCommand(12, (lCnt))
            DispCmdData(List1, lDflg, lCmdNo)
        Next lCnt
        For lCnt = 0 To 7
            CheckGetData = SetCommand(13, (lCnt))
            DispCmdData(List1, lDflg, lCmdNo)
        Next lCnt
        For lCnt = 0 To 8
            CheckGetData = SetCommand(14, (lCnt))
            DispCmdData(List1, lDflg, lCmdNo)
        Next lCnt
        '基本設定データセット
        CheckGetData = SetCommand(16, "")
        DispCmdData(List1, lDflg, lCmdNo)
        CheckGetData = SetCommand(17, "")
        DispCmdData(List1, lDflg, lCmdNo)
    End Function
    ''' <summary>
    ''' Sends 62 commands in a fixed order, pausing after most of them. Commands 27 and 29 alternate
    ''' a query with setting 0 and 1, so each write is followed by a "?" query.
    ''' </summary>
    Private Function CheckManualCtrl(ByVal lDflg As Boolean) As Short
        Dim lCnt As Short

        CheckManualCtrl = 0
        'コマンドDキーモード
        CheckManualCtrl = SetCommand(18, "")
        DispCmdData(List1, lDflg, lCmdNo)
        CheckManualCtrl = SetCommand(19, "")
        DispCmdData(List1, lDflg, lCmdNo)
        'データセット取得
        '----> Default 表示
        '濃度、温度、値スパン表示
        For lCnt = 0 To 5
            CheckManualCtrl = SetCommand(22, "")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(300)
        Next lCnt
        '濃度、温度、値スパン表示
        For lCnt = 0 To 5
            CheckManualCtrl = SetCommand(23, "")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(300)
        Next lCnt
        '流量,湿度表示
        CheckManualCtrl = SetCommand(24, "")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        '１平均表示
        For lCnt = 0 To 7
            CheckManualCtrl = SetCommand(21, "")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(300)
        Next lCnt
        '原単位/比表示
        For lCnt = 0 To 7
            CheckManualCtrl = SetCommand(20, "")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(300)
        Next lCnt
        'データセットビーブ音有無
        CheckManualCtrl = SetCommand(26, "")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        'アトッシュ通信
        CheckManualCtrl = SetCommand(27, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(27, "0")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(27, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(27, "1")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(27, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)

        '頭文字セット
        For lCnt = 0 To 6
            CheckManualCtrl = SetCommand(28, (lCnt))
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(100)
        Next lCnt
        'RS/232C出力スイッチ
        CheckManualCtrl = SetCommand(29, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(29, "1")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(29, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)

        CheckManualCtrl = SetCommand(29, "0")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)
        CheckManualCtrl = SetCommand(29, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        Sleep(100)

        '湿度成分セット
        For lCnt = 1 To 6
            CheckManualCtrl = SetCommand(30, (lCnt))
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(100)
            CheckManualCtrl = SetCommand(30, "?")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(100)
        Next lCnt

        ' Ends by setting command 30 to 1; the integer is converted to "1" like the loop values.
        CheckManualCtrl = SetCommand(30, 1)
        DispCmdData(List1, lDflg, lCmdNo)

    End Function
    ''' <summary>
    ''' Queries every command number from 31 through 89 with "?", which is 59 entries. The return
    ''' reflects command 89 only.
    ''' </summary>
    Private Function CheckSetCommand(ByVal lDflg As Boolean) As Short
        Dim lCnt As Short

        CheckSetCommand = 0
        '各種設定箇所取得
        For lCnt = 31 To 89
            CheckSetCommand = SetCommand(lCnt, "?")
            DispCmdData(List1, lDflg, lCmdNo)
            Sleep(100)
        Next lCnt
    End Function
    ''' <summary>
    ''' Queries only commands 90, 91, 95 and 97.
    ''' </summary>
    Private Function CheckExt(ByVal lDflg As Boolean) As Short
        Dim lCnt As Short

        CheckExt = 0
        CheckExt = SetCommand(90, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        CheckExt = SetCommand(91, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        CheckExt = SetCommand(95, "?")
        DispCmdData(List1, lDflg, lCmdNo)
        CheckExt = SetCommand(97, "?")
        DispCmdData(List1, lDflg, lCmdNo)
    End Function

    ''' <summary>
    ''' Public entry point, also used by the resend menu. lDflg selects the display mode and is
    ''' passed unchanged to each group and to DispCmdData.
    ''' </summary>
    Public Sub CommandCheck(ByVal lDflg As Boolean)
        Dim i, ll As Short

        ' Restarting the count at 0 makes this run overwrite the table from slot 1, so earlier
        ' results are no longer available for redisplay or saving.
        lCmdNo = 0
        List1.Items.Clear()
        List1.Font = VB6.FontChangeSize(List1.Font, 12.0!)
        List1.Items.Add("Command Test Start------------------------------")
        List1.Items.Add("Setting Data Read Test -------------------------")

        ' ll keeps only the value returned by the last ticked group. With no group ticked it stays
        ' 0, and the blank line is written.
        ll = 0
        If (MnuAppInfo.Checked = True) Then
            ll = CheckAppinfo(lDflg)
        End If

        If (MnuGetData.Checked = True) Then
            ll = CheckGetData(lDflg)
        End If

        If (MnuManualCtrl.Checked = True) Then
            ll = CheckManualCtrl(lDflg)
        End If

        If (MnuSetCommand.Checked = True) Then
            ll = CheckSetCommand(lDflg)
        End If

        If (MnuExt.Checked = True) Then
            ll = CheckExt(lDflg)
        End If
        If (ll = 1) Then
            List1.Items.Add("Setting Data Read Error ------------------------")
        Else
            List1.Items.Add("")
        End If

        List1.Items.Add("Setting Data Wright Test -----------------------")
        List1.Items.Add("Test End ---------------------------------------")

    End Sub

    ''' <summary>
    ''' Builds one list line for table entry lCno and returns 0 when its status is "OK", 1
    ''' otherwise. For example, entry 7 holding command 11 starts "No. =007:Command No.=011---&gt;
    ''' ", followed by the sent text, the reply and the status, separated by arrows.
    ''' </summary>
    Private Function DispCmdData(ByVal lLst As System.Windows.Forms.ListBox, ByVal lDflg As Boolean, ByVal lCno As Short) As Short
        Dim lCnt As Short
        Dim i As Integer
        Dim ctmp, sDt, sBuf As String

        i = lCno
        sBuf = "No. =" & VB6.Format(lCno, "000") & ":Command No.=" & VB6.Format(lCmd(i).iCmdNo, "000") & "---> "
        sDt = lCmd(i).sCmd
        If (lDflg = True) Then
            ' In this mode sDt is appended as it stands after AscToBCDHex returns, without
            ' padding.
            AscToBCDHex(sDt)
            sBuf = sBuf & sDt & "---> "
        Else
            ' Format with "!" fills the @ placeholders from the left, padding short text with
            ' trailing spaces so the arrows line up from line to line.
            sBuf = sBuf & VB6.Format(sDt, "!@@@@@@@@@@@@@@@") & "---> "
        End If

        sDt = lCmd(i).sReadData
        If (lDflg = True) Then
            AscToBCDHex(sDt)
            sBuf = sBuf & sDt & "---> "
        Else
            sBuf = sBuf & VB6.Format(sDt, "!@@@@@@@@@@@@@@@") & "---> "
        End If
        sBuf = sBuf & lCmd(i).sStatus
        lLst.Items.Add(sBuf)

        DispCmdData = IIf(lCmd(i).sStatus = "OK", 0, 1)
    End Function

    ''' <summary>
    ''' Redraws the list from the stored table without sending anything, so the display mode can be
    ''' switched after a run. ll holds the result of the last entry only. With an empty table the
    ''' loop is skipped, ll stays 0 and a blank line is written.
    ''' </summary>
    Private Sub CommandCheckDisp(ByVal lDflg As Boolean)
        Dim i As Short
        Dim ll As Short

        List1.Items.Clear()
        List1.Font = VB6.FontChangeSize(List1.Font, 12.0!)
        List1.Items.Add("Command Test Start------------------------------")
        List1.Items.Add("Setting Data Read Test -------------------------")

        For i = 1 To lCmdNo
            ll = DispCmdData(List1, lDflg, i)
        Next i

        If (ll = 1) Then
            List1.Items.Add("Setting Data Read Error ------------------------")
        Else
            List1.Items.Add("")
        End If

        List1.Items.Add("Setting Data Wright Test -----------------------")
        List1.Items.Add("Test End ---------------------------------------")


    End Sub

    ''' <summary>
    ''' Writes one record per stored entry, 1 to lCmdNo, holding the command number, sent text and
    ''' reply. WriteLine separates the fields with commas and quotes the strings. Output mode
    ''' replaces any existing file, and the path is relative to the current directory.
    ''' </summary>
    Public Sub MnuSaveStting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSaveStting.Click
        Dim fp As Short
        Dim i As Short
        Dim ii As Integer

        fp = FreeFile()
        FileOpen(fp, ".\StandSetting.csv", OpenMode.Output)
        For i = 1 To lCmdNo
            ii = i
            WriteLine(fp, lCmd(ii).iCmdNo, lCmd(ii).sCmd, lCmd(ii).sReadData)
        Next i
        FileClose(fp)
    End Sub

    ''' <summary>
    ''' Centers the form over frmAppMain in twips: left = (main width − form width) / 2 + main left.
    ''' For example, widths 9000 and 6000 with main left 1000 give 2500.
    ''' </summary>
    Private Sub FrmCommandCheck_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '画面中央化
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left))
        Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top))
        ' The timeout is copied before the first run because every SetCommand call uses it.
        If (gFlg.CommPortInit <> 0) Then
            lTimeOut = lVal.TimeOut
            CommandCheck(MnuDispMode1(1).Checked)
        End If
    End Sub

    ''' <summary>
    ''' Sizes the list to the client area minus a 300-twip right margin and a 500-twip bottom
    ''' margin. When the client is no larger than the margin, for example 200 twips wide giving
    ''' −100, the full client size is used instead.
    ''' </summary>
    Private Sub FrmCommandCheck_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim W As Integer
        W = VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - 300
        If W <= 0 Then W = VB6.PixelsToTwipsX(Me.ClientRectangle.Width)
        List1.Width = VB6.TwipsToPixelsX(W)
        W = VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - 500
        If W <= 0 Then W = VB6.PixelsToTwipsY(Me.ClientRectangle.Height)
        List1.Height = VB6.TwipsToPixelsY(W)


    End Sub

    ''' <summary>
    ''' Each toggle handler like this one only flips its own Checked state; CommandCheck reads these
    ''' states to choose which groups to run.
    ''' </summary>
    Public Sub MnuAppInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuAppInfo.Click
        If (MnuAppInfo.Checked = True) Then
            MnuAppInfo.Checked = False
        Else
            MnuAppInfo.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking either item flips both, so items 0 and 1 always end opposite each other. Item 1
    ''' checked selects the AscToBCDHex display in the load, resend and redisplay paths.
    ''' </summary>
    Public Sub MnuDispMode1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuDispMode1.Click
        Dim Index As Short = MnuDispMode1.GetIndex(eventSender)

        If (Index = 0) Then
            If (MnuDispMode1(0).Checked = True) Then
                MnuDispMode1(0).Checked = False
                MnuDispMode1(1).Checked = True
            Else
                MnuDispMode1(0).Checked = True
                MnuDispMode1(1).Checked = False
            End If
        Else
            If (MnuDispMode1(1).Checked = True) Then
                MnuDispMode1(1).Checked = False
                MnuDispMode1(0).Checked = True
            Else
                MnuDispMode1(1).Checked = True
                MnuDispMode1(0).Checked = False
            End If
        End If
    End Sub

    Public Sub MnuExt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuExt.Click
        If (MnuExt.Checked = True) Then
            MnuExt.Checked = False
        Else
            MnuExt.Checked = True
        End If
    End Sub

    Public Sub MnuGetData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGetData.Click
        If (MnuGetData.Checked = True) Then
            MnuGetData.Checked = False
        Else
            MnuGetData.Checked = True
        End If
    End Sub
    Public Sub MnuManualCtrl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuManualCtrl.Click
        If (MnuManualCtrl.Checked = True) Then
            MnuManualCtrl.Checked = False
        Else
            MnuManualCtrl.Checked = True
        End If
    End Sub
    Public Sub MnuReDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuReDisp.Click
        CommandCheckDisp(MnuDispMode1(1).Checked)
    End Sub

    ''' <summary>
    ''' Sends the whole sequence again with the stored timeout and current mode, replacing the table
    ''' contents.
    ''' </summary>
    Public Sub MnuReSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuReSend.Click
        CommandCheck(MnuDispMode1(1).Checked)
    End Sub

    Public Sub MnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuExit.Click
        Me.Close()
    End Sub


    Public Sub MnuSetCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSetCommand.Click
        If (MnuSetCommand.Checked = True) Then
            MnuSetCommand.Checked = False
        Else
            MnuSetCommand.Checked = True
        End If
    End Sub
End Class
