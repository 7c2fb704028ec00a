' The test-tab graph after a real run on the instrument stand-in, the Graph menu jobs (print,
' copy), the graph-settings tab, the overlay jobs and the Full-spec refusals.

Public Class GraphTests
    Private Shared ReadOnly PdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ' Starts the program from the built-in defaults, runs one test with the stand-in (answering Yes
    ' to sending the standard set) and then plays the steps.
    Private Shared Sub RunAfterTest(ParamArray steps() As Func(Of Boolean))
        RunFromDefaults(RunTest().Concat(steps).ToArray())
    End Sub

    Private Shared Function Xdo(ByVal args As String) As Process
        Return Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
    End Function

    ' Runs a user action after the current step returns, so a message box it opens is answered.
    Private Shared Sub Later(ByVal a As Action)
        Forms.frmAppMain.BeginInvoke(a)
    End Sub

    ' The right-arrow key, read through GetAsyncKeyState by the test tab's KeyScanJob,
    ' moves the graph cursor and its sample number.
    <Fact>
    Public Sub RightArrowKeyMovesTheGraphCursor()
        Dim p As Process = Nothing
        Dim before, after As Integer, shownNo As String = ""
        RunAfterTest(Job(Sub()
                             before = gGraphDataNO
                             p = Xdo("keydown Right sleep 0.5 keyup Right")
                         End Sub),
                     Function() p.HasExited,
                     Job(Sub()
                             after = gGraphDataNO
                             shownNo = Forms.frmTestMain.TxtDataNowCount.Text
                         End Sub))
        Assert.True(after > before, before & " -> " & after)
        Assert.Equal(CStr(after + 1), shownNo)
    End Sub

    ' A left drag on the cursor window steps the cursor one sample per mouse move.
    <Fact>
    Public Sub DraggingOnTheCursorWindowMovesTheCursor()
        Dim p As Process = Nothing
        Dim before, after As Integer
        RunAfterTest(Job(Sub()
                             before = gGraphDataNO
                             Dim pt = Forms.frmTestMain.picCursorWindow.PointToScreen(New Drawing.Point(200, 100))
                             p = Xdo(String.Format("mousemove {0} {1} mousedown 1 mousemove {2} {1} sleep 0.2 mousemove {3} {1} sleep 0.2 mousemove {4} {1} mouseup 1", pt.X, pt.Y, pt.X + 10, pt.X + 20, pt.X + 30))
                         End Sub),
                     Function() p.HasExited,
                     Job(Sub() after = gGraphDataNO))
        Assert.True(after > before, before & " -> " & after)
    End Sub

    ' Print graph from the graph popup prints through CUPS: a PDF is written in ~/PDF (cups-pdf may
    ' reuse a name, so a file written since the click counts, not the number of files).
    <Fact>
    Public Sub PrintGraphFromThePopupLeavesAPdf()
        Dim t0 As Date = Now
        Dim written = Function() Directory.Exists(PdfDir) AndAlso Array.Exists(Directory.GetFiles(PdfDir), Function(f) File.GetLastWriteTime(f) >= t0)
        RunAfterTest(Job(Sub()
                             t0 = Now
                             Forms.frmTestMain.PopPrintOut.PerformClick()
                         End Sub),
                     Function() written() OrElse (Now - t0).TotalSeconds > 40)
        Assert.True(written(), "no new PDF in " & PdfDir)
    End Sub

    ' Copy graph puts the graph bitmap on the clipboard and says so (message 10). Mono's X11
    ' clipboard reports an image but does not hand it back, so only its presence is checked.
    <Fact>
    Public Sub CopyGraphPutsTheImageOnTheClipboard()
        Dim hasImage As Boolean
        RunAfterTest(Job(Sub()
                             Clipboard.Clear()
                             Forms.frmAppMain.MnuGraphCopy_Click(Nothing, Nothing)
                         End Sub),
                     Job(Sub() hasImage = Clipboard.ContainsImage()))
        Assert.True(hasImage)
        Assert.Contains(BaseObjectString.NomalMsg(10).StrMessage, Driver.Shown)
    End Sub

    ' Graph settings tab: an edited scale is kept for its axis when the axis choice changes (the
    ' k/l index rule of DispX/YAxisScale); leaving the tab stores the choice and scales in
    ' lVal.GraphS, and the redrawn test graph uses them. Line widths above 1 are Full-spec only.
    <Fact>
    Public Sub GraphSettingsTabStoresAxisChoiceAndScales()
        Dim onTab As Boolean, widthBox As Integer, widthMsg As String = ""
        RunAfterTest(Job(Sub() Forms.frmDispChange.TabStrip1.Tabs(3).Selected = True),
                     Job(Sub()
                             onTab = lTabSelect = 3
                             With Forms.frmGraphSetting
                                 .TxtXAScaleMax2.Text = "77"
                                 .CmbXAxisSelect.SelectedIndex = 1
                             End With
                         End Sub),
                     Job(Sub()
                             With Forms.frmGraphSetting
                                 .TxtYAScaleMax2.Text = "250"
                                 .OptAutoScaleForceFlg2.Checked = True
                             End With
                             Later(Sub() Forms.frmGraphSetting.CmbLineWidth.SelectedIndex = 3)
                         End Sub),
                     Job(Sub()
                             widthBox = Forms.frmGraphSetting.CmbLineWidth.SelectedIndex
                             widthMsg = Driver.Shown.Last()
                             Forms.frmDispChange.TabStrip1.Tabs(1).Selected = True
                         End Sub),
                     Job(Sub() Assert.Equal(1, lTabSelect)))
        Assert.True(onTab)
        Assert.Equal(77.0F, lVal.GraphS.XAGraph(0).ScaleMax(1))
        Assert.Equal(1S, lVal.GraphS.XAIndex)
        Assert.Equal(250.0F, lVal.GraphS.YAGraph(0).ScaleMax(1))
        Assert.Equal(1S, lVal.GraphS.YAGraph(0).SelectFlg)
        Assert.Equal(0, widthBox)
        Assert.Equal(1S, lVal.GraphS.LineAttr(0).Width)
        Assert.Equal(BaseObjectString.NomalMsg(3).StrMessage, widthMsg)
    End Sub

    ' Overlay jobs 300/58/59 on an empty overlay grid: the colour dialog is cancelled and nothing
    ' breaks; the grid keeps only its header row.
    <Fact>
    Public Sub OverlayJobsWithNoOverlaysLeaveTheEmptyGrid()
        Dim rows As Integer
        RunFromDefaults(Job(Sub() Forms.frmAppMain.MnuChangeColor_Click(Nothing, Nothing)),
            Job(Sub() Forms.frmAppMain.MnuDeleteLine_Click(Nothing, Nothing)),
            Job(Sub() Forms.frmAppMain.MnuAllDelte_Click(Nothing, Nothing)),
            Job(Sub() rows = Forms.frmGraphSetting.MSFlexGrid1.Rows))
        Assert.Contains("dialog: Color", Driver.Shown)
        Assert.Equal(0S, gOverDrawNo)
        Assert.Equal(1, rows)
    End Sub

    ' The Full-spec check answers message 3 for the print dialog, pick-up list, enlarged graph,
    ' add-cursor-point, speed change and the totals tab, and opens none of them.
    <Fact>
    Public Sub FullSpecJobsAreRefusedWithMessage3()
        Dim n0 As Integer
        RunFromDefaults(Job(Sub()
                    n0 = Driver.Shown.Count
                    Forms.frmAppMain.MnuSelectPrinter_Click(Nothing, Nothing)
                End Sub),
            Job(Sub() Forms.frmAppMain.MnuCursorDisp_Click(Nothing, Nothing)),
            Job(Sub() Forms.frmAppMain.MnuDisplayGraph_Click(Nothing, Nothing)),
            Job(Sub() Forms.frmAppMain.MnuSetCursorData_Click(Nothing, Nothing)),
            Job(Sub() Raise(Forms.frmAmpCondition.TxtDispTestSpeed, "OnDoubleClick", EventArgs.Empty)),
            Job(Sub() Later(Sub() Forms.frmDispChange.TabStrip1.Tabs(4).Selected = True)),
            Job(Sub()
                           Assert.Equal(1, lTabSelect)
                           Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is frmPrintSetting OrElse TypeOf f Is frmPickupSetJob OrElse TypeOf f Is frmDisplayGraph OrElse TypeOf f Is frmSpeedSetting))
                       End Sub))
        Assert.Equal(6, Driver.Shown.Skip(n0).Count(Function(s) s = BaseObjectString.NomalMsg(3).StrMessage))
    End Sub

    ' Print test (debug menu) opens frmPrintDebug, whose preview draws a page for a recorded test
    ' and asks for the next; Version shows FrmAbout as a dialog.
    <Fact>
    Public Sub PrintTestAndVersionOpenTheirWindows()
        Dim printDebug, about As Boolean
        RunFromDefaults(Job(Sub() Forms.frmAppMain.MnuPrintTest_Click(Nothing, Nothing)),
            Job(Sub()
                    printDebug = Forms.frmPrintDebug.Visible
                    lVal.TestCount = 1
                    Dim tm As New System.Windows.Forms.Timer With {.Interval = 200}
                    AddHandler tm.Tick, Sub() If Driver.AnswerMessageBox() Then tm.Stop()
                    tm.Start()
                    Forms.frmPrintDebug.Command1(1).PerformClick()
                    Forms.frmPrintDebug.Close()
                    OnOpen(Of FrmAbout)(Sub(f) about = True)
                    Forms.frmAppMain.MnuVersion_Click(Nothing, Nothing)
                End Sub))
        Assert.True(printDebug)
        Assert.Contains("OK To Next Page", Driver.Shown)
        Assert.True(about)
    End Sub

    ' The amp panel paints its Power Packs lines; the printer dialog lists the CUPS printers,
    ' and the one picked there becomes the printer that prints use.
    <Fact>
    Public Sub AmpPanelShapesAndPrinterListShow()
        Dim px As Drawing.Color, printers As New List(Of String), chosen As String = ""
        Dim pick = Sub(name As String)
                       OnOpen(Of frmPrinterSelect)(Sub(f)
                                                       printers = Lines(f.List1)
                                                       f.List1.SelectedIndex = printers.IndexOf(name)
                                                       f.CmdOKButton.PerformClick()
                                                   End Sub, Function(f) f.List1.Items.Count > 1)
                       Using sel As New frmPrinterSelect
                           sel.ShowDialog()
                       End Using
                   End Sub
        Process.Start("lpadmin", "-p PDF2 -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E").WaitForExit()
        Try
            RunFromDefaults(Job(Sub()
                        Dim sc = Forms.frmAmpCondition.ShapeContainer1
                        Using b As New Drawing.Bitmap(sc.Width, sc.Height)
                            sc.DrawToBitmap(b, New Drawing.Rectangle(0, 0, sc.Width, sc.Height))
                            px = b.GetPixel(392, 90)
                        End Using
                        pick("PDF2")
                        chosen = New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer().DeviceName
                        pick("PDF")
                    End Sub))
        Finally
            Process.Start("lpadmin", "-x PDF2").WaitForExit()
        End Try
        Assert.Equal(Drawing.Color.Gray.ToArgb(), px.ToArgb())
        Assert.Contains("PDF", printers)
        Assert.Equal("PDF2", chosen)
    End Sub
End Class
