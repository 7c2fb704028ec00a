' Keeps a list of up to 100 pickup points, each a force, stroke and time copied from the shared
' gGraph data into the shared gCursor array. gCursorSetNo counts the filled slots, which start at
' index 1. Every display, delete, save, load and print routine walks slots 1 to gCursorSetNo, so
' that count alone decides what the list holds. DispCursor rebuilds the grid from gCursor whenever
' the form is activated, and SetCursorJob and DeleteLine call the activation handler directly to
' redraw after changing the list. The list can be saved to and loaded from a comma-separated text
' file that starts with a version line and a marker line, and it can be printed on one portrait
' page through pd.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmPickupSetJob
    Inherits System.Windows.Forms.Form
    Dim cg As clsGraph = New clsGraph

    Const DefPrintTitle As String = "PickupData List"
    ''' <summary>
    ''' Written as the second record of a saved file; LoadCursorList rejects any file whose second
    ''' field does not equal it exactly.
    ''' </summary>
    Const DefCursorListMark As String = "PickupDataList"

    ''' <summary>
    ''' Appends point lno of gGraph at slot gCursorSetNo + 1, so with 3 points held the new one
    ''' lands in slot 4 and the count becomes 4. Once the count is 100, nothing is copied and only a
    ''' message is shown. The grid is redrawn in both cases.
    ''' </summary>
    Public Sub SetCursorJob(ByVal lno As Integer)
        If gCursorSetNo < 100 Then
            gCursorSetNo = gCursorSetNo + 1
            gCursor(gCursorSetNo).Displ = gGraph(lno).Displ
            gCursor(gCursorSetNo).Force = gGraph(lno).Force
            gCursor(gCursorSetNo).Times = gGraph(lno).Times
        Else
            '既に、最大保持本数の「100」に達している。
            SetDefMessage(DefRegistOver, "")
        End If
        Call FrmPickupSetJob_Activated(Me, New System.EventArgs())

    End Sub
    ''' <summary>
    ''' Resizes the grid to one row per held point below the header and fills those rows from
    ''' gCursor; with no points only the header row stays. The grid is hidden while its cells are
    ''' filled and shown again at the end.
    ''' </summary>
    Private Sub DispCursor()
        Dim gCnt As Short

        Dim i As Short

        With MSFlexGrid1
            .Visible = False

            .Rows = .FixedRows + gCursorSetNo
            If gCursorSetNo > 0 Then
                ' InitFXGrid fixes one header row, so slot i goes to grid row i and the No column
                ' shows i. DeleteLine relies on this when it maps the selected row back to a slot.
                gCnt = .FixedRows
                For i = 1 To gCursorSetNo
                    .TextMatrix(gCnt, 0) = CStr(gCnt)               '① No

                    ' Each value uses the first format string of its item in lVal, the same
                    ' strings used when saving and printing.
                    .TextMatrix(gCnt, 1) = VB6.Format(gCursor(i).Force, lVal.ForceItem(0).cFormat) '② Pressure(力)

                    .TextMatrix(gCnt, 2) = VB6.Format(gCursor(i).Displ, lVal.DisplItem(0).cFormat) '③ Stroke(ストローク)

                    .TextMatrix(gCnt, 3) = VB6.Format(gCursor(i).Times, lVal.TimeItem(0).cFormat) '④ Time(時間)
                    gCnt = gCnt + 1
                Next i
            End If
            .Visible = True
        End With

    End Sub
    ''' <summary>
    ''' Resets the grid to four columns (No, force, stroke, time) with one fixed column and one
    ''' header row whose captions come from NomalMsg; DispCursor adds the data rows later.
    ''' </summary>
    Private Sub InitFXGrid()
        Dim i As Short

        With MSFlexGrid1
            .Clear()

            'Set Size cols and Rows
            .Cols = 4
            .Rows = 2

            'Fixed
            .FixedCols = 1
            .FixedRows = 1

            '① No

            .TextMatrix(0, 0) = NomalMsg(DefMsgOverdrawNo).StrMessage

            .set_ColWidth(0, 600)


            '② Pressure(力)

            .TextMatrix(0, 1) = NomalMsg(DefMsgForceItem).StrMessage

            .set_ColWidth(1, 1100)


            '③ Stroke(ストローク)

            .TextMatrix(0, 2) = NomalMsg(DefMsgDisplItem).StrMessage

            .set_ColWidth(2, 1100)

            '④ Time(時間)

            .TextMatrix(0, 3) = NomalMsg(DefMsgTimeItem).StrMessage

            .set_ColWidth(3, 1100)

            ' Leaves only the header row; the grid holds two rows only while the fixed counts are
            ' set above.
            .Rows = 1
        End With


    End Sub
    ''' <summary>
    ''' Removes the point in the selected grid row by moving each later slot down by one, then
    ''' lowers the count and redraws. With 4 points and row 2 selected, slots 2, 3 and 4 take the
    ''' values of slots 3, 4 and 5, and the count becomes 3.
    ''' </summary>
    Private Sub DeleteLine()
        Dim j As Short
        With MSFlexGrid1
            If .Row >= .FixedRows And .Row <= gCursorSetNo Then
                For j = CShort(.Row) To gCursorSetNo
                    gCursor(j).Displ = gCursor(j + 1).Displ
                    gCursor(j).Force = gCursor(j + 1).Force
                    gCursor(j).Times = gCursor(j + 1).Times

                Next j
            End If
            gCursorSetNo = gCursorSetNo - 1
            ' The count never goes below zero, so deleting from an empty list leaves it at 0.
            If gCursorSetNo < 0 Then gCursorSetNo = 0
        End With
        Call FrmPickupSetJob_Activated(Me, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Clears the grid to its header and sets the count to 0. The values stay in gCursor, but no
    ''' routine shows, saves or prints them because every routine stops at the count.
    ''' </summary>
    Private Sub AllDelte()
        '画面クリア
        InitFXGrid()

        '保留本数のクリア
        gCursorSetNo = 0

    End Sub
    '**********************************************************
    '        機能：PickupDataをCSV書式でファイルする
    '        引数：lFlg      処理の状態（0=カーソル付き、1=カーソルナシ）
    '              lFnm      ファイル名
    '        戻値：ステータス（0=成功、0以外=失敗）
    '**********************************************************
    Public Function SaveCursorList(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' With lFlg 0 the user picks the file and a progress bar tracks each written row; any
        ' other lFlg writes silently to lFnm. An empty list returns 0 without creating a file.
        ' When GFlg.Debug is nonzero no handler is set, so errors reach the caller instead of
        ' becoming the status.
        Dim RtnSts As Short
        Dim sFlNm As String
        Dim FNo As Short
        Dim i As Short
        Dim iCnt As Integer

        'デバック時は、「On Error GoTo 0」にする
        If BaseVariable.GFlg.Debug = 0 Then On Error GoTo ErrorHandler

        Dim s As Single
        RtnSts = 0
        sFlNm = ""

        If lFlg = 0 Then
            If gCursorSetNo = 0 Then
                SetDefMessage(DefNoRegistData, "")
                SaveCursorList = RtnSts
                Exit Function
            Else
                FileSelect(3, sFlNm, Me.CmdSaveCSV.Text)
                frmProgressBar.MdiParent = frmAppMain
                frmProgressBar.Show()
                frmProgressBar.Label1.Text = NomalMsg(DefMsgSaveList).StrMessage
                Call frmProgressBar.BringToFront()
                'PickupData Save開始
                s = 0
                Call ProgressBarSet2("init", s)
                ' The bar's maximum is the number of points, and the loop sets the bar to each row
                ' number it writes, so the bar reaches its end on the last row.
                s = gCursorSetNo
                Call ProgressBarSet2("max", s)
            End If
        Else
            If gCursorSetNo = 0 Then
                SaveCursorList = RtnSts
                Exit Function
            Else
                sFlNm = lFnm
            End If
        End If

        ' An empty file name skips both writing and closing the file, and the status stays 0.
        If sFlNm = "" Then GoTo ExitSubRoutine
        FNo = CShort(FreeFile())
        FileOpen(FNo, sFlNm, OpenMode.Output)

        ' The file holds the program name and version, then the list marker, then one caption row.
        ' WriteLine separates fields with commas and quotes strings, so LoadCursorList reads them
        ' back field by field with Input.
        WriteLine(FNo, ValProguramName, ValProguramVersion)
        WriteLine(FNo, DefCursorListMark)

        WriteLine(FNo, NomalMsg(DefMsgOverdrawNo).StrMessage, NomalMsg(DefMsgForceItem).StrMessage, NomalMsg(DefMsgDisplItem).StrMessage, NomalMsg(DefMsgTimeItem).StrMessage)

        For i = 1 To gCursorSetNo
            iCnt = i

            ' Each data row is the number i followed by the formatted force, stroke and time, and
            ' the last field ends the line.
            Write(FNo, i)

            Write(FNo, VB6.Format(gCursor(iCnt).Force, lVal.ForceItem(0).cFormat))

            Write(FNo, VB6.Format(gCursor(iCnt).Displ, lVal.DisplItem(0).cFormat))

            WriteLine(FNo, VB6.Format(gCursor(iCnt).Times, lVal.TimeItem(0).cFormat))

            If lFlg = 0 Then
                s = i
                Call ProgressBarSet2("set", s)
            End If
        Next i

' Reached both after the loop ends normally and on an error, so the file is closed here on both
' paths. Err.Number is 0 on success; otherwise it becomes the returned status.
ErrorHandler: 'エラー時
        FileClose(FNo)

        RtnSts = CShort(Err.Number)

ExitSubRoutine: 'エラー以外
        ' In interactive mode the progress bar is hidden. A nonzero status shows an error message
        ' with the number appended.
        If lFlg = 0 Then
            s = 0
            Call ProgressBarSet2("false", s)
            frmProgressBar.Hide()
        End If

        Err.Clear()

        If RtnSts <> 0 Then
            'ファイル書込がエラー
            SetMessage(ErrMsg(DefPickupSaveErr).StrMessage & CStr(RtnSts), ErrMsg(DefPickupSaveErr).CmdAttr1 + ErrMsg(DefPickupSaveErr).CmdAttr2, "")
        End If
        SaveCursorList = RtnSts

    End Function
    '**********************************************************
    '        機能：PickupDataをCSV書式でよみこむ
    '        引数：lFlg      処理の状態（0=カーソル付き、1=カーソルナシ）
    '              lFnm      ファイル名
    '        戻値：ステータス（0=成功、0以外=失敗）
    '**********************************************************
    Public Function LoadCursorList(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
        ' Replaces the list with the points read from a file written by SaveCursorList and returns
        ' 0 or an error number. The grid is not redrawn here, so the caller must call DispCursor.
        ' With lFlg 0 the user picks the file and a progress bar runs against a fixed maximum of
        ' 100; otherwise lFnm is used silently.
        Dim FNo As Short
        Dim sFlNm, sVal As String
        Dim mKind As String = ""
        Dim iVer As String = ""
        Dim sData As String = ""
        Dim RtnSts As Short = 0
        sVal = ""
        sFlNm = ""

        'デバック時は、「On Error GoTo 0」にする
        If BaseVariable.GFlg.Debug = 0 Then On Error GoTo ErrorHandler

        Dim i As Short
        Dim s As Single

        If lFlg = 0 Then
            FileSelect(4, sFlNm, Me.CmdSaveCSV.Text)
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = NomalMsg(DefMsgLoadList).StrMessage
            frmProgressBar.Visible = True
            Call frmProgressBar.BringToFront()
            s = 0
            Call ProgressBarSet2("init", s)
            s = 100
            Call ProgressBarSet2("max", s)
        Else
            sFlNm = lFnm
        End If

        ' A missing file or an empty name returns 0 and leaves the current list untouched.
        If sFlNm = "" Or Dir(sFlNm) = "" Then GoTo ExitSubRoutine
        ' i is the next slot to fill. It is set before the header checks, so an error there sets
        ' the count to 0 in the handler.
        i = 1
        FNo = CShort(FreeFile())
        FileOpen(FNo, sFlNm, OpenMode.Input)
        'バージョンチェック
        Input(FNo, mKind)
        Input(FNo, iVer)

        ' The first field must contain the text LANLALIN-, compared without regard to case. A
        ' mismatch raises error 321, which jumps to the handler and becomes the returned status.
        If InStr(mKind, "LANLALIN-", CompareMethod.Text) = 0 Then
            Err.Raise(321)
        End If

        Input(FNo, sData)
        If DefCursorListMark <> sData Then
            Err.Raise(321)
        End If

        ' These four reads skip the caption fields written by SaveCursorList.
        Input(FNo, sData)   'タイトル行
        Input(FNo, sData)   'タイトル行
        Input(FNo, sData)   'タイトル行
        Input(FNo, sData)   'タイトル行
        Dim iCnt As Integer
        ' The body reads one record before the first EOF test, so at least one data row is always
        ' read after the captions.
        Do
            iCnt = i
            ' The stored row number is read and discarded, and points are placed in file order
            ' from slot 1.
            Input(FNo, sData)
            Input(FNo, sVal)
            gCursor(iCnt).Force = CSng(sVal)

            Input(FNo, sVal)
            gCursor(iCnt).Displ = CSng(sVal)

            Input(FNo, sVal)
            gCursor(iCnt).Times = CSng(sVal)

            i = i + 1
            If lFlg = 0 Then
                s = i
                Call ProgressBarSet2("set", s)
            End If
        Loop Until EOF(FNo)

ErrorHandler: 'エラー時
        FileClose(FNo)
        ' i is one past the last fully read slot. A file with 3 data rows gives a count of 3, and
        ' an error while reading row 2 keeps only row 1.
        gCursorSetNo = CShort(i - 1)
        RtnSts = CShort(Err.Number)

ExitSubRoutine: 'エラー以外
        If lFlg = 0 Then
            s = 0
            Call ProgressBarSet2("false", s)
            frmProgressBar.Hide()
        End If

        Err.Clear()

        If RtnSts <> 0 Then
            'ファイル読込がエラー
            SetMessage(ErrMsg(DefPickupLoadErr).StrMessage & CStr(RtnSts), ErrMsg(DefPickupLoadErr).CmdAttr1 + ErrMsg(DefPickupLoadErr).CmdAttr2, "")
        End If
        LoadCursorList = RtnSts

    End Function
    ''' <summary>
    ''' Prints the list in portrait orientation; pd_PrintPage draws the page.
    ''' </summary>
    Public Sub PickupDataPrint()
        pd.DefaultPageSettings.Landscape = False
        pd.Print()
    End Sub
    ''' <summary>
    ''' Draws in the millimetre units set by pd_PrintPage: a frame from 20 to 190 across and 20 to
    ''' 280 down, with rules at 32 and 44. The printed list starts just below the rule at 44.
    ''' </summary>
    Private Sub GraphLineDraw(ByVal g As Graphics)
        Dim pen As System.Drawing.Pen
        pen = New System.Drawing.Pen(Color.Black, 0.2!)

        g.DrawRectangle(pen, 20, 20, 170, 260)
        g.DrawLine(pen, 20, 32, 190, 32)
        g.DrawLine(pen, 20, 44, 190, 44)
        pen.Dispose()

    End Sub

    ''' <summary>
    ''' Visible only when GFlg.Debug is nonzero. Loads a file interactively and then redraws the
    ''' grid, because LoadCursorList does not redraw it; the returned status is ignored.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If LoadCursorList(0, "") Then
        End If

        Call DispCursor()

    End Sub

    ''' <summary>
    ''' Redraws the grid from gCursor on every activation, so the list is current each time the form
    ''' comes to the front.
    ''' </summary>
    Private Sub FrmPickupSetJob_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        'アクティベートの時とかを調べる
        Call DispCursor()


    End Sub

    Private Sub FrmPickupSetJob_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Me.Width = 300
        Me.Height = 395
        ' Centres the form on frmAppMain. For a main window 1000 wide at left 100 and this form
        ' 300 wide, Left becomes (1000 - 300) / 2 + 100 = 450.
        Me.Left = CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left)))
        Me.Top = CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top)))

        If BaseVariable.GFlg.Debug = 0 Then
            Command1.Visible = False
        Else
            Command1.Visible = True
        End If

        Call InitFXGrid()

    End Sub



    Private Sub PopAllDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopAllDelete.Click
        Call AllDelte()
    End Sub


    Private Sub PopDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopDeleteLine.Click
        Call DeleteLine()

    End Sub


    ''' <summary>
    ''' Prints the whole list on one page with a 3 mm line per point. The first 50 points go in a
    ''' column 20 mm from the left and points from 51 on go in a second column at 105 mm, each
    ''' column with its own caption line. An empty list prints nothing.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim y As Short
        Dim i As Short
        Dim g As Graphics = e.Graphics

        If gCursorSetNo = 0 Then Exit Sub

        g.PageUnit = GraphicsUnit.Millimeter

        Call TitlePrint(g, Me.Text, 1, 1, False)

        'ページング(一頁に収まらない場合、次頁へ印字）
        Call TestCondPrint(g, 20, 20)

        Dim y0 As Short
        Dim y1 As Short
        y0 = 44 '開始行
        y1 = 20 '開始桁
        y = SetPrintOut(g, Me.Text, 24, 0, y1, y0)

        ' Trace: y0 starts at 44, becomes 47 for the captions and 50 for point 1, and point 50
        ' lands at 197. At point 51, y0 is reset to 47 so the second column lines up with the
        ' first.
        For i = 1 To gCursorSetNo                 '# of Page
            y0 = y0 + 3
            If i = 1 Or i = 51 Then '画面01
                y = 0

                If i = 51 Then
                    y0 = 47
                    y1 = 54
                    y1 = 105
                End If

                y = SetPrintOut(g, NomalMsg(DefMsgOverdrawNo).StrMessage, 12, 0, y1, y0)
                ' The force, stroke and time captions are the unit strings, placed 19 mm apart
                ' from the column start.
                y = SetPrintOut(g, lVal.ForceItem(0).cUnit, 12, 0, y1 + 19, y0)
                y = SetPrintOut(g, lVal.DisplItem(0).cUnit, 12, 0, y1 + 38, y0)
                y = SetPrintOut(g, lVal.TimeItem(0).cUnit, 12, 0, y1 + 57, y0)

                y0 = y0 + 3
            End If
            'PickUp情報のDisplay
            y = SetPrintOut(g, CStr(i), 12, 1, y1, y0)
            'Force
            y = SetPrintOut(g, VB6.Format(gCursor(i).Force, lVal.ForceItem(0).cFormat), 12, 1, y1 + 19, y0)
            'Displ
            y = SetPrintOut(g, VB6.Format(gCursor(i).Displ, lVal.DisplItem(0).cFormat), 12, 1, y1 + 38, y0)
            'TIMES
            y = SetPrintOut(g, VB6.Format(gCursor(i).Times, lVal.TimeItem(0).cFormat), 12, 1, y1 + 57, y0)

        Next i

        GraphLineDraw(g)

        ' Only this one page is printed.
        e.HasMorePages = False

        g.Dispose()

    End Sub

    Private Sub CmdSaveCSV_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveCSV.Click
        ' SaveCursorList reports its own errors, so the returned status is not checked here.
        Call SaveCursorList(0, "")

    End Sub
End Class
