' Shared file helpers: common Open and Save dialogs chosen by a numeric mode, parsing of
' underscore-numbered CSV data file names, splitting of paths and extensions, an existence check
' with an optional overwrite prompt, and building of date-stamped names. The naming helpers work
' as a set: MakeFilename builds names such as prefix + yymmdd_ + 00012.csv, GetDataFileNo reads
' the number after the last underscore back out, and SetFileUber cuts a name back to its last
' underscore. FileSelect hands the chosen path back through its ByRef FName. The module reads the
' shared GFlg debug flag and the NomalMsg message table.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Module BaseFileJob
	'-------------------------------------------------------------------------------
	'       各種ジョブを実行する為ルーチン
	'       1.FileSelect() ファイルセレクト
	'       2.GetDataFileNo() データ通番の取得
	'       3.FileNameSet() ファイル名のセット
	'       4.DefPathSet() パス名のセット（ディフォルト）
	'       5.DefFileToExt() ファイル名から拡張子と以外を取り出す
	'       6.file_presence_check() ファイルの有無確認 ※ファイル重複チェック
	'       7.MakeFilename() ファイル名称作成
	'       8.SetFileUber() データファイル名から末尾通番を除去
	'       9.KillTempFile() ＴＥＭＰファイルの削除
	'-------------------------------------------------------------------------------
	'-------------------------------------------------------------------------------
	'   内部定数宣言
	'-------------------------------------------------------------------------------

    Public Const DefVbFalse As Short = 0
    ''' <summary>
    ''' DefVbFalse (0) and DefVbTrue (99) are the module's off and on flag values;
    ''' file_presence_check takes 99 as sts to allow its overwrite prompt, and returns 99 for an
    ''' existing file when it does not prompt.
    ''' </summary>
    Public Const DefVbTrue As Short = 99
    ''' <summary>
    ''' Extensions are stored without a dot; MakeFilename and the dialogs' DefaultExt add them to
    ''' names.
    ''' </summary>
    Public Const DefDataFilePattan As String = "csv"
    Public Const DefProjectFilePattan As String = "prj"
    Public Const DefExcelFilePattan As String = "xls"
	'-------------------------------------------------------------------------------
	'   1.ファイルセレクト
	'       機能    : ファイルのセレクト
	'                 １．単一プロジェクトファイル
	'                 ２．単一データファイル
	'       返り値  : ０：正常終了
	'       パラメタ: OFlg    :I:ダイアログオープン指定
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function FileSelect(ByVal OFlg As Short, Optional ByRef FName As String = "", Optional ByVal lstr As String = "") As Short
		'-------------------------------------------------------------------------------
		'   宣言
		'-------------------------------------------------------------------------------
		Dim OpenDlg As New System.Windows.Forms.OpenFileDialog
		' Both dialogs are created new on each call, so FileName starts empty, and an empty
		' FileName after ShowDialog is how cancel is detected; the ShowDialog result itself is
		' never examined.
		Dim SaveDlg As New System.Windows.Forms.SaveFileDialog
		Dim ret As Short
		
		'   エラートラップ（指定フォルダがない→アプり終了する為）
		If (GFlg.Debug = DefVbFalse) Then
			' The trap is set only when GFlg.Debug equals DefVbFalse; with debug on, errors such
			' as a missing folder reach the caller instead of ErrExit.
			On Error GoTo ErrExit
		End If
		
		' ret is returned at ErrExit, which is also where cancel jumps, so callers tell a cancel
		' apart by FName staying unchanged rather than by the return value.
		ret = DefVbFalse
		
		'-------------------------------------------------------------------------------
		'   本処理
		'-------------------------------------------------------------------------------
		
		Select Case OFlg
			' Mode 1 saves a project file; the filter shows only names ending in Prj.csv.
			Case 1
				
				With SaveDlg
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgProjctFile).StrMessage & "(*.csv)|*Prj.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					If .FileName = "" Then
						GoTo ErrExit
					End If
					' Slashes are turned into backslashes so helpers that search for "\", such as
					' DefPathSet, find every separator.
					FName = Replace(.FileName, "/", "\")
					.Dispose()
					If file_presence_check(CStr(ret), DefVbTrue) = 7 Then
						ret = "" 'NO処理
					End If
				End With
				
			' Modes 3 and 7 are the same Save dialog for any .csv file.
			Case 3
				With SaveDlg
					.FileName = "" 'ファイル名
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					If .FileName = "" Then
						GoTo ErrExit
					End If
					FName = Replace(.FileName, "/", "\")
					.Dispose()
					If file_presence_check(CStr(ret), DefVbTrue) = 7 Then
						ret = "" 'NO処理
					End If
				End With
				
			Case 7
				With SaveDlg
					.FileName = "" 'ファイル名
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					If .FileName = "" Then
						GoTo ErrExit
					End If
					FName = Replace(.FileName, "/", "\")
					.Dispose()
					If file_presence_check(CStr(ret), DefVbTrue) = 7 Then
						ret = "" 'NO処理
					End If
				End With
			' Mode 9 saves from the editing screen and asks about overwriting a related _Ods.csv
			' file instead of the chosen one.
			Case 9 '編集画面用
				Dim fname_hen As String
				Dim fname2 As String
				Dim file_path As String
				fname_hen = ""
				SaveDlg.FileName = "" 'ファイル名
				Do
					SaveDlg.Title = lstr 'ダイアログのタイトル
					SaveDlg.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*_Ods*.csv" 'ファイルフィルタ
					SaveDlg.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					' The dialog's own overwrite prompt is off because the check below is made
					' against the derived _Ods.csv name.
					SaveDlg.OverwritePrompt = False
					SaveDlg.ShowDialog()
					If SaveDlg.FileName = "" Then
						GoTo ErrExit
					End If
					SaveDlg.FileName = Replace(SaveDlg.FileName, "/", "\")
					' Picking "C:\w\Run.csv" gives fname2 "Run.csv", fname_hen "Run" and file_path
					' "C:\w\", so the file checked is "C:\w\Run_Ods.csv".
					fname2 = Mid(SaveDlg.FileName, InStrRev(SaveDlg.FileName, "\") + 1)
					fname_hen = Mid(fname2, 1, InStrRev(fname2, ".") - 1)
					file_path = Mid(SaveDlg.FileName, 1, InStrRev(SaveDlg.FileName, "\"))
					Dim read_file As String
					read_file = file_path & fname_hen & "_Ods.csv"
					' If that file exists and the user answers No, FileName is cleared and control
					' jumps to ReSelect at the end of the loop body, which reopens the dialog;
					' Yes, or a missing file, leaves the loop.
					If System.IO.File.Exists(read_file) = True Then
						If MessageBox.Show(fname_hen & "_Ods.csvは既に存在します。" & vbCrLf & "上書きしますか？", "名前を付けて保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then
							SaveDlg.FileName = ""
							GoTo ReSelect
						End If
					End If
					Exit Do
ReSelect: 
				Loop 
				' FName receives the chosen file itself, not the _Ods.csv name that was checked.
				FName = file_path & fname2
				SaveDlg.Dispose()
				If file_presence_check(CStr(ret), DefVbTrue) = 7 Then
					ret = "" 'NO処理
				End If
			' Modes 4 and 5 open an existing project file starting in the application folder; mode
			' 5 also sets CheckPathExists.
			Case 4
				With OpenDlg
					.InitialDirectory = My.Application.Info.DirectoryPath
					.CheckFileExists = True
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*Prj.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					If .FileName = "" Then
						GoTo ErrExit
					End If
					FName = Replace(.FileName, "/", "\")
					.Dispose()
				End With
			' Mode 8 opens an existing *_Ods*.csv file, starting in the application folder.
			Case 8
				With OpenDlg
					.InitialDirectory = My.Application.Info.DirectoryPath
					.CheckFileExists = True
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*_Ods*.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					
					If .FileName = "" Then
						GoTo ErrExit
					End If
					FName = Replace(.FileName, "/", "\")
					.Dispose()
				End With
			Case 5
				With OpenDlg
					.InitialDirectory = My.Application.Info.DirectoryPath
					.CheckFileExists = True
					.CheckPathExists = True
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*Prj.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					
					If .FileName = "" Then
						GoTo ErrExit
					End If
					FName = Replace(.FileName, "/", "\")
					.Dispose()
				End With
			' Mode 6 lets the user pick several *_0*.csv data files; no start folder is set here.
			Case 6
				With OpenDlg
					.FileName = "" 'ファイル名
					.Multiselect = True 'ファイルの複数選択を許可
					.CheckFileExists = True
					.CheckPathExists = True
					.Title = lstr 'ダイアログのタイトル
					.Filter = NomalMsg(DefMsgCSVFile).StrMessage & "(*.csv)|*_0*.csv" 'ファイルフィルタ
					.DefaultExt = DefDataFilePattan 'ディフォルトの拡張子
					.ShowDialog()
					If .FileName = "" Then
						GoTo ErrExit
					End If
					Dim FwName As String
					Dim r As String()
					r = .FileNames
					For	Each FwName In r
						' Each path is added, with a trailing comma, to whatever FName already
						' held; picking a.csv and b.csv with FName empty gives
						' "...\a.csv,...\b.csv,", so callers must split on commas and drop the
						' empty last item.
						FName = FName & Replace(FwName, "/", "\") & ","
					Next FwName
					.Dispose()
				End With
		End Select
		
' Reached by normal fall-through, by cancel jumps and by trapped errors; Err.Clear discards the
' error. An OFlg value with no Case returns 0 without showing any dialog.
ErrExit: 
		Err.Clear()
		FileSelect = ret
	End Function
	'-------------------------------------------------------------------------------
	'   2.データ通番の取得
	'       機能    : データ通番の取得
	'       返り値  : データ通番
	'       パラメタ: FName   :I:ファイル名
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function GetDataFileNo(ByVal FName As String) As Short
		'-------------------------------------------------------------------------------
		'   宣言
		'-------------------------------------------------------------------------------
		Dim Snum As Short
		' Takes the sequence number that sits between the last underscore and the last dot.
		Dim wrk_no As String
		Dim Cnt, Cnt2 As Short
		Dim Cnt3 As Short
		
		'-------------------------------------------------------------------------------
		'   本処理
		'-------------------------------------------------------------------------------
		Cnt = 1
		' Each pass searches from just after the previous hit, so Cnt2 ends on the last
		' underscore; because the search starts at 2, an underscore in position 1 is never found,
		' and with no underscore Cnt2 stays 1.
		Do Until Cnt = 0
			
			Cnt2 = Cnt
			Cnt = InStr(Cnt2 + 1, FName, "_")
		Loop 
		Cnt = 1
		' The same scan puts the position of the last dot in Cnt3.
		Do Until Cnt = 0
			
			Cnt3 = Cnt
			Cnt = InStr(Cnt3 + 1, FName, ".")
		Loop 
		' The slice runs from after the underscore up to and including the dot, and Val stops at
		' the first non-digit: "Data_yymmdd_00012.csv" gives "00012." and then 12. A number above
		' 32767 overflows the Short.
		wrk_no = Mid(FName, Cnt2 + 1, Cnt3 - Cnt2)
		Snum = Val(wrk_no)
		GetDataFileNo = Snum
	End Function
	'-------------------------------------------------------------------------------
	'   3.ファイル名のセット関数
	'       機能    : ファイル名をセットする
	'       返り値  : ファイル名
	'       パラメタ: Spath   :I:パス名
	'               : sFile   :I:ファイル名
	'               : Ext     :I:拡張子
	'       作成日  : 1997/02/26
	'       更新履歴: 1997/02/26 新規
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function FileNameSet(ByRef spath As String, ByRef sFile As String, Optional ByRef Ext As String = "") As String
		'拡張子パラメタチェック
		If Ext <> "" Then Ext = "." & Ext
		'ファイルネームセット
		FileNameSet = spath & "\" & sFile & Ext
	End Function
	'-------------------------------------------------------------------------------
	'   4.パス名のセット
	'       機能    : パス名のセット
	'       返り値  : パス名
	'       パラメタ: FPath   :I:ファイル名
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function DefPathSet(ByVal FPath As String, Optional ByRef FName As String = "") As String
		'-------------------------------------------------------------------------------
		'   宣言
		'-------------------------------------------------------------------------------
		Dim PathName As String
		Dim Flen As Short
		Dim Cnt, Cnt2 As Short
		
		'-------------------------------------------------------------------------------
		'   本処理
		'-------------------------------------------------------------------------------
		
		If (InStr(FPath, ":") <> DefVbFalse) And (InStr(FPath, "\") = DefVbFalse) Then 
			' A drive-only reference such as "C:file.csv" (a colon but no backslash) returns just
			' "C:" and leaves FName untouched.
			PathName = Left(FPath, 2)
		Else
			' Otherwise the last backslash is found with the same scan GetDataFileNo uses.
			Cnt = 1
			Do Until Cnt = 0
				
				Cnt2 = Cnt
				Cnt = InStr(Cnt2 + 1, FPath, "\")
			Loop 
			' The folder is returned without its trailing backslash.
			PathName = Left(FPath, Cnt2 - 1)
			' Flen comes from the first dot in the whole path and is used as a length: for
			' "C:\data\a.csv" the last backslash is at 8 and the dot at 10, so Mid(FPath, 9, 9)
			' yields "a.csv" and the return value is "C:\data".
			Flen = InStr(FPath, ".")
			If Flen > DefVbFalse Then 
				Flen = Flen - 1
			Else
				Flen = Len(PathName)
			End If
			FName = Mid(FPath, Cnt2 + 1, Flen)
		End If
		
		DefPathSet = PathName
	End Function
	'-------------------------------------------------------------------------------
	'   5.ファイル名から拡張子と以外を取り出す
	'       機能    : ファイル名から拡張子と以外を取り出す
	'       返り値  : ファイル名
	'       パラメタ: FileN   :I:ファイル名
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function DefFileToExt(ByVal FileN As String, Optional ByRef ExtN As String = "") As String
		'-------------------------------------------------------------------------------
		'   宣言
		'-------------------------------------------------------------------------------
		Dim Cnt, Cnt2 As Short
		
		
		'-------------------------------------------------------------------------------
		'   本処理
		'-------------------------------------------------------------------------------
		Cnt = 1
		' The scan finds the last dot, so "a.b.csv" returns "a.b" and sets ExtN to "csv".
		Do Until Cnt = 0
			
			Cnt2 = Cnt
			Cnt = InStr(Cnt2 + 1, FileN, ".")
		Loop 
		' With no dot, Cnt2 stays 1, so the result is empty and ExtN gets everything after the
		' first character.
		DefFileToExt = Left(FileN, Cnt2 - 1)
		ExtN = Mid(FileN, Cnt2 + 1)
	End Function
	'-------------------------------------------------------------------------------
	'       6.ファイルの有無確認 ※ファイル重複チェック
	'       機能    : ファイルの有無確認 ※ファイル重複チェック
	'       返り値  : 0        -ファイルが無い場合
	'                 0以外    -ファイルが存在している場合に返す。
	'       パラメタ: file : I  :チェックファイル
	'                 sts  : I  :チェックタイプ
	'                          :警告メッセージの出力を許可しない          0
	'                          :警告メッセージのアウトプットを許可する   99
	'       作成日  : 1997/02/03 新規
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Function file_presence_check(ByVal file As String, Optional ByRef sts As Short = DefVbFalse) As Short
		'-------------------------------------------------------------------------------
		'   宣言
		'-------------------------------------------------------------------------------
		Dim rtn As Short
		rtn = DefVbFalse
		
		' Dir with the Directory attribute returns a non-empty name when the path is an existing
		' file or folder.
		If Dir(file, FileAttribute.Directory) <> "" Then
			If sts = DefVbTrue Then 
				' With sts equal to DefVbTrue, a two-line overwrite message is shown whose button
				' style is the sum of the table's two attributes, and SetMessage's answer becomes
				' the result.
				rtn = SetMessage(NomalMsg(DefMsgOverWrite1).StrMessage & vbCrLf & NomalMsg(DefMsgOverWrite2).StrMessage, NomalMsg(DefMsgOverWrite2).CmdAttr1 + NomalMsg(DefMsgOverWrite2).CmdAttr2, "")
			Else
				' Without the prompt, an existing path is reported as 99; a missing one leaves 0.
				rtn = DefVbTrue
			End If
		End If
		file_presence_check = rtn
	End Function
	'-------------------------------------------------------------------------------
	'       7.ファイル名称作成
	'       機能    : ファイル名の作成
	'       返り値  : なし
	'       パラメタ: lFName  :IO:ファイル名
	'               : lFlg    :I :1:ODSデータ 2:全データ 4:個別データ
	'               : lTCnt   :I :抽出データ数
	'       作成日  : 1997/01/22 新規
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Sub MakeFilename(ByRef lFName As String, ByVal lFlg As Short, Optional ByVal lTCnt As Integer = 0, Optional ByVal lstr As String = "Total")
		
		'   ファイル名の作成
		If lFlg = 0 Or lFlg = 1 Or lFlg = 3 Then 
			' Modes 0, 1 and 3 add today's date as yymmdd and an underscore.
			lFName = lFName & VB6.Format(Today, "yymmdd") & "_" 
		End If
		'   データファイル名
		If lFlg <= 0 Then 
			' Mode 0 and below add the count padded to five digits: prefix "Data_" with lTCnt 12
			' gives "Data_yymmdd_00012.csv", while a negative mode adds the count without the
			' date.
			lFName = lFName & VB6.Format(lTCnt, "00000.") & DefDataFilePattan
		ElseIf lFlg >= 1 And lFlg < 3 Then 
			' Modes 1 and 2 end with lstr, "Total" by default, so mode 1 gives prefix +
			' yymmdd_Total.csv; mode 3 adds only the date, and mode 4 and above leave the name
			' unchanged.
			lFName = lFName & lstr & ".csv"
		End If
	End Sub
	'-------------------------------------------------------------------------------
	'       8.データファイル名から末尾通番を除去
	'       機能    : データファイル名から末尾通番を除去
	'       返り値  : なし
	'       パラメタ: ファイル名称
	'       作成日  : 1996/09/10 新規
	'       更新履歴: なし
	'       特記事項: なし
	'-------------------------------------------------------------------------------
	Public Sub SetFileUber(ByRef FName As String)
		'-------------------------------------------------------------------------------
		'   ファイル名の作成
		'-------------------------------------------------------------------------------
		Dim Cnt, Cnt2 As Short
		Cnt = 1
		Do Until Cnt = 0
			
			Cnt2 = Cnt
			Cnt = InStr(Cnt2 + 1, FName, "_")
		Loop 
		' Keeps everything up to and including the last underscore, so "Data_yymmdd_00012.csv"
		' becomes "Data_yymmdd_"; with no underscore, only the first character remains.
		FName = Left(FName, Cnt2)
	End Sub
	'-------------------------------------------------------------------------------
	'       9.ＴＥＭＰファイルの削除
	'-------------------------------------------------------------------------------
	Public Sub KillTempFile()
		Dim KillFile As String
		' The wildcard covers every file directly in gTempFilePath; this routine sets no error
		' trap, so a failure in DeleteFile reaches the caller.
		KillFile = BaseVariable.gTempFilePath & "\*.*"
		BaseVariable.lFso.DeleteFile(KillFile, False)
	End Sub
End Module
