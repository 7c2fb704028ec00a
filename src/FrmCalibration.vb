' Shows calibration lines in a two-column grid and moves them between a .Cal file, a device and
' the shared gCal store (strCalData and intCalCount). Loading a file fills gCal and the grid line
' by line. Reading sends "?" to channel 31 and splits the comma-separated reply into entries. It
' then rotates several index blocks, saves the result to a fixed file beside the executable and
' reloads that file into the grid. Transfer calls CalCmdSend for channels 29 to 56 and records a
' status for each, and the form's load step builds the header and 60 numbered rows.
Option Strict Off
Option Explicit On
Friend Class FrmCalibration
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' File that the device reading is written to and read back from, in the application's
	''' directory.
	''' </summary>
	Const DefCalFileName As String = "LANLALIN113A.CAL"
	
	Private Sub Cmd_Calling_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Calling.Click
		
		Dim strCalFileName As String
		Dim tFNo As Short
		Dim tJno As Object
		Dim strTmp As String
		Dim CommonDialog1 As New OpenFileDialog()
		
		CommonDialog1.Filter = "FTN設定情報ファイル(*.Cal)|*.Cal"
		
		On Error GoTo WinErr
		CommonDialog1.ShowDialog()
		strCalFileName = CommonDialog1.FileName
		CommonDialog1.Dispose()
		
		If strCalFileName = "" Then Exit Sub
		
		' This runs only after a file is chosen, so a cancelled dialog leaves the data and the
		' grid as they were.
		gCal.Initialize()
		
		' tFNo stays 0 until here, which tells the handler at WinErr whether a file may be open.
		tFNo = FreeFile()
		
		tJno = 0
		FileOpen(tFNo, strCalFileName, OpenMode.Input)
		Do While Not EOF(tFNo)
			strTmp = LineInput(tFNo)
			' Line n of the file goes to strCalData(n - 1) and grid row n, so the third line lands
			' in index 2 and is shown in row 3 with the label "3".
			gCal.strCalData(tJno) = strTmp
			MSFlexGrid1.Row = tJno + 1
			MSFlexGrid1.Col = 0
			MSFlexGrid1.Text = CStr(tJno + 1)
			MSFlexGrid1.Col = 1
			MSFlexGrid1.Text = strTmp
			' Indexes 0 to 28 (rows 1 to 29) get grey text, and every later entry gets a pink
			' background; the reading loop makes the same split with its one-based I < 30.
			If tJno < 29 Then
				MSFlexGrid1.CellForeColor = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128))
			Else
				MSFlexGrid1.CellBackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 255))
			End If
			tJno = tJno + 1
		Loop 
		gCal.intCalCount = tJno
		FileClose(tFNo)
		Exit Sub
		
' If an error occurs partway through the file, the lines already loaded and their count are kept,
' the file is closed and the load error is shown with the error number.
WinErr: 
		If tFNo <> 0 Then
			gCal.intCalCount = tJno
			FileClose(tFNo)
		End If
		Call SetMessage(ErrMsg(DefSystemLoadErr).StrMessage & CStr(Err.Number), ErrMsg(DefSystemLoadErr).CmdAttr1 + ErrMsg(DefSystemLoadErr).CmdAttr2, "")
	End Sub
	
	Private Sub Cmd_Reading_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Reading.Click
		
		Dim strCalFileName As Object
		Dim tFNo As Short
		Dim tJNo As Object
		Dim strTmp As String
		Dim J As Short
		Dim I As Short
		Dim K As Short
		Dim tI As Short
		Dim sCommand As String
		Dim tStr As String
		Dim strSwap As String
		Dim Err_Renamed As Short
		Dim tWait As Short
		Dim sCmd_Send As String
		Dim LanlalinComNo As Short
		
		sCommand = ""
		Call gCal.Initialize()
		
		' The channel is fixed at 31, so the check below always passes.
		LanlalinComNo = 31
		If LanlalinComNo >= 0 Then
			sCmd_Send = "?"
			' On a return of 0, sCommand holds the reply to be parsed; any other value is used as
			' an index into ErrMsg for the log.
			Err_Renamed = BasLANLALIN113A.CmdInput(LanlalinComNo, sCommand, lVal.TimeOut, sCmd_Send)
			If Err_Renamed = 0 Then 
				
				' remove the alphabet string
				J = 1
				I = 1
				' Each field ends at a comma, so text after the last comma is never taken. The
				' first field must contain "#SM1000 ?" or nothing is stored. For example, "#SM1000
				' ?,a,b," puts a in index 0 and row 1, b in index 1 and row 2, and gives a count
				' of 2.
				Do 
					K = InStr(J, sCommand, ",", CompareMethod.Text)
					If K = 0 Then
						Exit Do
					End If
					tStr = Mid(sCommand, J, K - J)
					If J = 1 Then
						If InStr(1, tStr, "#SM1000 ?", CompareMethod.Text) = 0 Then
							Exit Do
						End If
					Else
						MSFlexGrid1.Row = I
						MSFlexGrid1.Col = 0
						MSFlexGrid1.Text = CStr(I)
						MSFlexGrid1.Col = 1
						MSFlexGrid1.Text = tStr
						If I < 30 Then
							MSFlexGrid1.CellForeColor = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128))
						Else
							MSFlexGrid1.CellBackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 255))
						End If
						gCal.strCalData(I - 1) = tStr
						I = I + 1
					End If
					J = K + 1
				Loop 
				gCal.intCalCount = I - 1
				
				' This rotates indexes 29 to 34 by one, moving the last entry to the front:
				' A,B,C,D,E,F becomes F,A,B,C,D,E. The next two blocks do the same for 35 to 40
				' and 41 to 46.
				strSwap = gCal.strCalData(34)
				gCal.strCalData(34) = gCal.strCalData(33)
				gCal.strCalData(33) = gCal.strCalData(32)
				gCal.strCalData(32) = gCal.strCalData(31)
				gCal.strCalData(31) = gCal.strCalData(30)
				gCal.strCalData(30) = gCal.strCalData(29)
				gCal.strCalData(29) = strSwap
				
				strSwap = gCal.strCalData(40)
				gCal.strCalData(40) = gCal.strCalData(39)
				gCal.strCalData(39) = gCal.strCalData(38)
				gCal.strCalData(38) = gCal.strCalData(37)
				gCal.strCalData(37) = gCal.strCalData(36)
				gCal.strCalData(36) = gCal.strCalData(35)
				gCal.strCalData(35) = strSwap
				
				strSwap = gCal.strCalData(46)
				gCal.strCalData(46) = gCal.strCalData(45)
				gCal.strCalData(45) = gCal.strCalData(44)
				gCal.strCalData(44) = gCal.strCalData(43)
				gCal.strCalData(43) = gCal.strCalData(42)
				gCal.strCalData(42) = gCal.strCalData(41)
				gCal.strCalData(41) = strSwap
				
				' This last step rotates the whole range 29 to 49 by one, after the block
				' rotations, so the final order depends on running these steps in this sequence.
				' All of these indexes are fixed and do not depend on intCalCount.
				strSwap = gCal.strCalData(49)
				gCal.strCalData(49) = gCal.strCalData(48)
				gCal.strCalData(48) = gCal.strCalData(47)
				gCal.strCalData(47) = gCal.strCalData(46)
				gCal.strCalData(46) = gCal.strCalData(45)
				gCal.strCalData(45) = gCal.strCalData(44)
				gCal.strCalData(44) = gCal.strCalData(43)
				gCal.strCalData(43) = gCal.strCalData(42)
				gCal.strCalData(42) = gCal.strCalData(41)
				gCal.strCalData(41) = gCal.strCalData(40)
				gCal.strCalData(40) = gCal.strCalData(39)
				gCal.strCalData(39) = gCal.strCalData(38)
				gCal.strCalData(38) = gCal.strCalData(37)
				gCal.strCalData(37) = gCal.strCalData(36)
				gCal.strCalData(36) = gCal.strCalData(35)
				gCal.strCalData(35) = gCal.strCalData(34)
				gCal.strCalData(34) = gCal.strCalData(33)
				gCal.strCalData(33) = gCal.strCalData(32)
				gCal.strCalData(32) = gCal.strCalData(31)
				gCal.strCalData(31) = gCal.strCalData(30)
				gCal.strCalData(30) = gCal.strCalData(29)
				gCal.strCalData(29) = strSwap
				
				' write calibration data to the file
				strCalFileName = My.Application.Info.DirectoryPath & "\" & DefCalFileName
				
				tFNo = FreeFile()
				
				' OpenMode.Output replaces any earlier contents of the file.
				FileOpen(tFNo, strCalFileName, OpenMode.Output)
				tJNo = 0
				Do While tJNo < gCal.intCalCount
					PrintLine(tFNo, gCal.strCalData(tJNo))
					tJNo = tJNo + 1
				Loop 
				FileClose(tFNo)
				
				' read the file to verify the data is written correctly
				tJNo = 0
				FileOpen(tFNo, strCalFileName, OpenMode.Input)
				Do While Not EOF(tFNo)
					strTmp = LineInput(tFNo)
					gCal.strCalData(tJNo) = strTmp
					MSFlexGrid1.Row = tJNo + 1
					MSFlexGrid1.Col = 0
					MSFlexGrid1.Text = CStr(tJNo + 1)
					MSFlexGrid1.Col = 1
					MSFlexGrid1.Text = strTmp
					If tJNo < 29 Then
						MSFlexGrid1.CellForeColor = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128))
					Else
						MSFlexGrid1.CellBackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 255))
					End If
					tJNo = tJNo + 1
				Loop 
				gCal.intCalCount = tJNo
				FileClose(tFNo)
			Else
				' Status 5 marks the failed read before the message is logged.
				lVal.LANLALIN(LanlalinComNo).Status = 5 'VELNOVEX failure.
				sCmd_Send = ErrMsg(Err_Renamed).StrMessage & " : " & "Command" & " : " & sCmd_Send
				Call SetMessage(sCmd_Send, 0, "log")
				Call Sleep(tWait)
			End If
		End If
	End Sub
	
	Private Sub Cmd_Transfer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Transfer.Click
		
		Dim Err_Renamed As Short
		Dim tStr As String
		Dim tStr1 As String
		Dim wRet As Short
		Dim sCmd_Send As String
		Dim II As Short
		Dim JJ As Short
		Dim KK As Short
		Dim LanlalinComNo As Short
		
		sCmd_Send = ""
		tStr = LANLALIN1Base.StandVal.PassWord & " "
		II = 0
		JJ = 10
		' Sends to each of the 28 channels from 29 to 56. DoEvents lets the form repaint between
		' sends, and each send is followed by Sleep(JJ) with JJ set to 10.
		For KK = 29 To 56
			System.Windows.Forms.Application.DoEvents()
			LanlalinComNo = KK
			If LanlalinComNo >= 0 Then
				tStr1 = ""
				II = II + 1
				wRet = BasLANLALIN113A.CalCmdSend(LanlalinComNo, sCmd_Send, lVal.TimeOut, tStr1)
				' Status 4 records a send that returned 0, and status 6 records any other result.
				If wRet = 0 Then
					'VELNOVEX Future setting is sucessful
					lVal.LANLALIN(KK).Status = 4
				Else
					'VELNOVEX Future setting is fail
					lVal.LANLALIN(KK).Status = 6 'VELNOVEX failure.
				End If
				Call Sleep(JJ)
			End If
		Next KK
	End Sub
	
	Private Sub FrmCalibration_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		
		' The grid has two columns with the first row and column fixed. The header text is
		' "Values" when LanguageNo is 0 and the Japanese label otherwise, and rows 1 to 60 are
		' numbered here before any data is loaded.
		With MSFlexGrid1
			.Cols = 2
			.Rows = 61
			.FixedCols = 1
			.FixedRows = 1
			.set_ColWidth(0, 500)
			.set_ColWidth(1, 3000)
			.Col = 0
			.Row = 0
			.Text = "No."
			If lVal.LanguageNo = 0 Then
				.Col = 1
				.Row = 0
				.Text = "Values"
			Else
				.Col = 1
				.Row = 0
				.Text = "設定値"
			End If
			For I = 1 To .Rows - 1
				.Col = 0
				.Row = I
				.Text = CStr(I)
			Next 
		End With
		
	End Sub
End Class
