' Board-inspection form that drives a stand unit through the LANLALIN1 calls and logs every step
' as text lines in Text1 through TextOut. The setup handlers write the password, model name and
' stand number, then read each value back and print OK or NG. The DA buttons nudge the zero points
' held in LANLALIN1Base.StandVal and send them to the unit straight away. The stand-control menu
' runs a polling loop on lJobFlg, which the buttons set through frmAppMain.JobFlgSet. Each pending
' job is run once, then cleared to 0. ObjContorol locks the rest of the form while the DA frame or
' the control loop is active.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#Region "基板検査、初期設定"
Friend Partial Class frmBordInspection
	Inherits System.Windows.Forms.Form
    Private Const DefLANLALINName As String = "LANLALIN"      'プリント用（用紙端数の算定用）
    ''' <summary>
    ''' Job codes that the button handlers pass to frmAppMain.JobFlgSet and that the
    ''' MnuStandContorol loop matches against lJobFlg; 0 means no job is pending.
    ''' </summary>
    Private Const DefAutoUpKey As Short = 100       'AutoUpファンクションキー
    Private Const DefAutoDownKey As Short = 101     'AutoDownファンクションキー
    Private Const DefStopKey As Short = 300         'Stopファンクションキー
    Private Const DefFZKey As Short = 400           'ManualFZファンクションキー
    Private Const DefXZKey As Short = 401           'ManualXZファンクションキー
    Private Const DefFramHide As Short = 900        'Frame4の表示を消す。

    ''' <summary>
    ''' Callers pass "" or " -&gt; " as the terminator to keep a log line open, so a later call can
    ''' add to the same line, for example "Output 04H -&gt; 04H OK".
    ''' </summary>
    Private Sub TextOut(ByVal lstr As String, Optional ByVal lStr2 As String = vbCrLf)
        'テキストボックスへの一行出力（改行を含む）
        Text1.Text = Text1.Text & lstr & lStr2
        ' Puts the caret after the text that was just added.
        Text1.SelectionStart = Len(Text1.Text)
    End Sub

    ''' <summary>
    ''' Writes the pattern lChNo to the output port, reads the output and then the input port back,
    ''' and compares each against the pattern. With lFlg 0 the read value is ANDed with the pattern:
    ''' pattern 04H and read 05H gives 04H, which is OK, because only the pattern bit must be on.
    ''' With any other lFlg it is ORed: pattern FBH and read FBH gives OK, but read FFH gives FFH,
    ''' which is NG, because the cleared bit must read 0.
    ''' </summary>
    Private Sub IOCheck(ByVal lChNo As Byte, ByVal lFlg As Short)
        'I/Oチェックサブルーチン
        'InputパラメーターlFlg      0:全てOff 以外全てON
        'OutputIOのチェック（全てOn)をInputIOがチェックする。
        Dim wOutStat As Byte
        Dim wInStat As Byte
        Dim lRtn As Short

        wInStat = lChNo
        TextOut("Output " & Hex(wInStat).PadLeft(2, "0"c) & "H", " -> ")
        ' Each stage runs only if the previous call returned 0; the first error code is printed
        ' once at the end.
        lRtn = LANLALIN1SetOutputIO(lVal.TimeOut, wInStat)
        If lRtn = 0 Then
            '出力
            lRtn = LANLALIN1GetOutputIO(lVal.TimeOut, wOutStat)  'タイムアウトは読出し時に
            If lRtn = 0 Then
                If lFlg = 0 Then
                    wOutStat = wOutStat And wInStat
                Else
                    wOutStat = wOutStat Or wInStat
                End If
                TextOut(Hex(wOutStat).PadLeft(2, "0"c) & "H", "")
                If wInStat = wOutStat Then
                    TextOut(" OK", "")
                    wInStat = wOutStat
                Else
                    TextOut(" NG", "")
                End If
                '入力
                TextOut(": Input " & Hex(wInStat).PadLeft(2, "0"c) & "H", " -> ")
                lRtn = LANLALIN1GetInputIO(lVal.TimeOut, wOutStat)  'タイムアウトは読出し時に
                If lRtn = 0 Then
                    If lFlg = 0 Then
                        wOutStat = wOutStat And wInStat
                    Else
                        wOutStat = wOutStat Or wInStat
                    End If
                    TextOut(Hex(wOutStat).PadLeft(2, "0"c) & "H", "")
                    If wInStat = wOutStat Then
                        TextOut(" OK", vbCrLf)
                    Else
                        TextOut(" NG", vbCrLf)
                    End If
                End If
            End If
        End If
        ' The result is appended to whatever line is still open, which may end in " -> ".
        If lRtn <> 0 Then TextOut(lRtn, vbCrLf)
    End Sub

    ''' <summary>
    ''' First walks a single set bit through all eight positions using AND mode, then a single
    ''' cleared bit using OR mode, printing one line per pattern.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        'I/Oチェック 単独
        TextOut("I/O Checking....Start", vbCrLf)
        ' Pattern 0 in AND mode always compares equal, so this step only shows whether the port
        ' calls succeed.
        IOCheck(0, 0)
        IOCheck(1, 0)
        IOCheck(2, 0)
        IOCheck(4, 0)
        IOCheck(8, 0)
        IOCheck(16, 0)
        IOCheck(32, 0)
        IOCheck(64, 0)
        IOCheck(128, 0)
        '戻り位置は、基本的にはFF
        IOCheck(254, 1)
        IOCheck(253, 1)
        IOCheck(251, 1)
        IOCheck(247, 1)
        IOCheck(239, 1)
        IOCheck(223, 1)
        IOCheck(191, 1)
        IOCheck(127, 1)
        TextOut("I/O Checking....END", vbCrLf)
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        'IN/OUT Pulseチェック 単独

    End Sub

    ''' <summary>
    ''' Index 0 raises the channel-1 zero point by one and any other index lowers it. The new value
    ''' is sent at once and shown in hex, for example 7F after one up-click from 7E.
    ''' </summary>
    Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
        Dim Index As Short = Command12.GetIndex(eventSender)
        'DACh1ゼロ点調整Up/Down
        If Index = 0 Then
            LANLALIN1Base.StandVal.DACh1ZeroPoint = LANLALIN1Base.StandVal.DACh1ZeroPoint + 1
        Else
            LANLALIN1Base.StandVal.DACh1ZeroPoint = LANLALIN1Base.StandVal.DACh1ZeroPoint - 1
        End If
        LANLALIN1SetOutputDA1(lVal.TimeOut, LANLALIN1Base.StandVal.DACh1ZeroPoint)
        Text5.Text = Hex(LANLALIN1Base.StandVal.DACh1ZeroPoint)

    End Sub

    ''' <summary>
    ''' Same as Command12, but for channel 2, shown in Text6.
    ''' </summary>
    Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
        Dim Index As Short = Command14.GetIndex(eventSender)
        'DACh２ゼロ点調整Up/Down
        If Index = 0 Then
            LANLALIN1Base.StandVal.DACh2ZeroPoint = LANLALIN1Base.StandVal.DACh2ZeroPoint + 1
        Else
            LANLALIN1Base.StandVal.DACh2ZeroPoint = LANLALIN1Base.StandVal.DACh2ZeroPoint - 1
        End If
        LANLALIN1SetOutputDA2(lVal.TimeOut, LANLALIN1Base.StandVal.DACh2ZeroPoint)
        Text6.Text = Hex(LANLALIN1Base.StandVal.DACh2ZeroPoint)

    End Sub

    ''' <summary>
    ''' Enters zero-point adjustment. It locks the other controls, shows the current values,
    ''' switches both DA outputs to the Zero source and shows the Frame3 buttons.
    ''' </summary>
    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        ObjContorol(False)
        Text5.Text = Hex(LANLALIN1Base.StandVal.DACh1ZeroPoint)
        Text6.Text = Hex(LANLALIN1Base.StandVal.DACh2ZeroPoint)
        LANLALIN1SetOutputSelectDA1(lVal.TimeOut, DacOutSel.Zero)
        LANLALIN1SetOutputSelectDA2(lVal.TimeOut, DacOutSel.Zero)
        Frame3.Visible = True
    End Sub

    ''' <summary>
    ''' Leaves adjustment, setting DA1 back to Voltage and DA2 to Position before the rest of the
    ''' form is unlocked.
    ''' </summary>
    Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
        LANLALIN1SetOutputSelectDA1(lVal.TimeOut, DacOutSel.Voltage)
        LANLALIN1SetOutputSelectDA2(lVal.TimeOut, DacOutSel.Position)
        Frame3.Visible = False
        ObjContorol(True)
    End Sub

    ''' <summary>
    ''' Logs "old-&gt;new" and then the value read back. Only an exact match with Text2 counts as
    ''' OK.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        'PassWord設定
        Dim stw As Short
        Dim rtn As String = ""
        TextOut("Password Setting...", "")
        TextOut(LANLALIN1Base.StandVal.PassWord, "->")
        TextOut(Text2.Text, "")
        stw = LANLALIN1SetPassWord(lVal.TimeOut, Text2.Text)
        ' If the read-back call fails, the comparison still runs on whatever rtn holds, and the
        ' error code follows on the next line.
        If stw = 0 Then
            stw = LANLALIN1GetPassWord(lVal.TimeOut, rtn)
            TextOut(rtn, "")
            If Text2.Text = rtn Then
                TextOut("....Setting OK", vbCrLf)
            Else
                TextOut("....Setting NG", vbCrLf)
            End If
        End If
        If stw <> 0 Then TextOut(stw, vbCrLf)
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        '形式名設定
        Dim rtn As String
        TextOut("Stand Model Name Setting...", "")
        TextOut(LANLALIN1Base.ModelName, "->")
        TextOut(Text3.Text, "")
        rtn = LANLALIN1SetModelName(lVal.TimeOut, Text3.Text)
        If rtn = 0 Then
            LANLALIN1GetModelName(lVal.TimeOut, rtn)
            ' Padding around the read-back name is trimmed before it is compared with Text3.
            If Trim(rtn) = Text3.Text Then
                TextOut("....Setting OK", vbCrLf)
            Else
                TextOut("....Setting NG", vbCrLf)
            End If
        Else
            TextOut(rtn, vbCrLf)
        End If
    End Sub

    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        '機器No.設定 00H(NoMatter)
        Dim byt As Byte
        Dim rtn As Short
        TextOut("Stand no. Setting...", "")
        TextOut(LANLALIN1Base.StandNo, "->")
        TextOut(Text4.Text, "")
        rtn = LANLALIN1SetStandNo(lVal.TimeOut, Text4.Text)
        If rtn = 0 Then
            LANLALIN1GetStandNo(lVal.TimeOut, byt)
            ' Text4 must hold a number, because CDbl converts it for the comparison with the byte
            ' read back.
            If byt = CDbl(Text4.Text) Then
                TextOut("....Setting OK", vbCrLf)
            Else
                TextOut("....Setting NG", vbCrLf)
            End If
        Else
            TextOut(rtn, vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Runs the three write-and-verify steps in a fixed order, one log line each; a failure in one
    ''' step does not stop the next.
    ''' </summary>
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        '一括書込み
        Command1_Click(Command1, New System.EventArgs())
        Command7_Click(Command7, New System.EventArgs())
        Command9_Click(Command9, New System.EventArgs())
    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        Text1.Text = ""
    End Sub

    Private Sub FrmBordInspection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '親フォームのセンタ位置
        Me.Left = VB6.TwipsToPixelsX(((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2) + VB6.PixelsToTwipsX(frmAppMain.Left))
        Me.Top = VB6.TwipsToPixelsY(((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2) + VB6.PixelsToTwipsY(frmAppMain.Top))

        frmAppMain.LocalValueSet2()
        'ゲージ設定内容の表示
        GageInfoDispText(Text1)
        Dim stw As Short
        ' On success, the current password is taken from LANLALIN1Base.StandVal.PassWord rather
        ' than from the argument.
        stw = LANLALIN1GetPassWord(lVal.TimeOut, "")
        If stw = 0 Then
            TextOut("Current Password ....", LANLALIN1Base.StandVal.PassWord)
            Text2.Text = LANLALIN1Base.StandVal.PassWord
        Else
            TextOut(stw, "")
            Text2.Text = ""
        End If
        TextOut("", vbCrLf)
        '形式名の取得（スタンド）
        Text3.Text = LANLALIN1Base.ModelName
        '機器ナンバーの取得（スタンド）
        Text4.Text = LANLALIN1Base.StandNo
    End Sub

    Public Sub MnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuExit.Click
        Me.Close()
    End Sub

    Public Sub MnuReLoadStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuReLoadStatus.Click
        '情報取り込み
        GageInfoDispText(Text1)
    End Sub

    Public Sub MnuSystem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSystem.Click
        VB6.ShowForm(frmSystemSetting, VB6.FormShowConstants.Modal, Me)
    End Sub

    Public Sub MnuTextClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuTextClear.Click
        Text1.Text = ""
    End Sub

    ''' <summary>
    ''' Blocks inside this handler until a DefFramHide job arrives. ObjContorol disables MnuExit
    ''' first, so the form can only leave this loop through the Frame4 hide button.
    ''' </summary>
    Public Sub MnuStandContorol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuStandContorol.Click
        'スタンドコントロールを開始
        Dim lstr As String
        ObjContorol(False)
        Frame4.Visible = True
        lstr = ""
        Do
            ' DoEvents lets the button handlers run and change lJobFlg while this loop holds the
            ' UI thread; Sleep keeps the loop from spinning at full speed.
            System.Windows.Forms.Application.DoEvents()
            Sleep(10)
            Select Case lJobFlg
                Case DefFZKey
                    'ManualFZカット
                    lstr = LANLALIN1ForceZeroKey(lVal.TimeOut)
                    ' The String result is compared with a number through implicit conversion; any
                    ' nonzero code leads to a log message.
                    If lstr <> 0 Then
                        'エラー等のメッセージを表示する。
                        SetMessage(CStr(Err.Number), 0, "log")
                    End If
                    Sleep(10)
                    ' Clearing the flag makes each button press run its command only once.
                    frmAppMain.JobFlgSet(0)
                Case DefXZKey
                    'ManualXZカット
                    lstr = LANLALIN1DisplZeroKey(lVal.TimeOut)
                    If lstr <> 0 Then
                        'エラー等のメッセージを表示する。
                        SetMessage(CStr(Err.Number), 0, "log")
                    End If
                    Sleep(10)
                    frmAppMain.JobFlgSet(0)
                Case DefAutoUpKey
                    'AutoUpKey押下
                    lstr = LANLALIN1CursolUpKey(lVal.TimeOut)
                    If lstr <> 0 Then
                        'エラー等のメッセージを表示する。
                        SetMessage(CStr(Err.Number), 0, "log")
                    End If
                    frmAppMain.JobFlgSet(0)
                Case DefAutoDownKey
                    lstr = LANLALIN1CursolDownKey(lVal.TimeOut)
                    If lstr <> 0 Then
                        'エラー等のメッセージを表示する。
                        SetMessage(CStr(Err.Number), 0, "log")
                    End If
                    frmAppMain.JobFlgSet(0)
                Case DefStopKey
                    'TestStopキー押下
                    lstr = LANLALIN1TestStopKey(lVal.TimeOut)
                    If lstr <> 0 Then
                        'エラー等のメッセージを表示する。
                        SetMessage(CStr(Err.Number), 0, "log")
                    End If
                    frmAppMain.JobFlgSet(0)
                Case DefFramHide
                    ' This is the only value that ends the loop.
                    lstr = "Hide"
                    frmAppMain.JobFlgSet(0)
            End Select
        Loop Until lstr = "Hide"
        Frame4.Visible = False
        ObjContorol(True)
    End Sub

    Private Sub Command20_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command20.MouseDown
        ' Converts MouseButtons to the numeric button code: Left (&H100000) \ &H100000 gives 1,
        ' which matches VB6 LeftButton, and Right (&H200000) gives 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        'AUTOupスイッチOn
        If Button = VB6.MouseButtonConstants.LeftButton Then
            'AutoUpKey押下
            frmAppMain.JobFlgSet(DefAutoUpKey)
        End If
    End Sub

    ''' <summary>
    ''' Command18 and Command20 only start movement on press; they set no stop job on release.
    ''' </summary>
    Private Sub Command18_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command18.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        If Button = VB6.MouseButtonConstants.LeftButton Then
            frmAppMain.JobFlgSet(DefAutoDownKey)
        End If
    End Sub

    Private Sub Command16_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command16.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        'TestStop押下（ダウンキー）
        If Button = VB6.MouseButtonConstants.LeftButton Then
            'TestStopキー押下
            frmAppMain.JobFlgSet(DefStopKey)
        End If
    End Sub

    Private Sub Command15_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command15.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        'AutoUpスイッチOn
        If Button = VB6.MouseButtonConstants.LeftButton Then
            frmAppMain.JobFlgSet(DefAutoUpKey)
        End If
    End Sub

    ''' <summary>
    ''' Together with Command15_MouseDown this makes a hold-to-run button: pressing queues AutoUp,
    ''' and releasing queues TestStop.
    ''' </summary>
    Private Sub Command15_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command15.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button = VB6.MouseButtonConstants.LeftButton Then
            frmAppMain.JobFlgSet(DefStopKey)
        End If
    End Sub

    Private Sub Command17_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command17.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        'DownKey押下
        If Button = VB6.MouseButtonConstants.LeftButton Then
            'AutoDownKey押下
            frmAppMain.JobFlgSet(DefAutoDownKey)
        End If
    End Sub

    ''' <summary>
    ''' Release handler for Command17, which queues TestStop so downward movement lasts only while
    ''' the button is held.
    ''' </summary>
    Private Sub Command17_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command17.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button = VB6.MouseButtonConstants.LeftButton Then
            'TestStopキー押下
            frmAppMain.JobFlgSet(DefStopKey)
        End If
    End Sub

    Private Sub Command21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command21.Click
        '力点ゼロ（力点リセット）
        frmAppMain.JobFlgSet(DefFZKey)
    End Sub

    Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
        '変位リセット
        frmAppMain.JobFlgSet(DefXZKey)
    End Sub

    Private Sub Command19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command19.Click
        'Frame4を消す
        frmAppMain.JobFlgSet(DefFramHide)
    End Sub
    ''' <summary>
    ''' Frame3 and Frame4 are not touched here, so their buttons stay usable while everything else
    ''' is locked; Text1 is locked as well.
    ''' </summary>
    Private Sub ObjContorol(ByVal cc As Boolean)
        Frame2.Enabled = cc
        Frame1.Enabled = cc
        MnuSystem.Enabled = cc
        MnuTool.Enabled = cc
        MnuExit.Enabled = cc

        Text1.Enabled = cc

    End Sub

End Class
#End Region
