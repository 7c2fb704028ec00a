' Drives the graph-settings form. On load it fills the axis, line-style and width lists, and it
' previews the current line attributes in PictureBox1. It loads an overwrite-drawing list from a
' text file into MSFlexGrid1 and copies the grid colours back into lVal.GraphS.LineAttr. Many
' button, combo and check-box handlers only pass a job code to frmAppMain.JobFlgSet, or, when
' GFlg.FullVersion is nonzero, undo the user's change and show default message 3. Numeric text
' boxes share one pattern: entering a box hands it to clsTextC, key presses are filtered by
' clsTextC.TextKeyCheck, and Return moves focus to a fixed partner box.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmGraphSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 on success, otherwise the VB error number that stopped the load. A cancelled
    ''' picker or a rejected file name also returns 0. Every other failure shows ErrMsg(DefOverDrawLoadErr) followed
    ''' by the number.
    ''' </summary>
    Private Function LoadOverDrawList() As Short

        Dim FileNo As Short
        Dim DList, s, CdataStr As String
        Dim Num, FileType As String
        Dim text1 As String
        Dim Color1 As Integer
        Dim Row As Integer

        ' The result starts at 0, so the exits that jump straight to EndPrc (empty path or a name
        ' without "ods") return 0 and show no error message.
        LoadOverDrawList = 0

        With MSFlexGrid1
            ' Errors are trapped only when GFlg.Debug is 0; with any other value a runtime error
            ' in this method is not caught here.
            If GFlg.Debug = 0 Then
                On Error GoTo ErrPrc
            End If

            ' FileSelect leaves the chosen path in CdataStr; an empty result ends the method
            ' before the grid or progress window is touched.
            FileSelect(8, CdataStr, CmdLoadOverDraw.Text)
            If CdataStr = "" Then GoTo EndPrc

            ' Only the text after the last backslash is tested, case-insensitively, for "ods"
            ' anywhere in it: "C:\data\run.ODS" passes, "C:\ods\run.txt" fails because the folder
            ' part is cut off, and "odsnote.txt" passes.
            FileType = Mid(CdataStr, InStrRev(CdataStr, "\") + 1)
            If (InStr(1, FileType, "ods", CompareMethod.Text) = 0) Then
                ' LanguageNo 0 selects the English text, any other value the Japanese text; both
                ' use the same caption.
                If lVal.LanguageNo = 0 Then
                    MsgBox("The specified file is not the overwriting registration file (Ods file).", MsgBoxStyle.Critical, "LANLALIN-3001")
                Else
                    MsgBox("指定したファイルは重ね書き登録ファイル(Odsファイル)ではありません。", MsgBoxStyle.Critical, "LANLALIN-3001")
                End If
                GoTo EndPrc
            End If

            ' The progress window is shown as a child of frmAppMain, reset to 0 with a maximum of
            ' 10, and advanced once per data record below.
            frmProgressBar.MdiParent = frmAppMain
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = NomalMsg(DefMsgLoadList).StrMessage
            frmProgressBar.BringToFront()
            ProgressBarSet2("init", 0.0!)
            ProgressBarSet2("max", 10.0!)

            ' The grid is reset only after the file name has passed its check, so a cancelled or
            ' rejected pick leaves the current list as it was.
            InitFXGrid()

            FileNo = FreeFile()
            FileOpen(FileNo, CdataStr, OpenMode.Input)

            ' The file is read field by field with Input. The first three fields are an
            ' identifier, a comment that is read and then ignored, and the list mark checked
            ' below.
            Input(FileNo, Num)
            Input(FileNo, s)  'Comment
            ' The first record must contain "LANLALIN-" and the third must equal DefDrawListMark.
            ' Otherwise error 321 jumps to ErrPrc and becomes the return value.
            If (InStr(Num, "LANLALIN-", CompareMethod.Text) = 0) Then Err.Raise(321)

            Input(FileNo, DList)

            If DList <> DefDrawListMark Then Err.Raise(321)

            ' The next four fields fill header row 0, columns 0 to 3, in order.
            .Row = 0
            .Col = 0
            Input(FileNo, text1)
            .Text = text1

            .Col = 1
            Input(FileNo, text1)
            .Text = text1

            .Col = 2
            Input(FileNo, text1)
            .Text = text1

            .Col = 3
            Input(FileNo, text1)
            .Text = text1

            ' Each data record has four fields: three text cells for columns 0 to 2 and an OLE
            ' colour integer shown as the background of column 3. AddItem appends a row before it
            ' is filled, so grid row r holds record r.
            Row = 1
            Do
                .AddItem("")
                .Row = Row
                .Col = 0
                Input(FileNo, text1)
                .Text = text1

                .Col = 1
                Input(FileNo, text1)
                .Text = text1

                .Col = 2
                Input(FileNo, text1)
                .Text = text1

                .Col = 3
                ' The colour field is read into an Integer, so a non-numeric value raises an error
                ' that jumps to ErrPrc and becomes the return value.
                Input(FileNo, Color1)
                .CellBackColor = System.Drawing.ColorTranslator.FromOle(Color1)

                Row = Row + 1
                ProgressBarSet2("set", CSng(Row))
            Loop Until EOF(FileNo)
' ErrPrc is also reached by falling out of the loop, where Err.Number is 0. Row ends one past the
' last filled row: three records leave Row at 4 and gOverDrawNo at 3, the last grid row that
' SetLineAttr reads.
ErrPrc:
            FileClose(FileNo)
            gOverDrawNo = Row - 1
            LoadOverDrawList = Err.Number

            ProgressBarSet2("false", 0.0!)
            frmProgressBar.Hide()
' EndPrc clears the error after its number has been copied into the result. A nonzero result, such
' as 321 for a bad header, is appended to the error text, and the message's two attribute values
' are summed for the display.
EndPrc:
            Err.Clear()

            If LoadOverDrawList <> 0 Then
                SetMessage(ErrMsg(DefOverDrawLoadErr).StrMessage & LoadOverDrawList, ErrMsg(DefOverDrawLoadErr).CmdAttr1 + ErrMsg(DefOverDrawLoadErr).CmdAttr2, "")
            End If
        End With

    End Function

    ''' <summary>
    ''' In the full version a check is reverted to unchecked and message 3 is shown. Setting
    ''' CheckState to 0 raises this event again, but with state 0 the handler does nothing, so it
    ''' does not loop. With FullVersion 0 the check stays and nothing else happens here.
    ''' </summary>
    Private Sub ChkDispCursor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkDispCursor.CheckStateChanged


        If GFlg.FullVersion = 0 Then Exit Sub

        If ChkDispCursor.CheckState = 1 Then
            ChkDispCursor.CheckState = 0

            SetDefMessage(3, "")
        End If

    End Sub

    ''' <summary>
    ''' Same revert-and-message rule as the cursor check box, applied to the trigger-level check
    ''' box.
    ''' </summary>
    Private Sub ChkDispTriggerLevel_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkDispTriggerLevel.CheckStateChanged


        If GFlg.FullVersion = 0 Then Exit Sub

        If ChkDispTriggerLevel.CheckState = 1 Then
            ChkDispTriggerLevel.CheckState = 0

            SetDefMessage(3, "")
        End If

    End Sub

    ''' <summary>
    ''' The full-version revert runs first. After it, the enabled state of Frame2, the grid and the
    ''' set and load buttons follows the check box, so in the full version they end up disabled.
    ''' </summary>
    Private Sub ChkOverDraw_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkOverDraw.CheckStateChanged


        If GFlg.FullVersion <> 0 Then
            If ChkOverDraw.CheckState = 1 Then
                ChkOverDraw.CheckState = 0

                SetDefMessage(3, "")
            End If
        End If


        If ChkOverDraw.CheckState = 0 Then
            Frame2.Enabled = False
            MSFlexGrid1.Enabled = False
            CmdSetOverDraw.Enabled = False
            CmdLoadOverDraw.Enabled = False
        Else
            Frame2.Enabled = True
            MSFlexGrid1.Enabled = True
            CmdSetOverDraw.Enabled = True
            CmdLoadOverDraw.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' X-axis changes report job 100 and Y-axis changes job 101. Both also fire during Load, when
    ''' the saved indexes are assigned.
    ''' </summary>
    Private Sub CmbXAxisSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbXAxisSelect.SelectedIndexChanged

        frmAppMain.JobFlgSet(100)

    End Sub

    Private Sub CmbYAxisSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbYAxisSelect.SelectedIndexChanged

        frmAppMain.JobFlgSet(101)

    End Sub

    ''' <summary>
    ''' Copies LineAttr(0) into the style and width combos and the preview colours. Style below 0 is
    ''' stored back as 0, and Width below 1 as 1. Width 3 shows as index 2, so Style must stay at
    ''' most 4 and Width at most 10 to fit the lists built in Load.
    ''' </summary>
    Private Sub DispLineAttr()

        Dim Index As Integer

        ' DFlg is False while Load is running, so calls made during that time change nothing.
        If DFlg = False Then Exit Sub

        Index = 0

        If lVal.GraphS.LineAttr(Index).Style < 0 Then lVal.GraphS.LineAttr(Index).Style = 0
        CmbLineStyl.SelectedIndex = lVal.GraphS.LineAttr(Index).Style
        If lVal.GraphS.LineAttr(Index).Width < 1 Then lVal.GraphS.LineAttr(Index).Width = 1
        CmbLineWidth.SelectedIndex = lVal.GraphS.LineAttr(Index).Width - 1

        ' The colours are kept as OLE integers in form fields, which PrvDispLineAttr draws with
        ' and SetLineAttr writes back.
        lLineFColor = lVal.GraphS.LineAttr(Index).Color
        lBackColor = lVal.GraphS.LineAttr(Index).BackColor
        PrvDispLineAttr()

        DrawListCheck()

    End Sub

    ''' <summary>
    ''' Reverses DispLineAttr for entry 0: the style index is stored as Style and the width index
    ''' plus 1 as Width (index 2 gives 3).
    ''' </summary>
    Private Sub SetLineAttr()
        Dim Index As Integer
        Dim i As Short

        Index = 0
        lVal.GraphS.LineAttr(Index).Style = CmbLineStyl.SelectedIndex
        lVal.GraphS.LineAttr(Index).Width = CmbLineWidth.SelectedIndex + 1
        lVal.GraphS.LineAttr(Index).Color = lLineFColor
        lVal.GraphS.LineAttr(Index).BackColor = lBackColor

        ' The column-3 background of each grid row from FixedRows to gOverDrawNo is written to
        ' LineAttr at the same index. With one fixed row and gOverDrawNo 3, entries 1 to 3 are set
        ' and entry 0 keeps the main line. LineAttr needs at least gOverDrawNo + 1 entries.
        With MSFlexGrid1
            For i = .FixedRows To gOverDrawNo
                .Col = 3
                .Row = i
                lVal.GraphS.LineAttr(i).Color = System.Drawing.ColorTranslator.ToOle(.CellBackColor)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Redraws the line sample. A fresh bitmap sized to the picture box replaces the old image on
    ''' each call so the sample fits after a resize. The old image is disposed only after it has
    ''' been replaced, releasing its GDI resources.
    ''' </summary>
    Private Sub PrvDispLineAttr()

        Dim g As System.Drawing.Graphics
        ' The pen width is the combo index plus 1, the same mapping SetLineAttr stores, so the
        ' preview matches the saved Width.
        Dim PP As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.ColorTranslator.FromOle(lLineFColor), CmbLineWidth.SelectedIndex + 1)

        With PictureBox1
            Dim oldImage As System.Drawing.Image = .Image
            .Image = New System.Drawing.Bitmap(.Size.Width, .Size.Height)
            If oldImage IsNot Nothing Then oldImage.Dispose()
            g = System.Drawing.Graphics.FromImage(.Image)

        End With

        ' The case order must match the style items added in Load. Any other index leaves the
        ' pen's default solid style.
        Select Case CmbLineStyl.SelectedIndex
            Case 0
                PP.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            Case 1
                PP.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Case 2
                PP.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Case 3
                PP.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            Case 4
                PP.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        End Select

        ' The background colour is set on the control, not drawn. A new bitmap starts fully
        ' transparent, so the control's BackColor shows behind the line.
        PictureBox1.BackColor = System.Drawing.ColorTranslator.FromOle(lBackColor)
        ' Draws a horizontal line at y = 9 from x = 5 to x = 74, in fixed pixels whatever the box
        ' size.
        g.DrawLine(PP, 5, 9, 74, 9)
        g.Dispose()
        PP.Dispose()
    End Sub

    ''' <summary>
    ''' With FullVersion 0 the change reports job 102. Otherwise any choice other than index 0 is
    ''' forced back with message 3; the reassignment raises this event again with index 0, which
    ''' does nothing.
    ''' </summary>
    Private Sub CmbLineStyl_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbLineStyl.SelectedIndexChanged


        If GFlg.FullVersion = 0 Then
            frmAppMain.JobFlgSet(102)
            Exit Sub
        End If

        If CmbLineStyl.SelectedIndex > 0 Then
            CmbLineStyl.SelectedIndex = 0
            SetDefMessage(3, "")
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the style combo. Index 0 here is width 1.
    ''' </summary>
    Private Sub CmbLineWidth_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbLineWidth.SelectedIndexChanged


        If GFlg.FullVersion = 0 Then
            frmAppMain.JobFlgSet(102)
            Exit Sub
        End If

        If CmbLineWidth.SelectedIndex > 0 Then
            CmbLineWidth.SelectedIndex = 0
            SetDefMessage(3, "")
        End If

    End Sub


    ''' <summary>
    ''' The load, save and set buttons report jobs 110, 109 and 108; the work for each is done by
    ''' frmAppMain.
    ''' </summary>
    Private Sub CmdLoadOverDraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdLoadOverDraw.Click


        frmAppMain.JobFlgSet(110)

    End Sub

    Private Sub CmdSaveOverDraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSaveOverDraw.Click

        frmAppMain.JobFlgSet(109)

    End Sub

    Private Sub CmdSetOverDraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSetOverDraw.Click

        frmAppMain.JobFlgSet(108)

    End Sub

    ''' <summary>
    ''' Reports job 102, the same code the line style and width combos send.
    ''' </summary>
    Private Sub TxtDrawChar_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        frmAppMain.JobFlgSet(102)

    End Sub

    ''' <summary>
    ''' With FullVersion 0 the line-colour button reports job 103 and the background button job 104;
    ''' otherwise each shows only message 3.
    ''' </summary>
    Private Sub CmdLineColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdLineColor.Click

        If GFlg.FullVersion = 0 Then
            frmAppMain.JobFlgSet(103)
        Else
            SetDefMessage(3, "")
        End If

    End Sub

    Private Sub CmdBackColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdBackColor.Click

        If GFlg.FullVersion = 0 Then
            frmAppMain.JobFlgSet(104)
        Else
            SetDefMessage(3, "")
        End If

    End Sub


    ''' <summary>
    ''' Redraws the preview so that its bitmap is rebuilt at the box's new size.
    ''' </summary>
    Private Sub FrmGraphSetting_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        PrvDispLineAttr()

    End Sub

    ''' <summary>
    ''' Fixes the form's size and position, builds the language-dependent lists, restores the saved
    ''' axis choices and sets which scale boxes can be edited.
    ''' </summary>
    Private Sub FrmGraphSetting_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Short

        Width = 1004
        Height = 443

        Left = 0
        Top = 203

        ' DFlg stays False until the end so DispLineAttr ignores calls made while the controls are
        ' being filled.
        DFlg = False

        ' Both languages add the items in the same order, so a stored index means the same choice
        ' in either language.
        If lVal.LanguageNo = 0 Then

            CmbYAxisSelect.Items.Clear()
            CmbYAxisSelect.Items.Add("Force")
            CmbYAxisSelect.Items.Add("Displacement")
            CmbXAxisSelect.Items.Clear()
            CmbXAxisSelect.Items.Add("Displacement")
            CmbXAxisSelect.Items.Add("Time")


            ' The five style items are added in the same order as the DashStyle cases in
            ' PrvDispLineAttr: solid, dash, dot, dash-dot, dash-dot-dot.
            CmbLineStyl.Items.Clear()
            CmbLineStyl.Items.Add("Real line")
            CmbLineStyl.Items.Add("chain line")
            CmbLineStyl.Items.Add("the line")
            CmbLineStyl.Items.Add("dashed line")
            CmbLineStyl.Items.Add("dotted and dashed line 2.")
        Else
            CmbYAxisSelect.Items.Clear()
            CmbYAxisSelect.Items.Add("荷重")
            CmbYAxisSelect.Items.Add("変位")
            CmbXAxisSelect.Items.Clear()
            CmbXAxisSelect.Items.Add("変位")
            CmbXAxisSelect.Items.Add("時間")


            CmbLineStyl.Items.Clear()
            CmbLineStyl.Items.Add("実　　線")
            CmbLineStyl.Items.Add("鎖　　線")
            CmbLineStyl.Items.Add("点　　線")
            CmbLineStyl.Items.Add("一点鎖線")
            CmbLineStyl.Items.Add("二点鎖線")
        End If

        ' The width list holds "1" to "10", so the selected index is always the width minus 1.
        CmbLineWidth.Items.Clear()
        For i = 1 To 10
            CmbLineWidth.Items.Add(CStr(i))
        Next
        CmbLineWidth.SelectedIndex = 0

        ' Each axis list has two items, so the saved indexes must be 0 or 1. Each assignment
        ' raises SelectedIndexChanged, so jobs 101 and 100 are reported during Load; k and l take
        ' the X and Y indexes.
        CmbYAxisSelect.SelectedIndex = lVal.GraphS.YAIndex
        CmbXAxisSelect.SelectedIndex = lVal.GraphS.XAIndex
        k = lVal.GraphS.XAIndex : l = lVal.GraphS.YAIndex
        ' Assigning the style index raises its handler too, which reports job 102 when FullVersion
        ' is 0.
        CmbLineStyl.SelectedIndex = 0

        InitFXGrid()

        ' Hides the spec-number options and Frame4, then moves Frame3 to 3300 twips converted to
        ' pixels.
        Check2.Visible = False
        ChkDispSpecNo.Visible = False
        Frame4.Visible = False
        Frame3.Top = VB6.TwipsToPixelsY(3300)

        ChkReDrawGraph.Visible = True

        ' The first set of scale boxes can be edited only when GFlg.Debug is exactly 1; any other
        ' value makes them read-only.
        If GFlg.Debug = 1 Then
            TxtYAScaleMax1.ReadOnly = False
            TxtYAScaleMin1.ReadOnly = False
            TxtXAScaleMax1.ReadOnly = False
            TxtXAScaleMin1.ReadOnly = False

        Else
            TxtYAScaleMax1.ReadOnly = True
            TxtYAScaleMin1.ReadOnly = True
            TxtXAScaleMax1.ReadOnly = True
            TxtXAScaleMin1.ReadOnly = True
        End If

        DFlg = True

    End Sub

    ''' <summary>
    ''' Each numeric box passes itself to clsTextC.TextValSaveSelect when it gains focus, before any
    ''' key press reaches it.
    ''' </summary>
    Private Sub TxtYAScaleMin1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAScaleMin1.Enter
        clsTextC.TextValSaveSelect(TxtYAScaleMin1)
    End Sub

    ''' <summary>
    ''' The key code goes through clsTextC.TextKeyCheck and the result is written back to KeyChar. A
    ''' code of 0 after the check marks the key Handled so it is not inserted. Return (13) moves
    ''' focus to the matching maximum box.
    ''' </summary>
    Private Sub TxtYAScaleMin1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAScaleMin1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAScaleMin1, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAScaleMax1.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same filtering for the second Y minimum. Return moves to the second Y maximum.
    ''' </summary>
    Private Sub TxtYAScaleMin2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAScaleMin2.Enter
        clsTextC.TextValSaveSelect(TxtYAScaleMin2)
    End Sub

    Private Sub TxtYAScaleMin2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAScaleMin2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAScaleMin2, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAScaleMax2.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtYAScaleMax1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAScaleMax1.Enter
        clsTextC.TextValSaveSelect(TxtYAScaleMax1)
    End Sub

    ''' <summary>
    ''' Return from the maximum goes back to its minimum, so Return toggles between the pair.
    ''' </summary>
    Private Sub TxtYAScaleMax1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAScaleMax1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAScaleMax1, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAScaleMin1.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtYAScaleMax2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAScaleMax2.Enter
        clsTextC.TextValSaveSelect(TxtYAScaleMax2)
    End Sub

    ''' <summary>
    ''' Second Y pair: Return moves from the maximum back to the second minimum.
    ''' </summary>
    Private Sub TxtYAScaleMax2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAScaleMax2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAScaleMax2, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAScaleMin2.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtXAScaleMin1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAScaleMin1.Enter
        clsTextC.TextValSaveSelect(TxtXAScaleMin1)
    End Sub

    ''' <summary>
    ''' X-axis pairs follow the Y pattern, with Return moving from minimum to maximum and back.
    ''' </summary>
    Private Sub TxtXAScaleMin1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAScaleMin1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAScaleMin1, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAScaleMax1.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtXAScaleMin2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAScaleMin2.Enter
        clsTextC.TextValSaveSelect(TxtXAScaleMin2)
    End Sub

    Private Sub TxtXAScaleMin2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAScaleMin2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAScaleMin2, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAScaleMax2.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtXAScaleMax1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAScaleMax1.Enter
        clsTextC.TextValSaveSelect(TxtXAScaleMax1)
    End Sub

    Private Sub TxtXAScaleMax1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAScaleMax1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAScaleMax1, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAScaleMin1.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtXAScaleMax2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAScaleMax2.Enter
        clsTextC.TextValSaveSelect(TxtXAScaleMax2)
    End Sub

    ''' <summary>
    ''' Return from the second X maximum returns to the second X minimum.
    ''' </summary>
    Private Sub TxtXAScaleMax2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAScaleMax2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAScaleMax2, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAScaleMin2.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The four graduation boxes use the same focus-entry call as the scale boxes.
    ''' </summary>
    Private Sub TxtYAGradMain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAGradMain.Enter
        clsTextC.TextValSaveSelect(TxtYAGradMain)
    End Sub

    Private Sub TxtXAGradMain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAGradMain.Enter
        clsTextC.TextValSaveSelect(TxtXAGradMain)
    End Sub

    Private Sub TxtYAGradSub_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtYAGradSub.Enter
        clsTextC.TextValSaveSelect(TxtYAGradSub)
    End Sub

    Private Sub TxtXAGradSub_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtXAGradSub.Enter
        clsTextC.TextValSaveSelect(TxtXAGradSub)
    End Sub

    ''' <summary>
    ''' Return cycles through the graduation boxes: Y main, Y sub, X main, X sub, and back to Y
    ''' main.
    ''' </summary>
    Private Sub TxtYAGradMain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAGradMain.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAGradMain, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAGradSub.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtYAGradSub_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtYAGradSub.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtYAGradSub, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAGradMain.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtXAGradMain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAGradMain.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAGradMain, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtXAGradSub.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' This closes the Return cycle back to TxtYAGradMain.
    ''' </summary>
    Private Sub TxtXAGradSub_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtXAGradSub.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtXAGradSub, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtYAGradMain.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtStandardForce1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce1.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce1)
    End Sub

    ''' <summary>
    ''' For each standard force box n, Return moves focus to the standard displacement box n.
    ''' </summary>
    Private Sub TxtStandardForce1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtStandardForce1, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtStandardDispl1.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtStandardForce2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce2.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce2)
    End Sub

    Private Sub TxtStandardForce2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce2.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtStandardForce2, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtStandardDispl2.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtStandardForce3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce3.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce3)
    End Sub

    Private Sub TxtStandardForce3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce3.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtStandardForce3, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtStandardDispl3.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtStandardForce4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce4.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce4)
    End Sub

    Private Sub TxtStandardForce4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce4.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtStandardForce4, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtStandardDispl4.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub TxtStandardForce5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce5.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce5)
    End Sub

    Private Sub TxtStandardForce5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce5.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Call clsTextC.TextKeyCheck(TxtStandardForce5, 0, KeyAscii, 0)

        If KeyAscii = Keys.Return Then

            TxtStandardDispl5.Focus()

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Only the focus-entry call is handled here for the sixth force box; its key presses get no
    ''' filtering in this file.
    ''' </summary>
    Private Sub TxtStandardForce6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardForce6.Enter
        clsTextC.TextValSaveSelect(TxtStandardForce6)
    End Sub

End Class
