' Runs the graph-settings tab while it is selected. GraphSettingTabJob loads every control from
' lVal through DispAll, then polls lJobFlg and dispatches to axis-scale redisplay, colour picking,
' line-attribute display or overlay-list jobs, and writes the controls back into lVal through
' SetAll once the tab changes. Each Disp routine copies stored settings into controls and its Set
' partner copies them back, so the two sides must stay matched field for field. The overlay file
' list lives in MSFlexGrid1, where gOverDrawNo counts the data rows, and every list routine keeps
' that count and the grid's rows in step.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmGraphSetting
    Inherits System.Windows.Forms.Form

    Public WithEvents CmbLineStyl As System.Windows.Forms.ComboBox
    Public WithEvents LblLineType As System.Windows.Forms.Label

    ''' <summary>
    ''' Polls until the main menu returns a result or lTabSelect stops being 3. It returns that menu
    ''' result, or DialogResult.None if the loop ended only because the tab changed.
    ''' </summary>
    Public Function GraphSettingTabJob() As Short

        Dim result As Short = DialogResult.None

        BringToFront()

        If (GFlg.CommPortInit >= 1) Then
        End If

        Call DispAll()

        ' Sleep plus DoEvents lets event handlers run between passes. Those handlers request work
        ' by setting lJobFlg, which this loop reads on each pass.
        Do

            Sleep(1)
            System.Windows.Forms.Application.DoEvents()

            result = frmAppMain.MainMenuJob

            If (result <> DialogResult.None) Then Exit Do

            ' Finished jobs reset the flag to 0 so they run once. Jobs 103 and 104, and 105 to
            ' 107, instead set 102, so the next pass refreshes the line attributes through
            ' PrvDispLineAttr.
            Select Case lJobFlg

                Case 100
                    Call DispXAxisScale()
                    Call frmAppMain.JobFlgSet(0)

                Case 101
                    Call DispYAxisScale()
                    Call frmAppMain.JobFlgSet(0)

                Case 103
                    Call ColorSet(lLineFColor)
                    Call frmAppMain.JobFlgSet(102)

                Case 104
                    Call ColorSet(lBackColor)
                    Call frmAppMain.JobFlgSet(102)

                Case 102
                    Call PrvDispLineAttr()
                    Call frmAppMain.JobFlgSet(0)

                Case 105
                    Call frmAppMain.JobFlgSet(102)

                Case 106
                    Call frmAppMain.JobFlgSet(102)

                Case 107
                    Call frmAppMain.JobFlgSet(102)

                Case 108
                    Call SetOverDrawJob()
                    Call DrawListCheck()
                    Call frmAppMain.JobFlgSet(0)

                Case 109
                    Call SaveOverDrawList()
                    Call frmAppMain.JobFlgSet(0)

                Case 110
                    Call LoadOverDrawList()
                    Call DrawListCheck()
                    Call frmAppMain.JobFlgSet(0)

            End Select

        Loop While (lTabSelect = 3)

        ' Settings are committed only when the tab changed. If the loop ended on a menu result
        ' while the tab is still 3, SetAll is not called here.
        If (lTabSelect <> 3) Then
            Call SetAll()
        End If

        GraphSettingTabJob = result

    End Function

    Public Sub DispAll()
        Call DispAxisScale()
        Call DispLineAttr()
        Call DispSettingDisp()
        ChkReDrawGraph.CheckState = lVal.GraphS.ReDrawGraphFlg
    End Sub

    Public Sub SetAll()
        Call SetAxisScale()
        Call SetLineAttr()
        Call SetSettingDisp()
        lVal.GraphS.ReDrawGraphFlg = ChkReDrawGraph.CheckState
    End Sub

    ''' <summary>
    ''' lCol is ByRef and holds a Win32 colour integer, hence the FromWin32 and ToWin32 conversions.
    ''' It is overwritten only on OK, so cancelling leaves the stored colour unchanged.
    ''' </summary>
    Private Sub ColorSet(ByRef lCol As Integer)

        Dim CD As New ColorDialog

        CD.AllowFullOpen = True

        CD.Color = ColorTranslator.FromWin32(lCol)

        Dim result As DialogResult = CD.ShowDialog()

        If (result = DialogResult.OK) Then
            lCol = ColorTranslator.ToWin32(CD.Color)
        End If

    End Sub

    ''' <summary>
    ''' The handler is called directly so its work is redone even when assigning an unchanged
    ''' CheckState raises no change event.
    ''' </summary>
    Private Sub DispSettingDisp()
        ChkOverDraw.CheckState = lVal.GraphS.OverDrawFlg
        Call ChkOverDraw_CheckStateChanged(ChkOverDraw, New System.EventArgs())
        ChkDispTriggerLevel.CheckState = lVal.SetDisp.Trigger
        ChkDispCompalate.CheckState = lVal.SetDisp.Comparate
        ChkDispCursor.CheckState = lVal.SetDisp.Cursor
        ChkDispSpecNo.CheckState = lVal.SetDisp.SpecNo
    End Sub

    Private Sub SetSettingDisp()
        lVal.GraphS.OverDrawFlg = ChkOverDraw.CheckState
        lVal.SetDisp.Trigger = ChkDispTriggerLevel.CheckState
        lVal.SetDisp.Comparate = ChkDispCompalate.CheckState
        lVal.SetDisp.Cursor = ChkDispCursor.CheckState
        lVal.SetDisp.SpecNo = ChkDispSpecNo.CheckState
    End Sub

    Private Sub SetAxisScale()
        Call SetXAxisScale(CmbXAxisSelect.SelectedIndex)
        Call SetYAxisScale(CmbYAxisSelect.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Stores the text boxes into XAGraph(lIndex) and records lIndex as the current X index. Val
    ''' reads only a leading number, so "12abc" gives 12 and non-numeric text gives 0.
    ''' </summary>
    Private Sub SetXAxisScale(ByVal lIndex As Short)

        Dim i As Integer = lIndex

        lVal.GraphS.XAIndex = lIndex

        lVal.GraphS.XAGraph(i).ScaleMin(0) = Val(TxtXAScaleMin1.Text)
        lVal.GraphS.XAGraph(i).ScaleMin(1) = Val(TxtXAScaleMin2.Text)

        lVal.GraphS.XAGraph(i).ScaleMax(0) = Val(TxtXAScaleMax1.Text)
        lVal.GraphS.XAGraph(i).ScaleMax(1) = Val(TxtXAScaleMax2.Text)

        ' The first option button maps to SelectFlg 0 and any other state to 1; DispXAxisScale
        ' applies the reverse mapping.
        If (OptAutoScaleDisplFlg1.Checked = True) Then
            lVal.GraphS.XAGraph(i).SelectFlg = 0
        Else
            lVal.GraphS.XAGraph(i).SelectFlg = 1
        End If

        lVal.GraphS.XAGraph(i).GradMain = Val(TxtXAGradMain.Text)
        lVal.GraphS.XAGraph(i).GradSub = Val(TxtXAGradSub.Text)

        ' Index 1 never keeps the reverse mark: the flag is forced to 0, matching DispXAxisScale
        ' disabling that checkbox for index 1.
        If (lIndex = 1) Then
            lVal.GraphS.XMarkRevFlg = 0
        Else
            lVal.GraphS.XMarkRevFlg = ChkXAMarkRev.CheckState
        End If

    End Sub

    ''' <summary>
    ''' Unlike the X side, the reverse-mark flag is copied from its checkbox for every index.
    ''' </summary>
    Private Sub SetYAxisScale(ByVal lIndex As Short)

        Dim i As Integer = lIndex

        lVal.GraphS.YAIndex = lIndex

        lVal.GraphS.YAGraph(i).ScaleMin(0) = Val(TxtYAScaleMin1.Text)
        lVal.GraphS.YAGraph(i).ScaleMin(1) = Val(TxtYAScaleMin2.Text)

        lVal.GraphS.YAGraph(i).ScaleMax(0) = Val(TxtYAScaleMax1.Text)
        lVal.GraphS.YAGraph(i).ScaleMax(1) = Val(TxtYAScaleMax2.Text)

        If (OptAutoScaleForceFlg1.Checked = True) Then
            lVal.GraphS.YAGraph(i).SelectFlg = 0
        Else
            lVal.GraphS.YAGraph(i).SelectFlg = 1
        End If

        lVal.GraphS.YAGraph(i).GradMain = Val(TxtYAGradMain.Text)
        lVal.GraphS.YAGraph(i).GradSub = Val(TxtYAGradSub.Text)

        lVal.GraphS.YMarkRevFlg = ChkYAMarkRev.CheckState

    End Sub

    ''' <summary>
    ''' Units are assigned before display because the unit labels read DispUnit. Y index 0 takes the
    ''' ForceItem unit, Y index 1 and X index 0 the DisplItem unit, and X index 1 the TimeItem unit.
    ''' </summary>
    Private Sub DispAxisScale()
        lVal.GraphS.YAGraph(0).DispUnit = lVal.ForceItem(0).cUnit
        lVal.GraphS.YAGraph(1).DispUnit = lVal.DisplItem(0).cUnit
        lVal.GraphS.XAGraph(0).DispUnit = lVal.DisplItem(0).cUnit
        lVal.GraphS.XAGraph(1).DispUnit = lVal.TimeItem(0).cUnit
        Call DispXAxisScale()
        Call DispYAxisScale()
    End Sub

    Private Sub DispXAxisScale()

        ' When the combo index differs from k, the boxes still show XAGraph(k), so they are saved
        ' under k before k moves on. Without this, edits made before switching would be lost.
        ' Example: with k = 0, the user edits, then selects 1; the edits go to XAGraph(0), then
        ' XAGraph(1) is shown.
        If (DFlg = True) Then

            If (k <> CmbXAxisSelect.SelectedIndex) Then
                Call SetXAxisScale(k)
                k = CmbXAxisSelect.SelectedIndex
            End If

            Dim lIndex As Integer = k

            Dim sFormat As String

            ' Index 0 formats with the DisplItem format and any other index with the TimeItem
            ' format, matching the units set in DispAxisScale.
            If (k = 0) Then
                sFormat = lVal.DisplItem(0).cFormat
            Else
                sFormat = lVal.TimeItem(0).cFormat
            End If

            TxtXAScaleMin1.Text = VB6.Format(lVal.GraphS.XAGraph(lIndex).ScaleMin(0), sFormat)
            TxtXAScaleMin2.Text = VB6.Format(lVal.GraphS.XAGraph(lIndex).ScaleMin(1), sFormat)
            TxtXAScaleMax1.Text = VB6.Format(lVal.GraphS.XAGraph(lIndex).ScaleMax(0), sFormat)
            TxtXAScaleMax2.Text = VB6.Format(lVal.GraphS.XAGraph(lIndex).ScaleMax(1), sFormat)

            If (lVal.GraphS.XAGraph(lIndex).SelectFlg = 0) Then
                OptAutoScaleDisplFlg1.Checked = True
            Else
                OptAutoScaleDisplFlg2.Checked = True
            End If

            TxtXAGradMain.Text = lVal.GraphS.XAGraph(lIndex).GradMain
            TxtXAGradSub.Text = lVal.GraphS.XAGraph(lIndex).GradSub

            LblDisplUnit1.Text = lVal.GraphS.XAGraph(lIndex).DispUnit
            LblDisplUnit2.Text = lVal.GraphS.XAGraph(lIndex).DispUnit
            LblDisplUnit3.Text = lVal.GraphS.XAGraph(lIndex).DispUnit

            ' Disabling the checkbox for index 1 pairs with SetXAxisScale forcing XMarkRevFlg to 0
            ' there.
            If (k = 1) Then
                ChkXAMarkRev.Enabled = False
            Else
                ChkXAMarkRev.Enabled = True
                ChkXAMarkRev.CheckState = lVal.GraphS.XMarkRevFlg
            End If
        End If
    End Sub

    Private Sub DispYAxisScale()

        ' Same save-then-show pattern as the X axis, with l tracking the displayed Y index. Index
        ' 0 uses the ForceItem format.
        If (DFlg = True) Then

            If (l <> CmbYAxisSelect.SelectedIndex) Then
                Call SetYAxisScale(l)
                l = CmbYAxisSelect.SelectedIndex
            End If

            Dim lIndex As Integer = l

            Dim sFormat As String

            If (l = 0) Then
                sFormat = lVal.ForceItem(0).cFormat
            Else
                sFormat = lVal.DisplItem(0).cFormat
            End If

            TxtYAScaleMin1.Text = VB6.Format(lVal.GraphS.YAGraph(lIndex).ScaleMin(0), sFormat)
            TxtYAScaleMin2.Text = VB6.Format(lVal.GraphS.YAGraph(lIndex).ScaleMin(1), sFormat)
            TxtYAScaleMax1.Text = VB6.Format(lVal.GraphS.YAGraph(lIndex).ScaleMax(0), sFormat)
            TxtYAScaleMax2.Text = VB6.Format(lVal.GraphS.YAGraph(lIndex).ScaleMax(1), sFormat)

            If (lVal.GraphS.YAGraph(lIndex).SelectFlg = 0) Then
                OptAutoScaleForceFlg1.Checked = True
            Else
                OptAutoScaleForceFlg2.Checked = True
            End If

            TxtYAGradMain.Text = lVal.GraphS.YAGraph(lIndex).GradMain
            TxtYAGradSub.Text = lVal.GraphS.YAGraph(lIndex).GradSub

            LblForceUnit1.Text = lVal.GraphS.YAGraph(lIndex).DispUnit
            LblForceUnit2.Text = lVal.GraphS.YAGraph(lIndex).DispUnit
            LblForceUnit3.Text = lVal.GraphS.YAGraph(lIndex).DispUnit

            ChkYAMarkRev.CheckState = lVal.GraphS.YMarkRevFlg
        End If
    End Sub

    ''' <summary>
    ''' Builds a four-column header, then cuts Rows back to 1, leaving only the fixed header row and
    ''' no entries.
    ''' </summary>
    Private Sub InitFXGrid()

        With MSFlexGrid1
            .Clear()
            ' Rows is 2 while FixedRows is set because the grid needs a non-fixed row at that
            ' point.
            .Cols = 4 : .Rows = 2
            .FixedCols = 1 : .FixedRows = 1
            .set_TextMatrix(0, 0, NomalMsg(DefMsgOverdrawNo).StrMessage)
            .set_TextMatrix(0, 1, NomalMsg(DefMsgFilePath).StrMessage)
            .set_TextMatrix(0, 2, NomalMsg(DefMsgFileName).StrMessage)
            .set_TextMatrix(0, 3, NomalMsg(DefMsgDrawColor).StrMessage)
            .set_ColWidth(0, 700)
            .set_ColWidth(1, 3000)
            .set_ColWidth(2, 3000)
            .set_ColWidth(3, 1000)
            .Rows = 1
        End With

    End Sub

    ''' <summary>
    ''' Removes the selected data row; the header is protected by the Row &gt;= FixedRows test. When
    ''' only one data row remains, the grid is rebuilt with InitFXGrid rather than removing its only
    ''' non-fixed row. The count is clamped at 0, then the list is redisplayed and rechecked.
    ''' </summary>
    Public Sub DeleteLine()

        With MSFlexGrid1

            If (.Row >= .FixedRows) Then

                If (.Rows > .FixedRows + 1) Then
                    .RemoveItem(.Row)
                    gOverDrawNo = gOverDrawNo - 1
                Else
                    Call InitFXGrid()
                    gOverDrawNo = gOverDrawNo - 1
                End If

                If (gOverDrawNo < 0) Then gOverDrawNo = 0

            End If

        End With

        Call ReDispOverDrawList()
        Call DrawListCheck()

    End Sub

    ''' <summary>
    ''' Grid and count are reset together so they stay in step.
    ''' </summary>
    Public Sub AllDelte()

        Call InitFXGrid()
        gOverDrawNo = 0

        Call DrawListCheck()

    End Sub

    Private Sub SetOverDrawJob()

        Dim sTemp As String = ""
        ' FileSelect returns the chosen paths joined by commas; an empty result means nothing was
        ' chosen.
        Call FileSelect(6, sTemp, Frame2.Text)

        If (sTemp = "") Then Exit Sub

        Dim sCsvFile() As String = Split(sTemp, ",")
        Dim j As Short
        Dim k As Short = UBound(sCsvFile)

        ' An empty list restarts the colour index at 10. Each new row takes QBColor(m), and m
        ' cycles 10 to 14, then 1 to 14, never 0. For example, the first three files get colours
        ' 10, 11 and 12.
        If (gOverDrawNo = 0) Then m = 10

        ' Only elements 0 to UBound-1 are added, so text after the last comma is skipped; for
        ' example, "a.csv,b.csv," adds two files.
        For j = 0 To (k - 1)

            sTemp = DefPathSet(sCsvFile(j), sCsvFile(j))

            With MSFlexGrid1
                gOverDrawNo = gOverDrawNo + 1
                ' The list holds at most 10 entries. On overflow, an error message is posted, the
                ' count is rolled back, and setting j to k ends the loop after this pass.
                If (gOverDrawNo <= 10) Then
                    .AddItem(gOverDrawNo & vbTab & sTemp & vbTab & sCsvFile(j))
                    ' Data rows start below the single header row, so row n holds entry n and the
                    ' new row is gOverDrawNo.
                    .Row = gOverDrawNo : .Col = 3
                    .CellBackColor = ColorTranslator.FromOle(QBColor(m))
                    m = m + 1 : If (m > 14) Then m = 1
                Else  ' overFlow
                    Call SetDefErrMessage(DefOverDrawMaxErr, "")
                    gOverDrawNo = gOverDrawNo - 1
                    j = k
                End If
            End With
        Next j
    End Sub

    ''' <summary>
    ''' Writes the program name and version, a marker line, the grid header, then one line per
    ''' entry, with the cell colour as an OLE integer. It returns Err.Number captured after the
    ''' write, which is 0 when the file is written without error.
    ''' </summary>
    Private Function SaveOverDrawList() As Short

        Dim sFilename As String = ""
        Dim iFile As Short
        Dim nFileNo As Integer

        Dim ErrNumber As Short = 0

        With MSFlexGrid1

            ' The error trap is set only when GFlg.Debug is 0; otherwise errors are not routed to
            ' the cleanup label.
            If (GFlg.Debug = 0) Then On Error GoTo SaveOverDrawList_Err

            Call FileSelect(9, sFilename, CmdSaveOverDraw.Text)

            If (sFilename = "") Then GoTo SaveOverDrawList_Exit

            ' The extension is stripped and "_" appended before MakeFilename completes the name.
            sFilename = DefFileToExt(sFilename, "") & "_"
            Call MakeFilename(sFilename, 2, 0, "Ods")

            With frmProgressBar

                .MdiParent = frmAppMain
                .Show()
                .Label1.Text = NomalMsg(DefMsgSaveList).StrMessage
                .BringToFront()

                Call ProgressBarSet2("init", 0)
                Call ProgressBarSet2("max", CSng(gOverDrawNo))
            End With

            iFile = FreeFile()
            FileOpen(iFile, sFilename, OpenMode.Output)

            WriteLine(iFile, ValProguramName, ValProguramVersion)

            WriteLine(iFile, DefDrawListMark)

            .Row = 0 : .Col = 0 : Write(iFile, .Text)
            .Col = 1 : Write(iFile, .Text)
            .Col = 2 : Write(iFile, .Text)
            .Col = 3 : WriteLine(iFile, .Text)

            For nFileNo = 1 To gOverDrawNo

                .Row = nFileNo : .Col = 0 : Write(iFile, .Text)
                .Col = 1 : Write(iFile, .Text)
                .Col = 2 : Write(iFile, .Text)
                .Col = 3 : WriteLine(iFile, ColorTranslator.ToOle(.CellBackColor))

                Call ProgressBarSet2("set", CSng(nFileNo))
            Next

' Normal completion also falls through this label, so the file is closed and the progress bar
' hidden on success as well as on error.
SaveOverDrawList_Err:

            FileClose(iFile)
            ErrNumber = CShort(Err.Number)
            Call ProgressBarSet2("false", 0)
            frmProgressBar.Hide()

' A cancelled selection jumps here past the close; ErrNumber stays 0, so no message is shown.
SaveOverDrawList_Exit:

            Err.Clear()

            ' The error number is appended to the save-error message text.
            If (ErrNumber <> 0) Then 'append Disk Full etc
                With ErrMsg(DefOverDrawSaveErr)
                    Call SetMessage(.StrMessage & ErrNumber, CShort(.CmdAttr1 + .CmdAttr2), "")
                End With
            End If

        End With

        SaveOverDrawList = ErrNumber
    End Function

End Class
