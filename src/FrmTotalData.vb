' Holds the per-test result list in a grid with two header rows of titles and units, one row per
' test (test n at row n + 1) holding ten measured values and a hidden exclude mark in column 11,
' and six summary rows below the last test. SetResultData adds or overwrites test rows,
' TotalResultSetDisply2 rebuilds the summary rows from the included rows, and
' TotalResultSetBackColor shades them. The button and double-click handlers only post job codes
' through frmAppMain.JobFlgSet, and TotalTabJob polls lJobFlg while this tab is selected and runs
' the work. SaveResult and LoadResult move the grid to and from a comma-delimited file, and
' ResultListPrint with pd_PrintPage prints it two tests per page plus a final summary page.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmTotalData
    Inherits System.Windows.Forms.Form

    Private Const DefTotal As Short = 200
    ''' <summary>
    ''' DefSaveCSV, DefChengeGraph and DefReCount are job codes that this form's event handlers post
    ''' through frmAppMain.JobFlgSet and that TotalTabJob matches against lJobFlg.
    ''' </summary>
    Private Const DefSaveCSV As Short = 201
    Private Const DefChengeGraph As Short = 202
    Private Const DefReCount As Short = 203

    Private Const DefPrintTitle As String = "Total List"
    ''' <summary>
    ''' Signature record that SaveResult writes after the program name and version record;
    ''' LoadResult rejects a file whose third field differs from it.
    ''' </summary>
    Private Const DefTotalListMark As String = "TotalList"


    ''' <summary>
    ''' OLE colour values. DefCheckCell is for included data rows, DefNoCheckCell for excluded rows
    ''' and the count columns of summary rows, and DefTotalCell for summary figures. The first two
    ''' are OLE system colours, which Mono's FromOle does not map, so cells take the SystemColors
    ''' they name (Window, ControlDarkDark); DefTotalCell is read through ColorTranslator.FromOle.
    ''' </summary>
    Private Const DefCheckCell As Integer = &H80000005
    Private Const DefNoCheckCell As Integer = &H80000015

    Private Const DefTotalCell As Integer = &H80FFFF

    '--------------< 印刷パラメータ >------------
    Public Const intPageRowMax As Integer = 2

    ''' <summary>
    ''' Print state that ResultListPrint sets and successive pd_PrintPage calls advance: intMaxPage
    ''' is the number of pages of test rows, intCurrPage is the page being drawn, and intStart is
    ''' the grid row where the next page begins.
    ''' </summary>
    Public intMaxPage As Integer
    Public intCurrPage As Integer
    Public intStart As Integer
    Public intanalysis As Integer


    '------------------------------
    'ジョブ実行
    '------------------------------
    Public Function TotalTabJob() As Short
        ' Runs a polling loop. Each pass sleeps briefly and pumps messages, leaves with the
        ' MainMenuJob result if that result is non-zero, runs the pending job, and repeats only
        ' while lTabSelect is 4. The return value is the non-zero break code, or 0 when the loop
        ' ended because another tab was selected.
        Dim lRtn As Short
        TotalTabJob = 0
        Me.BringToFront()
        ' The header rows are rewritten on each entry, so the titles and units follow the current
        ' lVal and condition settings.
        SetGridFixd()
check_syori:
        Sleep(1)
        ' DoEvents lets the click handlers run and set lJobFlg between passes; without it the loop
        ' would never see a new job.
        System.Windows.Forms.Application.DoEvents()
        '----< ブレーク >-----------------
        lRtn = frmAppMain.MainMenuJob
        If lRtn <> 0 Then
            GoTo exit_sub
        End If
        '----< ジョブ振り分け >------------------
        Select Case lJobFlg
            Case DefSaveCSV
                Call SaveResult()
                ' Each handled job clears the flag so the next pass does not run it again; codes
                ' not listed here stay in place.
                Call frmAppMain.JobFlgSet(0)

            Case DefChengeGraph
                '-< 該当スケジュール測定結果表示 >-

                If lVal.TestCount > 0 Then
                    ' Grid row r holds test r - 1, so row 2 opens test 1. Summary rows give a
                    ' number above TestCount and are skipped; for example, with 5 tests the first
                    ' summary row is 7 and gives 6.
                    If (MSFlexGrid1.Row - 1) <= lVal.TestCount Then
                        gNowTestCount = MSFlexGrid1.Row - 1
                        ' Loads the chosen test's data and then switches the display tab to show
                        ' it.
                        Call frmTestMain.LoadTestNoDataJob(gNowTestCount)
                        Call frmDispChange.ChengeTabSelect(1)
                    End If
                End If
                Call frmAppMain.JobFlgSet(0)

            Case DefReCount
                ' Recount after the exclude marks change. Statistics and shading are rebuilt with
                ' TestCount + 1 taken as the last test row.
                Call TotalResultSetDisply2(lVal.TestCount + 1)
                Call TotalResultSetBackColor(lVal.TestCount + 1)
                Call frmAppMain.JobFlgSet(0)
            Case Else
        End Select

        '//////////////////////////////////////////////////////////
        '   ボタン用以外は処理を継続する。
        '//////////////////////////////////////////////////////////
        If lTabSelect = 4 Then GoTo check_syori
exit_sub:
        TotalTabJob = lRtn
    End Function
    '-----------------------------------------------------------------------
    '　機能：MSFlexGrid1を初期化する
    '   引数：
    '   戻値：
    '-----------------------------------------------------------------------
    Public Sub InitGrid()
        ' Empties the grid and leaves it with two fixed header rows, one fixed number column and
        ' twelve columns. Column 11, the exclude mark, is given zero width so it stays hidden.
        Dim sSubTitle As String
        Dim HContext As Integer

        With MSFlexGrid1
            .Clear()
            ' Rows is raised to 3 before FixedRows becomes 2 because the fixed rows must be fewer
            ' than the total rows; Rows is then cut back to 2, which leaves the headers only.
            .Rows = 3
            .Cols = 12
            .set_ColWidth(11, 0)
            .FixedRows = 2
            .FixedCols = 1
            '-< ヘッダー部分設定 >-
            .Rows = .FixedRows
        End With
    End Sub

    '------------------------------
    'グリッドのヘッダー書き込み
    '------------------------------
    Private Sub SetGridFixd()
        ' Writes the row 0 titles and the row 1 units. Columns 1 to 10 come in pairs that share
        ' one title, and column 11 gets its own title.
        Dim lSetTitleLength As Single
        Dim j As Short
        With MSFlexGrid1
            ' With merging restricted to row 0, the equal titles of each column pair show as one
            ' heading spanning both columns.
            .MergeCells = MSFlexGridLib.MergeCellsSettings.flexMergeRestrictRows
            .set_MergeRow(0, True)

            Me.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeSize(Me.Font, .CellFontSize)
            j = 0
            lSetTitleLength = 1.5
            .set_TextMatrix(0, j, NomalMsg(DefMsgOverdrawNo).StrMessage) '"Data No."
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefPPeakBreak).StrMessage) '"Peak Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefPPeakBreak).StrMessage) '"Peak Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefNPeakAPeak).StrMessage) '"Peak Position"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefNPeakAPeak).StrMessage) '"Peak Position"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefTriggerPoint).StrMessage) '"Trigger Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefTriggerPoint).StrMessage) '"Trigger Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefReturnPoint).StrMessage) '"Trigger Position"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefReturnPoint).StrMessage) '"Trigger Position"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefTsetCount).StrMessage) '"Return Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefTsetCount).StrMessage) '"Return Load"
            .set_ColAlignment(j, 7)

            j = j + 1
            .set_TextMatrix(0, j, NomalMsg(DefMsgResultItem).StrMessage) '"Exclude"
            ' Odd columns 1 to 7 take the force unit and even columns 2 to 8 take the displacement
            ' unit; columns 9 and 10 both take the text of frmCondSetting.Label26.
            .set_TextMatrix(1, 1, lVal.ForceItem(0).cUnit)
            .set_TextMatrix(1, 2, lVal.DisplItem(0).cUnit)
            .set_TextMatrix(1, 3, lVal.ForceItem(0).cUnit)
            .set_TextMatrix(1, 4, lVal.DisplItem(0).cUnit)
            .set_TextMatrix(1, 5, lVal.ForceItem(0).cUnit)
            .set_TextMatrix(1, 6, lVal.DisplItem(0).cUnit)
            .set_TextMatrix(1, 7, lVal.ForceItem(0).cUnit)
            .set_TextMatrix(1, 8, lVal.DisplItem(0).cUnit)
            .set_TextMatrix(1, 9, frmCondSetting.Label26.Text)
            .set_TextMatrix(1, 10, frmCondSetting.Label26.Text)

        End With
    End Sub

    '------------------------------
    'グリッドから指定行の値を取得
    '------------------------------
    Public Sub GetResultData(ByVal lTCont As Integer)
        ' Copies the row of test lTCont (grid row lTCont + 1) back into lVal.TotalData.StandR:
        ' columns 1 to 8 as Single values and columns 9 and 10 as counts. The row must hold
        ' numeric text, as written by SetResultData or LoadResult, because CSng and CInt raise on
        ' anything else, such as an empty cell.
        Dim lidx As Integer
        Dim lRtn As Short
        lidx = lTCont + 1
        With lVal.TotalData.StandR
            .PPeakForce = CSng(MSFlexGrid1.get_TextMatrix(lidx, 1))
            .PPeakDispl = CSng(MSFlexGrid1.get_TextMatrix(lidx, 2))
            .NPeakFoece = CSng(MSFlexGrid1.get_TextMatrix(lidx, 3))
            .NPeakDispl = CSng(MSFlexGrid1.get_TextMatrix(lidx, 4))
            .TriggerPForce = CSng(MSFlexGrid1.get_TextMatrix(lidx, 5))
            .TriggerPDispl = CSng(MSFlexGrid1.get_TextMatrix(lidx, 6))
            .ReturnPForce = CSng(MSFlexGrid1.get_TextMatrix(lidx, 7))
            .ReturnPDispl = CSng(MSFlexGrid1.get_TextMatrix(lidx, 8))
            .TestCountNow = CInt(MSFlexGrid1.get_TextMatrix(lidx, 9))
            .TestCountSet = CInt(MSFlexGrid1.get_TextMatrix(lidx, 10))
        End With
    End Sub
    '------------------------------
    'グリッドに指定行の値をセット
    '------------------------------
    Public Sub SetResultData(ByVal lTCont As Integer)
        ' Writes lVal.TotalData.StandR as the row of test lTCont, then rebuilds the summary rows
        ' and the shading around it.
        Dim lidx As Integer
        lidx = lTCont + 1
        'レコードカウンタ更新
        If GFlg.FullVersion = 0 Then
            MSFlexGrid1.AddItem("", lidx)
        Else
            If MSFlexGrid1.Rows <= 2 Then
                MSFlexGrid1.AddItem("", lidx)
            Else
                lidx = 2
            End If
        End If
        ' Column 0 holds the plain test number, which pd_PrintPage later converts with CInt to
        ' tell test rows from summary rows.
        MSFlexGrid1.set_TextMatrix(lidx, 0, CStr(lTCont))
        MSFlexGrid1.set_TextMatrix(lidx, 1, Format(lVal.TotalData.StandR.PPeakForce, lVal.ForceItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 2, Format(lVal.TotalData.StandR.PPeakDispl, lVal.DisplItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 3, Format(lVal.TotalData.StandR.NPeakFoece, lVal.ForceItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 4, Format(lVal.TotalData.StandR.NPeakDispl, lVal.DisplItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 5, Format(lVal.TotalData.StandR.TriggerPForce, lVal.ForceItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 6, Format(lVal.TotalData.StandR.TriggerPDispl, lVal.DisplItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 7, Format(lVal.TotalData.StandR.ReturnPForce, lVal.ForceItem(0).cFormat))
        MSFlexGrid1.set_TextMatrix(lidx, 8, Format(lVal.TotalData.StandR.ReturnPDispl, lVal.DisplItem(0).cFormat))
        ' Counts are zero-padded to six digits; for example, 42 becomes 000042.
        MSFlexGrid1.set_TextMatrix(lidx, 9, Format(lVal.TotalData.StandR.TestCountNow, "000000"))
        MSFlexGrid1.set_TextMatrix(lidx, 10, Format(lVal.TotalData.StandR.TestCountSet, "000000"))
        ' An empty column 11 marks the new row as included in the statistics.
        MSFlexGrid1.set_TextMatrix(lidx, 11, "")
        ' lidx is the last test row here, and both calls start the summary rows right after it.
        Call TotalResultSetDisply2(lidx)
        Call TotalResultSetBackColor(lidx)
    End Sub
    '------------------------------
    '
    ' 引数 ：lFnm 出力先のファイル名
    ' 戻り値：VB Error Code
    '
    '------------------------------
    Public Function SaveResult(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' Writes every grid row, headers and summary rows included, to a comma-delimited file: a
        ' program name and version record, the DefTotalListMark record, then twelve fields per
        ' row. With lFlg 0 the user picks the file and a progress bar is shown; with any other
        ' lFlg the file is lFnm and nothing is shown. Returns the VB error number of a failed
        ' write, or 0.
        Dim iFileNumb As Short
        Dim fnm As String
        Dim sPBuff As String
        Dim MW1buff As String
        Dim MW2buff As String
        Dim i As Short
        Dim lRtn As Short
        fnm = ""
        SaveResult = 0
        ' With GFlg.Debug non-zero, errors are not trapped here and reach the caller instead.
        If GFlg.Debug = 0 Then On Error GoTo check_error
        '-< ヘッダー部分設定 >-
        Call SetGridFixd()
        If lFlg = 0 Then
            ' Fewer than 3 rows means only the two header rows exist, so there is nothing to save.
            If MSFlexGrid1.Rows < 3 Then
                Call SetDefMessage(DefNoRegistData, "")
                GoTo exit_sub
            End If

            'ファイル選択
            FileSelect(7, fnm, CmdSaveCSV.Text)
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = NomalMsg(DefMsgSaveList).StrMessage
            frmProgressBar.BringToFront()
            Call ProgressBarSet2("init", 0)
            Call ProgressBarSet2("max", MSFlexGrid1.Rows)
        Else
            If MSFlexGrid1.Rows < 3 Then
                GoTo exit_sub
            End If
            fnm = lFnm
        End If
        If fnm <> "" Then
            iFileNumb = FreeFile()
            'ファイルをオープンする
            FileOpen(iFileNumb, fnm, OpenMode.Output)
            ' WriteLine ends a record, while Write emits one delimited field and keeps the record
            ' open, so each grid row becomes one line of twelve fields.
            WriteLine(iFileNumb, ValProguramName, ValProguramVersion)
            WriteLine(iFileNumb, DefTotalListMark)
            With MSFlexGrid1
                For i = 0 To .Rows - 1

                    .Row = i
                    .Col = 0
                    Write(iFileNumb, .Text)
                    .Col = 1
                    Write(iFileNumb, .Text)
                    .Col = 2
                    Write(iFileNumb, .Text)
                    .Col = 3
                    Write(iFileNumb, .Text)
                    .Col = 4
                    Write(iFileNumb, .Text)
                    .Col = 5
                    Write(iFileNumb, .Text)
                    .Col = 6
                    Write(iFileNumb, .Text)
                    .Col = 7
                    Write(iFileNumb, .Text)
                    .Col = 8
                    Write(iFileNumb, .Text)
                    .Col = 9
                    Write(iFileNumb, .Text)
                    .Col = 10
                    Write(iFileNumb, .Text)
                    .Col = 11

                    ' For test and summary rows, column 11 is saved as the included or excluded
                    ' message text rather than the raw mark; header rows keep their own text.
                    ' Summary rows have an empty mark, so they are saved as included.
                    If i >= .FixedRows Then
                        If .Text = "" Then
                            MW1buff = NomalMsg(DefMsgResultMaru).StrMessage
                        Else
                            MW1buff = NomalMsg(DefMsgResultBatu).StrMessage
                        End If

                        WriteLine(iFileNumb, MW1buff)
                    Else
                        WriteLine(iFileNumb, .Text)
                    End If

                    If lFlg = 0 Then
                        ' The progress bar maximum is the row count, so the bar reaches its end on
                        ' the last row.
                        Call ProgressBarSet2("set", i)
                    End If
                Next i
            End With
' This point is reached both after a normal write and from a trapped error. The file is closed
' either way, and Err.Number, which is 0 on success, becomes the return value.
check_error:
            'ファイルをクローズする
            FileClose(iFileNumb)
            SaveResult = Err.Number
        End If

        If lFlg = 0 Then
            '--< プログレスバー閉じる >-
            Call ProgressBarSet2("false", 0)
            frmProgressBar.Hide()
        End If
        '//////////////////////////////////////////////////////////
        '   書き込みエラー
        '//////////////////////////////////////////////////////////
        Err.Clear()
        If SaveResult <> 0 Then
            lRtn = 29
            SetMessage(ErrMsg(lRtn).StrMessage & CStr(SaveResult), ErrMsg(lRtn).CmdAttr1 + ErrMsg(lRtn).CmdAttr2, "")
        End If
exit_sub:
        Exit Function

    End Function
    '******************************************************************************
    '   画面表示データをファイルから読み込み
    '******************************************************************************
    Public Function LoadResult(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' Rebuilds the grid from a file written by SaveResult. It checks the program name and
        ' signature records, reads the rows back in order, makes the first two rows fixed again,
        ' and reshades the grid. With lFlg 0 the user picks the file and sees progress; other
        ' values read lFnm silently. Returns the VB error number on failure, or 0.
        Dim iFileNumb As Short
        Dim fnm As String
        Dim sPBuff As String = ""
        Dim ColomName As Short, RowIdx As Short
        Dim csvBuff As String = ""
        Dim strSig As String
        Dim MW1buff As String
        Dim FileVer As String
        strSig = ""
        sPBuff = ""

        ColomName = 0
        RowIdx = 0

        MW1buff = ""
        FileVer = ""

        If GFlg.Debug = 0 Then On Error GoTo check_error
        If lFlg = 0 Then
            '----< 読込ファイル名 >--------------
            FileSelect(4, fnm, frmGraphSetting.CmdLoadOverDraw.Text)
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = NomalMsg(DefMsgLoadList).StrMessage
            frmProgressBar.BringToFront()
            Call ProgressBarSet2("init", 0)
            Call ProgressBarSet2("max", MSFlexGrid1.Rows)
        Else
            fnm = lFnm
        End If
        ' If the name is empty or Dir cannot find the file, reading is skipped and the grid is
        ' reset to headers only, so the list is emptied.
        If (fnm <> "") And (Dir(fnm) <> "") Then

            iFileNumb = FreeFile()
            'ファイルをオープンする
            FileOpen(iFileNumb, fnm, OpenMode.Input)
            Input(iFileNumb, FileVer) '"LANLALIN-CT1000"
            Input(iFileNumb, MW1buff) '"Ver.1.0.0"
            '//////////////////////////////////////////////////////////////////
            ' 異機種での読込を制御（285->LANLALIN-2008)
            '//////////////////////////////////////////////////////////////////
            If InStr(FileVer, "LANLALIN-", CompareMethod.Text) = 0 Then
                Err.Raise(321)
            End If

            Input(iFileNumb, strSig) 'シグネチャー
            '//////////////////////////////////////////////////////////
            '   シグネチャーコードのチェック
            '//////////////////////////////////////////////////////////
            If DefTotalListMark <> strSig Then
                Err.Raise(321)
            Else
                With MSFlexGrid1
                    .Visible = False
                    ' The saved header rows come back as ordinary rows, so FixedRows must be 0
                    ' while AddItem appends each record at RowIdx. It is set to 2 only after the
                    ' last record.
                    .FixedRows = 0
                    .Rows = 0
                    RowIdx = 0
                    Do
                        If ColomName = 0 Then
                            Input(iFileNumb, csvBuff)

                            ' A first field of ##### switches all remaining records to the
                            ' nine-field form (columns 0 to 8, with no exclude mark); the marker
                            ' record itself adds no row.
                            If csvBuff = "#####" Then
                                ColomName = 1
                            Else
                                .AddItem("")
                                .Row = RowIdx
                                .Col = 0
                                .Text = csvBuff
                                .Col = 1
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 2
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 3
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 4
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 5
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 6
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 7
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 8
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 9
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                .Col = 10
                                Input(iFileNumb, csvBuff)
                                .Text = csvBuff
                                ' LANLALIN-2008 files older than Ver.2.0.0c have no exclude field;
                                ' every other file has one.
                                If FileVer = "LANLALIN-2008" Then
                                    If CompApriVersion(MW1buff, "Ver.2.0.0c") >= 0 Then
                                        .Col = 11
                                        Input(iFileNumb, csvBuff)

                                        ' The saved message text is turned back into the mark:
                                        ' included gives an empty cell, excluded gives *, and any
                                        ' other text leaves the cell empty as it was added.
                                        If csvBuff = NomalMsg(DefMsgResultMaru).StrMessage Then
                                            .Text = ""

                                        ElseIf csvBuff = NomalMsg(DefMsgResultBatu).StrMessage Then
                                            .Text = "*"
                                        End If

                                    End If

                                Else
                                    .Col = 11
                                    Input(iFileNumb, csvBuff)

                                    If csvBuff = NomalMsg(DefMsgResultMaru).StrMessage Then
                                        .Text = ""
                                    ElseIf csvBuff = NomalMsg(DefMsgResultBatu).StrMessage Then
                                        .Text = "*"
                                    End If

                                End If
                                RowIdx = RowIdx + 1
                            End If
                        Else
                            ' In the nine-field form, columns 9 to 11 of the added row stay empty,
                            ' so these rows count as included.
                            .AddItem("")
                            .Row = RowIdx
                            .Col = 0
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 1
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 2
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 3
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 4
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 5
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 6
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 7
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            .Col = 8
                            Input(iFileNumb, csvBuff)
                            .Text = csvBuff
                            RowIdx = RowIdx + 1
                        End If

                        ' The progress bar is driven by the number of rows read so far.
                        If lFlg = 0 Then
                            Call ProgressBarSet2("set", RowIdx)
                        End If
                    Loop Until EOF(iFileNumb)

                    .FixedRows = 2
                    .Visible = True
                End With
' This point is reached after a full read and from any trapped error, including a rejected name or
' signature. In those two rejection cases the grid was never cleared, so FixedRows is still 2 and
' the grid is only reshaded.
check_error:
                LoadResult = Err.Number
                'ファイルをクローズする
                FileClose(iFileNumb)
                If MSFlexGrid1.FixedRows = 0 Then
                    ' A read that stops partway leaves an empty grid with only the header rows.
                    Call InitGrid()
                    MSFlexGrid1.Visible = True
                Else
                    ' Shading assumes the test rows end at row lVal.TestCount + 1, with the six
                    ' summary rows below it.
                    Call TotalResultSetBackColor(lVal.TestCount + 1)
                End If
            End If
        Else
            Call InitGrid()
        End If

        If lFlg = 0 Then
            Call ProgressBarSet2("false", 0)
            frmProgressBar.Hide()
        End If
        ' The error is cleared after its number has been taken, so the caller sees no leftover
        ' error; a non-zero result is shown with the number appended.
        Err.Clear()
        If LoadResult <> 0 Then
            Call SetMessage(ErrMsg(DefrmTotalDataLoadErr).StrMessage & CStr(LoadResult), ErrMsg(DefrmTotalDataLoadErr).CmdAttr1 + ErrMsg(DefrmTotalDataLoadErr).CmdAttr2, "")
        End If
exit_sub:
        Exit Function
    End Function
    '------------------------------------------------------------------------------
    ' 帳票出力
    '------------------------------------------------------------------------------
    Public Sub ResultListPrint()
        '-< データ無しなら >-
        If lVal.TestCount = 0 Then
            Exit Sub
        End If
        Call SetGridFixd()
        ' One page is allowed per two tests, rounded up: 5 tests give 5 \ 2 = 2, plus 1 for the
        ' remainder, so 3 pages. This literal 2 matches intPageRowMax, and the two must change
        ' together. pd_PrintPage adds one more page for the summary rows.
        intMaxPage = lVal.TestCount \ 2
        If (lVal.TestCount Mod 2) <> 0 Then
            intMaxPage = intMaxPage + 1
        End If
        intCurrPage = 1
        ' Printing starts at grid row 2, the first test row below the two headers.
        intStart = (intCurrPage - 1) * intPageRowMax + 2
        pd.DefaultPageSettings.Landscape = True
        ' Print raises PrintPage once per page until a handler leaves HasMorePages False.
        pd.Print()
    End Sub

    ''' <summary>
    ''' Draws the outer frame and the line under the title area in the current page units.
    ''' pd_PrintPage sets millimetres first, so the frame is 260 by 170 mm starting 20 mm in, and
    ''' the pen is 0.2 mm wide.
    ''' </summary>
    Private Sub GraphLineDraw(ByVal g As System.Drawing.Graphics)
        Dim p As New System.Drawing.Pen(Drawing.Color.Black, 0.2)

        '/* 枠を描く */
        g.DrawRectangle(p, 20, 20, 260, 170)
        '/* 項目線を描く */
        g.DrawLine(p, 20, 32, 280, 32)
        p.Dispose()
    End Sub
    '------------------------------
    '再集計ボタン
    '------------------------------
    Private Sub CmdReCount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdReCount.Click
        ' Only posts the job; TotalTabJob runs the recount on its next pass.
        Call frmAppMain.JobFlgSet(DefReCount)
    End Sub
    '------------------------------
    'ＣＳＶ保存ボタン
    '------------------------------
    Private Sub CmdSaveCSV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSaveCSV.Click
        ' Only posts the job; TotalTabJob calls SaveResult with its defaults, so the user is
        ' prompted for the file.
        Call frmAppMain.JobFlgSet(DefSaveCSV)
    End Sub
    '------------------------------
    'Ｆｒｍロード時処理
    '------------------------------
    Private Sub FrmTotalData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 1004
        Me.Height = 443
        Me.Left = 0
        Me.Top = 203
        ' The grid starts with header rows only.
        Call InitGrid()
    End Sub
    '------------------------------
    '選択行の測定結果を表示
    '------------------------------
    Private Sub MSFlexGrid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MSFlexGrid1.DblClick
        ' The double-clicked row stays current, and TotalTabJob reads it to choose the test to
        ' show.
        Call frmAppMain.JobFlgSet(DefChengeGraph)
    End Sub

    '------------------------------
    ' 最大値、最小値、差、平均値、標準偏差、変動係数の集計値をグリッドにセット
    '------------------------------
    Private Sub TotalResultSetDisply2(ByVal lcnt As Integer)
        ' Rebuilds the six summary rows under test row lcnt: maximum, minimum, their difference,
        ' mean, standard deviation and coefficient of variation for value columns 1 to 8. Only
        ' rows whose column-11 mark is empty are used, and columns 9 and 10 get no figures.
        ' Nothing happens unless lcnt is at least 2, the first test row.
        Dim lFmtStr As String = ""
        Dim RowIdx As Short
        Dim ColIdx As Short
        Dim lMaxValue As Single
        Dim lMinValue As Single
        Dim lAvgValue As Single
        Dim lDokauValue1 As Single
        Dim lDokauValue2 As Single
        Dim lSetCount As Short
        With MSFlexGrid1
            If lcnt >= .FixedRows Then
                ' The grid and its scroll bars are hidden while rows are rebuilt, and both are
                ' restored at the end.
                .Visible = False
                .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarNone
                ' Setting Rows to lcnt + 1 drops any previous summary rows before the six labelled
                ' rows are appended at lcnt + 1 to lcnt + 6.
                .Rows = lcnt + 1
                .AddItem(NomalMsg(DefMsgResultMax).StrMessage) '"Posutive Peak Max "
                .AddItem(NomalMsg(DefMsgResultMin).StrMessage) '"Posutive Peak Min "
                .AddItem(NomalMsg(DefMsgResultDiff).StrMessage) '"Difference       "
                .AddItem(NomalMsg(DefMsgResultAvr).StrMessage) '"Posutive Peak Avg "
                .AddItem(NomalMsg(DefMsgResultDiv).StrMessage)
                .AddItem(NomalMsg(DefMsgResultCvp).StrMessage)

                ' With one fixed column this covers columns 1 to 8; odd columns use the force
                ' format and even columns the displacement format.
                For ColIdx = 0 + .FixedCols To 8 + .FixedCols - 1

                    ' The start values of plus and minus 1,000,000 serve as the first comparison,
                    ' so readings are taken to lie inside that range.
                    lMaxValue = -1000000
                    lMinValue = 1000000
                    lAvgValue = 0
                    lDokauValue1 = 0
                    Select Case ColIdx
                        Case 1, 3, 5, 7
                            lFmtStr = lVal.ForceItem(0).cFormat
                        Case 2, 4, 6, 8
                            lFmtStr = lVal.DisplItem(0).cFormat
                    End Select
                    lSetCount = 0
                    For RowIdx = 0 + .FixedRows To lcnt
                        ' Messages are pumped on every row, so the form stays responsive while
                        ' long lists are summed.
                        System.Windows.Forms.Application.DoEvents()
                        .Row = RowIdx
                        .Col = 11
                        ' An empty column-11 mark means the row is included.
                        If .Text = "" Then
                            If lMaxValue < CDbl(.get_TextMatrix(RowIdx, ColIdx)) Then
                                lMaxValue = CSng(.get_TextMatrix(RowIdx, ColIdx))
                            End If
                            If lMinValue > CDbl(.get_TextMatrix(RowIdx, ColIdx)) Then
                                lMinValue = CSng(.get_TextMatrix(RowIdx, ColIdx))
                            End If

                            lAvgValue = lAvgValue + CDbl(.get_TextMatrix(RowIdx, ColIdx))
                            lSetCount = lSetCount + 1
                        End If
                    Next
                    If lSetCount > 0 Then
                        ' The maximum, minimum, difference and mean use the column's own format;
                        ' the deviation and variation below use fixed three and two decimal
                        ' places.
                        .set_TextMatrix(lcnt + 1, ColIdx, VB6.Format(lMaxValue, lFmtStr))
                        .set_TextMatrix(lcnt + 2, ColIdx, VB6.Format(lMinValue, lFmtStr))
                        .set_TextMatrix(lcnt + 3, ColIdx, VB6.Format(Math.Abs(lMaxValue - lMinValue), lFmtStr))
                        lAvgValue = lAvgValue / lSetCount
                        .set_TextMatrix(lcnt + 4, ColIdx, VB6.Format(lAvgValue, lFmtStr))

                        ' Second pass: sums the squared deviations of the included rows from the
                        ' mean.
                        lDokauValue1 = 0
                        For RowIdx = 0 + .FixedRows To lcnt
                            .Row = RowIdx
                            .Col = 11
                            If .Text = "" Then
                                lDokauValue1 = lDokauValue1 + System.Math.Pow(CDbl(.get_TextMatrix(RowIdx, ColIdx)) - lAvgValue, 2)
                            End If
                        Next
                        ' A zero spread (a single row or identical values) shows 0 for both
                        ' figures, and a zero mean shows 0 for the variation. This keeps the
                        ' division by the mean from running with zero.
                        If lDokauValue1 <> 0 Then
                            ' Dividing by the count rather than count - 1 gives the population
                            ' standard deviation, and the variation is that value divided by the
                            ' mean, as a percentage. Example: included values 2 and 4 give a mean
                            ' of 3, squared deviations of 1 + 1 = 2, a deviation of sqrt(2 / 2) =
                            ' 1 and a variation of 1 / 3 x 100 = 33.33.
                            lDokauValue1 = System.Math.Sqrt(lDokauValue1 / (lSetCount))
                            If lAvgValue <> 0 Then
                                lDokauValue2 = lDokauValue1 / lAvgValue * 100
                            Else
                                lDokauValue2 = 0
                            End If
                        Else
                            lDokauValue1 = 0
                            lDokauValue2 = 0
                        End If
                        .set_TextMatrix(lcnt + 5, ColIdx, VB6.Format(lDokauValue1, "0.000"))
                        .set_TextMatrix(lcnt + 6, ColIdx, VB6.Format(lDokauValue2, "0.00"))
                    Else
                        ' When every row is excluded, all six figures show dashes.
                        .set_TextMatrix(lcnt + 1, ColIdx, "------")
                        .set_TextMatrix(lcnt + 2, ColIdx, "------")
                        .set_TextMatrix(lcnt + 3, ColIdx, "------")
                        .set_TextMatrix(lcnt + 4, ColIdx, "------")
                        .set_TextMatrix(lcnt + 5, ColIdx, "------")
                        .set_TextMatrix(lcnt + 6, ColIdx, "------")
                    End If
                Next

                .Visible = True
                .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
            End If
        End With
    End Sub
    '------------------------------
    'チェック選択行
    '------------------------------
    Private Sub CmdSelectTotalData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSelectTotalData.Click
        ' Toggles the exclude mark in column 11 for each row of the current selection, then posts
        ' a recount so the statistics and shading follow.
        Dim StartRow, EndRow As Short
        Dim lTextBuff As String
        Dim checkRowIdx As Short
        With MSFlexGrid1
            If .Rows > .FixedRows Then
                StartRow = .Row
                EndRow = .RowSel
                ' Row and RowSel are swapped when the selection was made upward, so the loop
                ' always runs from the lower index. For example, selecting from row 5 up to row 3
                ' toggles rows 3, 4 and 5.
                If StartRow > EndRow Then
                    StartRow = .RowSel
                    EndRow = .Row
                End If
                ' Capping at the last test row keeps the summary rows from being marked.
                If EndRow > lVal.TestCount + 1 Then
                    EndRow = lVal.TestCount + 1
                End If
                For checkRowIdx = StartRow To EndRow
                    .Row = checkRowIdx
                    .Col = 11
                    ' Each row flips on its own, so a selection that mixes included and excluded
                    ' rows swaps each row's state.
                    If .Text = "" Then
                        lTextBuff = "*"
                    Else
                        lTextBuff = ""
                    End If
                    .Text = lTextBuff

                Next

                .Visible = True
                .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
                Call frmAppMain.JobFlgSet(DefReCount)
            End If
        End With
    End Sub
    '------------------------------
    'チェック状態に応じてセルの背景色を設定
    '------------------------------
    Private Sub TotalResultSetBackColor(ByVal lcnt As Integer)
        ' Shades test rows 2 to lcnt according to their exclude mark. Summary rows lcnt + 1 to
        ' lcnt + 6 get the summary colour in columns 1 to 8 and the dark colour in columns 9 and
        ' 10.
        Dim lBackColorCode As String

        Dim ColIdx As Short
        Dim RowIdx As Short
        Dim TextBuff As Short
        With MSFlexGrid1
            If lcnt >= .FixedRows Then
                ' The grid is hidden while cells are recoloured and shown again at the end.
                .Visible = False
                .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarNone
                For ColIdx = 0 + .FixedCols To 8 + .FixedCols - 1
                    ' FixedCols + 1 equals 2 only because there is one fixed column, which puts
                    ' the start on the first test row.
                    For RowIdx = 0 + .FixedCols + 1 To lcnt + 6
                        .Row = RowIdx

                        If RowIdx >= lcnt + 1 Then
                            .Col = ColIdx
                            .CellBackColor = System.Drawing.ColorTranslator.FromOle(DefTotalCell)
                            .Col = 9
                            .CellBackColor = System.Drawing.SystemColors.ControlDarkDark
                            .Col = 10
                            .CellBackColor = System.Drawing.SystemColors.ControlDarkDark
                        Else
                            .Col = 11
                            If .Text = "" Then
                                ' The choice is held as a colour code in a String and converted
                                ' back with CInt when it is compared with DefCheckCell.
                                lBackColorCode = DefCheckCell
                            Else
                                lBackColorCode = DefNoCheckCell
                            End If

                            ' Every column of the row is painted: the number column keeps the
                            ' control colour, and columns 1 to 11 show included or excluded.
                            For TextBuff = 0 To 11
                                .Col = TextBuff
                                If TextBuff = 0 Then
                                    .CellBackColor = System.Drawing.SystemColors.Control
                                Else
                                    .CellBackColor = If(CInt(lBackColorCode) = DefCheckCell, System.Drawing.SystemColors.Window, System.Drawing.SystemColors.ControlDarkDark)
                                End If

                            Next
                        End If
                    Next
                Next
                .Visible = True
                .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
            End If
        End With
    End Sub
    '------------------------------
    '帳票印刷イベント
    '------------------------------
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Draws one page: the title with the page count, the test conditions, the two header rows,
        ' then test rows from intStart until intPageRowMax tests have been printed or the last
        ' test is reached. Rows whose column 0 does not convert to an integer, which are the
        ' summary rows, go through the Catch branch, which prints them without ending the page.
        Dim g As System.Drawing.Graphics

        Dim row As Short
        Dim data_no, page_no, j As Integer
        Dim sx, sy, i As Short
        Dim lCont As Short

        g = e.Graphics
        '=====================================================
        '   そのほかの必要な設定をする
        '-----------------------------------------------------
        '   ページ単位指定
        '=====================================================
        g.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        '=====================================================
        '   タイトルを表示する
        '-----------------------------------------------------
        Call TitlePrint(g, Me.Text, intMaxPage + 1, intCurrPage, True)

        '=====================================================
        '   テスト条件を表示する
        '-----------------------------------------------------
        Call TestCondPrint(g, 20, 20)

        With MSFlexGrid1
            '=====================================================
            sy = 32
            ' Positions are in millimetres: each line moves down 3 mm, and columns sit 19 mm apart
            ' starting 20 mm in.
            sx = 20
            lCont = SetPrintOut(g, Me.Text, 24, 0, sx, sy)
            .Row = 0
            sy = sy + 3
            .Col = 0
            lCont = SetPrintOut(g, .Text, 12, 0, sx, sy)
            ' Row 0 titles are drawn for the first column of each pair only, because each title
            ' covers both columns.
            .Col = 1
            lCont = SetPrintOut(g, .Text, 24, 0, sx + 19, sy)
            .Col = 3
            lCont = SetPrintOut(g, .Text, 24, 0, sx + 19 * 3, sy)
            .Col = 5
            lCont = SetPrintOut(g, .Text, 24, 0, sx + 19 * 5, sy)
            .Col = 7
            lCont = SetPrintOut(g, .Text, 24, 0, sx + 19 * 7, sy)
            .Col = 9
            lCont = SetPrintOut(g, .Text, 24, 0, sx + 19 * 9, sy)

            .Row = 1
            sy = sy + 3
            .Col = 0
            lCont = SetPrintOut(g, .Text, 12, 0, sx, sy)
            .Col = 1
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 1, sy)
            .Col = 2
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 2, sy)
            .Col = 3
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 3, sy)
            .Col = 4
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 4, sy)
            .Col = 5
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 5, sy)
            .Col = 6
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 6, sy)
            .Col = 7
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 7, sy)
            .Col = 8
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 8, sy)
            .Col = 9
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 9, sy)
            .Col = 10
            lCont = SetPrintOut(g, .Text, 12, 0, sx + 19 * 10, sy)

            j = 0
            For row = intStart To .Rows - 1
                .Row = row
                sy = sy + 3
                .Col = 0

                lCont = SetPrintOut(g, .Text, 12, 1, sx, sy)
                Try
                    ' CInt succeeds only for a test row; a summary-row label raises an error and
                    ' goes to the Catch branch.
                    data_no = CInt(.Text)

                    .Col = 1
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 1, sy)
                    .Col = 2
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 2, sy)
                    .Col = 3
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 3, sy)
                    .Col = 4
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 4, sy)
                    .Col = 5
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 5, sy)
                    .Col = 6
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 6, sy)
                    .Col = 7
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 7, sy)
                    .Col = 8
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 8, sy)
                    .Col = 9
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 9, sy)
                    .Col = 10
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 10, sy)
                    j = j + 1
                    ' A page ends after intPageRowMax tests or at the last test, so the summary
                    ' rows start on a page of their own.
                    If j = intPageRowMax Or data_no = lVal.TestCount Then
                        e.HasMorePages = True
                        Exit For
                    End If
                Catch ex As Exception
                    .Col = 1
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 1, sy)
                    .Col = 2
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 2, sy)
                    .Col = 3
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 3, sy)
                    .Col = 4
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 4, sy)
                    .Col = 5
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 5, sy)
                    .Col = 6
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 6, sy)
                    .Col = 7
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 7, sy)
                    .Col = 8
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 8, sy)
                    .Col = 9
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 9, sy)
                    .Col = 10
                    lCont = SetPrintOut(g, .Text, 12, 1, sx + 19 * 10, sy)
                    ' Summary rows never end the page, so all six follow one another on the last
                    ' page.
                    j = j + 1
                End Try

            Next

            '=====================================================
            Call GraphLineDraw(g)


            ' The last page is intMaxPage + 1, the one that holds the summary rows. Example with 3
            ' tests: page 1 prints rows 2 and 3, page 2 prints row 4 (the last test), and page 3
            ' prints summary rows 5 to 10, after which HasMorePages is False.
            If intCurrPage = intMaxPage + 1 Then
                e.HasMorePages = False
            Else
                intCurrPage = intCurrPage + 1
                ' row still holds the row that ended the page, so the next page resumes just after
                ' it.
                intStart = row + 1
            End If
        End With
    End Sub
End Class
