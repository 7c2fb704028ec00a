' Moves the 120-entry command table lVal.LANLALIN between the application and the device, and
' loads that table and other settings from a file. The receive paths send "?" for each entry with
' a non-negative command number and store the reply in StrData, setting Status to 3 on success and
' 5 on failure. The send paths ask CheckSend whether to send an entry and what argument to use,
' then set Status to 4 on success and 6 on failure. LoadSetting reads a sequential file field by
' field, so the field order must match the file exactly. Progress is shown through frmProgressBar
' and ProgressBarSet2 calls with "init", "max", "set" and "false".
Option Strict Off
Option Explicit On
Partial Friend Class frmCondSetting
	Inherits System.Windows.Forms.Form
	
	'設定RECVコマンド再確認
	Public Sub RecvLANLALINCondition()
		
		Dim lnn As Short 'COMMAND SET 番号
		Dim lcno As Short 'COMMANDNO
		Dim strResp As String
		Dim lsts As Short
		Dim errcode As String
		Dim ks As Short
		
		strResp = ""
		' Pause passed to Sleep after each command that is actually issued.
		ks = 10
		frmProgressBar.MdiParent = frmAppMain
		frmProgressBar.Show()
		frmProgressBar.Label1.Text = NomalMsg(DefMsgRecvCond).StrMessage
		frmProgressBar.BringToFront()
		Call ProgressBarSet2("init", 0)
		' The maximum of 120 matches the loop over entries 0 to 119; "set" is given the entry
		' index, so the last value set is 119.
		Call ProgressBarSet2("max", 120)
		
		For lnn = 0 To 119 '送信
			Application.DoEvents()
			' A negative command number means the entry is skipped: nothing is sent and its Status
			' is left unchanged.
			lcno = lVal.LANLALIN(lnn).CommandNo
			'コマンドの送信をキャンセルされなかったか？
			If lcno >= 0 Then
				'送信するコマンドを実行 1.8f対応
				If InStr(1, LANLALIN1Base.RomVersion, "V801", vbTextCompare) Then
					Select Case lcno
						Case 59, 75 To 77, 80 To 83
							' Continue For also skips the Sleep and the progress update at the end
							' of the loop body.
							Continue For
						Case Else
							errcode = "?"
							lsts = CmdInput(lcno, strResp, lVal.TimeOut, errcode)
							If lsts = 0 Then
								' Mid from position 8 drops the first seven characters of the
								' reply; for example, "ABCDEFG 123" becomes " 123", and Trim makes
								' it "123". If the reply is shorter than eight characters, the
								' result is empty.
								lVal.LANLALIN(lnn).StrData = Trim(Mid(strResp, 8))
								lVal.LANLALIN(lnn).Status = 3
								' Entries 20 and 57 mirror each other, so whichever is read also
								' fills the other with the same data and status.
								If lnn = 20 Then 'OVERFORCEはOVERFORCE+UPPER FORCEと連動
									lVal.LANLALIN(57).StrData = Trim(Mid(strResp, 8))
									lVal.LANLALIN(57).Status = 3
								End If
								If lnn = 57 Then 'OVERFORCEはOVERFORCE+UPPER FORCEと連動
									lVal.LANLALIN(20).StrData = Trim(Mid(strResp, 8))
									lVal.LANLALIN(20).Status = 3
								End If
							Else
								' On failure, StrData keeps its old value, and the logged text
								' appends errcode to the message for status lsts.
								lVal.LANLALIN(lnn).Status = 5
								errcode = ErrMsg(lsts).StrMessage & " : Command : " & errcode
								SetMessage(errcode, 0, "log")
							End If
							Call Sleep(ks)
					End Select
				Else
					Select Case lcno
						' Other ROM versions skip command numbers 106 to 113 instead.
						Case 106 To 113
							Continue For
						Case Else
							errcode = "?"
							lsts = CmdInput(lcno, strResp, lVal.TimeOut, errcode)
							If lsts = 0 Then
								lVal.LANLALIN(lnn).StrData = Trim(Mid(strResp, 8))
								lVal.LANLALIN(lnn).Status = 3
								If lnn = 20 Then 'OVERFORCEはOVERFORCE+UPPER FORCEと連動
									lVal.LANLALIN(57).StrData = Trim(Mid(strResp, 8))
									lVal.LANLALIN(57).Status = 3
								End If
								If lnn = 57 Then 'OVERFORCEはOVERFORCE+UPPER FORCEと連動
									lVal.LANLALIN(20).StrData = Trim(Mid(strResp, 8))
									lVal.LANLALIN(20).Status = 3
								End If
							Else
								lVal.LANLALIN(lnn).Status = 5
								errcode = ErrMsg(lsts).StrMessage & " : Command : " & errcode
								SetMessage(errcode, 0, "log")
							End If
							Call Sleep(ks)
					End Select
				End If
			End If
			Call ProgressBarSet2("set", CSng(lnn))
		Next 
		Call ProgressBarSet2("false", 0)
		frmProgressBar.Hide()
	End Sub
	
	'送信する為の事前処理実行
	'処理可-0
	'処理不可-0以外
	Private Function CheckSend(ByVal lCno As Short, ByVal lnn As Short, ByRef lstr As String, ByVal lpss As String) As Short
		' Returns 0 when the entry should be sent, with its argument in lstr; the default of 1
		' holds the entry back, and every case without an assignment keeps it.
		CheckSend = 1
		Select Case lCno
			Case 56, 78
			Case 32 To 55, 57 To 59 '作成設定
				CheckSend = 0
				lstr = lVal.LANLALIN(lnn).StrData
			Case 60 To 77 'ボタン
			Case 79 To 89, 104, 105 'グラフメニュー
				' The graph-menu commands are sent only when gFlg.Debug is non-zero; their
				' argument is lpss followed directly by the entry's data.
				If Not (gFlg.Debug = 0) Or 0 Then
					'送信可
					CheckSend = 0
					' lpss already ends in a space, so a password "P" with data "5" gives "P 5".
					lstr = lpss & lVal.LANLALIN(lnn).StrData
				Else
					'項目内容を持つコマンドは保留状態にする。
					CheckSend = 1
					
				End If
			Case 99 '_Timer1_Timer
				'送信可
				CheckSend = 0
				lstr = lVal.LANLALIN(lnn).StrData
			Case 101 To 103 '波形倍率設定ボタン(+−)
			Case 106 To 113
				'波形倍率設定ボタン(+−)
				CheckSend = 1
		End Select
	End Function
	'設定SENDコマンド実行
	Public Sub SendLANLALINCondition()
		
		Dim lnn As Short ' 行番号
		Dim Cmd_No As Short
		Dim strResp As String
		Dim lsts As Short
		Dim errcode As String
		Dim ss As String
		Dim sbuf As String
		Dim scnt As Short 'SEND COUNT
		Dim kw As String
		Dim ks As Short
		
		strResp = ""
		sbuf = ""
		' The password prefix is built once and passed to CheckSend for every entry.
		ss = LANLALIN1Base.StandVal.PassWord & " "
		scnt = 0
		ks = 10
		frmProgressBar.MdiParent = frmAppMain
		frmProgressBar.Show()
		frmProgressBar.Label1.Text = NomalMsg(DefMsgSendCond).StrMessage
		frmProgressBar.BringToFront()
		Call ProgressBarSet2("init", 0)
		Call ProgressBarSet2("max", 120)
		
		For lnn = 0 To 119 'アプリの情報をFTNに設定
			Application.DoEvents()
			Cmd_No = lVal.LANLALIN(lnn).CommandNo
			If Cmd_No >= 0 Then
				' sbuf is filled by CheckSend only when it returns 0; when it returns 1, the entry
				' is not sent and its status is unchanged.
				If CheckSend(Cmd_No, lnn, sbuf, ss) = 0 Then
					scnt = scnt + 1
					' Entry 20 is not sent but is still marked as sent successfully (Status 4).
					If lnn = 20 Then
						lsts = 0
					Else
						lsts = CmdInput(Cmd_No, strResp, lVal.TimeOut, sbuf)
					End If
					If lsts = 0 Then
						lVal.LANLALIN(lnn).Status = 4
					Else
						lVal.LANLALIN(lnn).Status = 6
						kw = ErrMsg(lsts).StrMessage & " : Command : " & sbuf
						SetMessage(kw, 0, "log")
					End If
					Call Sleep(ks)
				End If
			End If
			Call ProgressBarSet2("set", CSng(lnn))
		Next 
		
		' These re-reads must come after the send loop, so the sample rate is taken from the
		' device's current values; entry 39 must be read before SetSampleRate uses it.
		Call RecvOneLANLALINCondition(17) 'SAMPLE RATE参照
		Call RecvOneLANLALINCondition(39) 'APRI RATE参照
		' Val reads the leading number of the reply text and gives 0 if there is none.
		Call SetSampleRate(Val(lVal.LANLALIN(39).StrData)) 'サンプリングタイム再設定
		frmAppMain.LocalValueSet2() 'アプリの荷重単位
		Call ProgressBarSet2("false", 0)
		frmProgressBar.Hide()
	End Sub
	
	''' <summary>
	''' Reads one entry by its index, with the same status rules as the bulk read, but with no
	''' ROM-based skip list, no 20/57 mirroring and no pause.
	''' </summary>
	Public Sub RecvOneLANLALINCondition(ByVal lno As Short)
		Dim lcno As Short 'COMMANDNO
		Dim strResp As String
		Dim lsts As Short
		Dim errcode As String
		
		strResp = ""
		With lVal.LANLALIN(lno)
			lcno = .CommandNo
			If lcno >= 0 Then
				errcode = "?"
				lsts = CmdInput(lcno, strResp, lVal.TimeOut, errcode)
				If lsts = 0 Then
					.StrData = Trim(Mid(strResp, 8))
					.Status = 3
				Else
					.Status = 5
					errcode = ErrMsg(lsts).StrMessage & " : Command : " & errcode
					SetMessage(errcode, 0, "log")
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' Sends one entry using the same CheckSend rules; unlike the bulk send, entry 20 is actually
	''' sent here, and no pause follows.
	''' </summary>
	Public Sub SendOneLANLALINCondition(ByVal lno As Short)
		
		Dim Cmd_No As Short
		Dim strResp As String
		Dim lsts As Short
		Dim ss As String
		Dim sbuf As String
		
		strResp = ""
		sbuf = ""
		ss = LANLALIN1Base.StandVal.PassWord & " "
		
		With lVal.LANLALIN(lno)
			Cmd_No = .CommandNo
			If Cmd_No >= 0 Then
				If CheckSend(Cmd_No, lno, sbuf, ss) = 0 Then
					lsts = CmdInput(Cmd_No, strResp, lVal.TimeOut, sbuf)
					If lsts = 0 Then
						.Status = 4
					Else
						.Status = 6
						sbuf = ErrMsg(lsts).StrMessage & " : Command : " & sbuf
						SetMessage(sbuf, 0, "log")
					End If
					
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' With lFlg 0, a file dialog, progress bar and screen reset are used and TestCount is forced
	''' to 0; any other value reads lFnm silently, and 99 or more also skips the redisplay. Returns
	''' 0 or the error number.
	''' </summary>
	Public Function LoadSetting(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
		Dim FNo As Short
		Dim Filename As String
		Dim szFileInf As String
		Dim szVerInf As String
		Dim ss As String
		Dim sbuf As String
		Dim lnn As Short
		Dim ks As Short
		
		
		
		Filename = ""
		ss = ""
		sbuf = ""
		szVerInf = ""
		szFileInf = ""
		LoadSetting = 0
		' Set to -1 before reading, so it stays -1 if reading stops before the unit field.
		gUnitFlgDmy = -1 '1.09f
		
		' The error trap is installed only when the debug flag is 0; otherwise, an error is not
		' caught here.
		If gFlg.Debug = 0 Then
			On Error GoTo LoadExit
		End If
		
		'SPEC取得
		If lFlg = 0 Then
			Call FileSelect(5, Filename, frmAppMain.MnuLoadCondFile.Text)
			frmProgressBar.MdiParent = frmAppMain
			frmProgressBar.Show()
			frmProgressBar.Label1.Text = NomalMsg(DefMsgLoadCond).StrMessage
			frmProgressBar.BringToFront()
			Call ProgressBarSet2("init", 0)
			Call ProgressBarSet2("max", 120)
		Else
			Filename = lFnm
		End If
		' An empty name, such as when the dialog returns nothing, skips the file close and returns
		' 0 without a message.
		If Filename = "" Then GoTo ErrExit
		If lFlg = 0 Then
			'スクリーンの初期化
			frmAppMain.InitTest()
			frmTestMain.DispData()
		End If
		FNo = FreeFile
		'ファイルオープン
		FileOpen(FNo, Filename, OpenMode.Input)
		'VERSION,TYPEの読み込み
		Input(FNo, szFileInf)
		Input(FNo, szVerInf)
		If InStr(szFileInf, "LANLALIN-", vbTextCompare) = 0 Then
			' Error 321 is the Visual Basic "bad file format" error, raised when the first field
			' lacks "LANLALIN-" in any case.
			Err.Raise(321)
		End If
		'プロジェクト番号
		Input(FNo, ss)
		' The project mark must match exactly, unlike the case-insensitive type check above.
		If Not ss = DefProjectMark Then
			Err.Raise(321)
		End If
		
		' The file alternates label fields, read into ss and discarded, with value fields.
		Input(FNo, ss)
		'テスト日付
		Input(FNo, lVal.TestDate)
		Input(FNo, ss)
		'試験者
		Input(FNo, lVal.Tester)
		Input(FNo, ss)
		'台車番号
		Input(FNo, lVal.TestItem)
		Input(FNo, ss)
		'備考
		Input(FNo, lVal.Memo)
		Input(FNo, ss)
		'試験形式
		Input(FNo, lVal.TestType)
		Input(FNo, ss)
		'定常工程
		Input(FNo, lVal.StandControl)
		Input(FNo, ss)
		'記録時間
		Input(FNo, lVal.TestTime)
		Input(FNo, ss)
		'間引率
		Input(FNo, lVal.ApriRate)
		Input(FNo, ss)
		'間引点数
		Input(FNo, lVal.ApriCount)
		Input(FNo, ss)
		'移動平均
		Input(FNo, lVal.MoveAvrage)
		Input(FNo, ss)
		'荷重のバンプ
		Input(FNo, lVal.MultiplierForce)
		Input(FNo, ss)
		'XAINDEX
		Input(FNo, lVal.GraphS.XAIndex)
		For lnn = 0 To 1
			'xaの最小値
			Input(FNo, lVal.GraphS.XAGraph(lnn).ScaleMin(1))
			'xaの最大値
			Input(FNo, lVal.GraphS.XAGraph(lnn).ScaleMax(1))
			'xaの小分割値
			Input(FNo, lVal.GraphS.XAGraph(lnn).GradSub)
			'xaの大分割値
			Input(FNo, lVal.GraphS.XAGraph(lnn).GradMain)
			'指定された
			Input(FNo, lVal.GraphS.XAGraph(lnn).SelectFlg)
			'5.13w 追加
			Input(FNo, lVal.GraphS.XAGraph(lnn).DispUnit)
		Next
		'ｘマーク書式
		Input(FNo, lVal.GraphS.XMarkRevFlg)
		Input(FNo, ss)
		'YAINDEX
		Input(FNo, lVal.GraphS.YAIndex)
		For lnn = 0 To 1
			'yaの最小値
			Input(FNo, lVal.GraphS.YAGraph(lnn).ScaleMin(1))
			'yaの最大値
			Input(FNo, lVal.GraphS.YAGraph(lnn).ScaleMax(1))
			'yaの小分割値
			Input(FNo, lVal.GraphS.YAGraph(lnn).GradSub)
			'yaの大分割値
			Input(FNo, lVal.GraphS.YAGraph(lnn).GradMain)
			'指定された
			Input(FNo, lVal.GraphS.YAGraph(lnn).SelectFlg)
			'5.13w 追加
			Input(FNo, lVal.GraphS.YAGraph(lnn).DispUnit)
		Next
		'γマーク書式
		Input(FNo, lVal.GraphS.YMarkRevFlg)
		'1.8K追加
		'オーバードロー
		Input(FNo, lVal.GraphS.OverDrawFlg)
		Input(FNo, ss)
		Input(FNo, lVal.GraphS.LineAttr(0).Style)
		Input(FNo, lVal.GraphS.LineAttr(0).Width)
		Input(FNo, lVal.GraphS.LineAttr(0).Color)
		Input(FNo, lVal.GraphS.LineAttr(0).BackColor)
		Input(FNo, lVal.GraphS.LineAttr(0).DrawFlg)
		' Any non-zero DrawFlg read from the file is reset to 0.
		If lVal.GraphS.LineAttr(0).DrawFlg <> 0 Then
			lVal.GraphS.LineAttr(0).DrawFlg = 0
		End If
		Input(FNo, lVal.GraphS.LineAttr(0).DrawChar)
		Input(FNo, ss)
		Input(FNo, lVal.SetDisp.Trigger)
		Input(FNo, ss)
		Input(FNo, lVal.SetDisp.Comparate)
		Input(FNo, ss)
		'SPEC
		Input(FNo, gSpec.DispFlg)
		Input(FNo, gSpec.DrawColor)
		Input(FNo, gSpec.SelectFlg(0))
		Input(FNo, gSpec.Force(0))
		Input(FNo, gSpec.Displ(0))
		Input(FNo, gSpec.SelectFlg(1))
		Input(FNo, gSpec.Force(1))
		Input(FNo, gSpec.Displ(1))
		Input(FNo, gSpec.SelectFlg(2))
		Input(FNo, gSpec.Force(2))
		Input(FNo, gSpec.Displ(2))
		Input(FNo, gSpec.SelectFlg(3))
		Input(FNo, gSpec.Force(3))
		Input(FNo, gSpec.Displ(3))
		Input(FNo, gSpec.SelectFlg(4))
		Input(FNo, gSpec.Force(4))
		Input(FNo, gSpec.Displ(4))
		Input(FNo, gSpec.SelectFlg(5))
		Input(FNo, gSpec.Force(5))
		Input(FNo, gSpec.Displ(5))
		Input(FNo, ss)
		'繰り返し測定回数は対象外 (0固定)
		Input(FNo, lVal.TestCount)
		' The stored count is kept only for non-interactive loads.
		If lFlg = 0 Then
			lVal.TestCount = 0
		End If
		Input(FNo, ss)
		Input(FNo, lVal.OutPutRate)
		Input(FNo, ss)
		'CHANNEL1 = FORCE
		Input(FNo, lVal.DisplItem(0).cUnit) '変位単位
		Input(FNo, lVal.ForceItem(0).cUnit) '荷重単位
		'CHANNEL1 = TIME
		Input(FNo, ss) '時間単位
		'CHANNEL1 = FORCE
		Input(FNo, lVal.TimeItem(0).cFormat) '時間フォーマット
		Input(FNo, lVal.DisplItem(0).cFormat) '変位フォーマット
		Input(FNo, lVal.ForceItem(0).cFormat) '荷重フォーマット
		'CHANNEL1 = FORCE
		Input(FNo, ss)
		Input(FNo, lVal.ForceItem(0).cDecimalPont) '荷重小数点位置
		Input(FNo, lVal.DisplItem(0).cDecimalPont) '変位小数点位置
		Input(FNo, lVal.TimeItem(0).cDecimalPont) '時間小数点位置
		Input(FNo, ss)
		'荷重単位ダミー
		Input(FNo, gUnitFlgDmy)
		Input(FNo, ss)
		'VAR NAME
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		Input(FNo, ss)
		Input(FNo, sbuf)
		'バージョン別コマンド数選択
		If szFileInf = "LANLALIN-2008" Then
			If CompApriVersion(szVerInf, "Ver.1.1.0a") >= 0 Then
				lnn = 120
			Else
				lnn = 83
			End If
		Else
			lnn = 120
		End If
		
		Input(FNo, ss)
		' LANLALIN-2008 files older than Ver.1.1.0a hold only 83 entries, so slots 83 to 119 keep their
		' previous contents.
		For ks = 0 To lnn - 1
			System.Windows.Forms.Application.DoEvents()
			With lVal.LANLALIN(ks)
				' Status is set to 6 before the reads and to 1 after them, so an entry whose read
				' fails remains 6.
				.Status = 6
				Input(FNo, .CommandNo)
				Input(FNo, .StrData)
				.Status = 1
				'バージョン別変更 1.05f
				If lFlg = 0 Then
					Call ProgressBarSet2("set", CSng(ks))
				End If
			End With
		Next 

		'1.0.0g
		If szFileInf = "LANLALIN-2008" Then
			' LANLALIN-2008 files include these four values only from Ver.1.0.0g, and other file types
			' always include them.
			If CompApriVersion(szVerInf, "Ver.1.0.0g") >= 0 Then
				Input(FNo, ss) 'cursor
				Input(FNo, lVal.SetDisp.Cursor)
				Input(FNo, ss) 'speccode
				Input(FNo, lVal.SetDisp.SpecNo)
				Input(FNo, ss) 'DefForce index
				Input(FNo, lVal.MultForceIndex)
				Input(FNo, ss)
				Input(FNo, lVal.GraphS.ReDrawGraphFlg)
			End If
		Else
			Input(FNo, ss) 'cursor
			Input(FNo, lVal.SetDisp.Cursor)
			Input(FNo, ss) 'speccode
			Input(FNo, lVal.SetDisp.SpecNo)
			Input(FNo, ss) 'DefForce index
			Input(FNo, lVal.MultForceIndex)
			Input(FNo, ss) 'GraphDraw
			Input(FNo, lVal.GraphS.ReDrawGraphFlg)
		End If
		
		'1,0.1c
		If szFileInf = "LANLALIN-2008" Then
			' The resolution is present in LANLALIN-2008 files from Ver.1.0.1c, and always in other
			' types.
			If CompApriVersion(szVerInf, "Ver.1.0.1c") >= 0 Then
				Input(FNo, ss)
				Input(FNo, lVal.DiplResolution)
			End If
		Else
			Input(FNo, ss)
			Input(FNo, lVal.DiplResolution)
		End If

		'ファイルクロース
LoadExit: 
		' Reached both after a normal read and when an error is trapped, so the file is closed on
		' both paths.
		FileClose(FNo)
		
		If lFlg < 99 Then
			Call DispAll()
			frmGraphSetting.DispAll()
		End If
		' This returns 0 on success, otherwise the error number, which is then shown using
		' ErrMsg(DefSettingLoadErr).
		LoadSetting = Err.Number
		
ErrExit: 
		' The progress bar was shown only for interactive loads, so it is hidden only then.
		If lFlg = 0 Then
			Call ProgressBarSet2("false", 0)
			frmProgressBar.Hide()
		End If

		' The error is cleared after its number has been stored in LoadSetting, so it does not
		' carry over to later code.
		Err.Clear()
		' Any non-zero result shows the load-error message with the error number appended.
		If LoadSetting Then
			SetMessage(ErrMsg(DefSettingLoadErr).StrMessage & LoadSetting, ErrMsg(DefSettingLoadErr).CmdAttr1 + ErrMsg(DefSettingLoadErr).CmdAttr2, "")
		End If
	End Function
End Class
