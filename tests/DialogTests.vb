' Instrument dialogs: command check, calibration, stand info, maintenance, board inspection.
Public Class DialogTests
    ' Each command is listed with what was sent, the reply and its verdict (OK for result 0),
    ' and a run of good replies ends without the error banner.
    <Fact>
    Public Sub CommandCheckListsCommandsRepliesAndVerdicts()
        ' first holds the list as the dialog opens and again holds it after the three menu clicks
        ' below, so the two counts can be compared.
        Dim first As New List(Of String), again As New List(Of String)
        ' RunProgram retries each step on timer ticks until it returns True and then closes the
        ' program, so everything asserted below is captured inside the callback.
        RunProgram(Act(Sub()
                           OnOpen(Of FrmCommandCheck)(Sub(f)
                                                          first = Lines(f.List1)
                                                          f.MnuExt_Click(Nothing, Nothing)
                                                          f.MnuSetCommand_Click(Nothing, Nothing)
                                                          f.MnuReSend_Click(Nothing, Nothing)
                                                          again = Lines(f.List1)
                                                      End Sub)
                           ' Set up after the OnOpen callback, so the callback is in place when
                           ' this click shows the form.
                           Forms.frmAppMain.MnuCommandCheck_Click(Nothing, Nothing)
                       End Sub))
        ' Twelve lines on opening; written as a sum, it can be compared with the 7 + 59 + 4 + 5 =
        ' 75 expected after the re-send.
        Assert.Equal(7 + 5, first.Count)
        ' Index 3 is the fourth line: entry No. 002 is command 006, which sends "#VR ?", gets "#VR
        ' V801" and is judged OK; \s* allows any padding between the columns.
        Assert.Matches("^No\. =002:Command No\.=006---> #VR \?\s*---> #VR V801\s*---> OK$", first(3))
        Assert.Contains(again, Function(s) s.Contains("---> #SM7251 ?") AndAlso s.EndsWith("---> OK"))
        ' Seeing the banner would mean at least one reply in the re-sent run was bad.
        Assert.DoesNotContain("Setting Data Read Error ------------------------", again)
        Assert.Equal(7 + 59 + 4 + 5, again.Count)
    End Sub

    ' Read: #SM1000 ? into the grid and LANLALIN113A.CAL beside the exe; Load: a .CAL file
    ' chosen in the open dialog; Transfer: entries 29-56 to the stand (a changed entry is stored).
    <Fact>
    Public Sub CalibrationReadsSavesLoadsAndTransfers()
        ' The program writes its calibration file to its own folder, so the path is built from the
        ' same My.Application.Info value.
        Dim cal = Path.Combine(My.Application.Info.DirectoryPath, "LANLALIN113A.CAL")
        ' The process id keeps the name apart from the temp file of another test process.
        Dim mine = Path.Combine(Path.GetTempPath(), "tinstr-" & Process.GetCurrentProcess().Id & ".CAL")
        File.Delete(cal)
        Dim read As String() = Nothing, grid As String = "", stored As String = "", restored As String = ""
        RunProgram(Act(Sub()
                           OnOpen(Of FrmCalibration)(Sub(f)
                                                         f.Cmd_Reading.PerformClick()
                                                         read = File.ReadAllLines(cal)
                                                         ' Switching only #SM7245 from 0 to 1 means the grid
                                                         ' cell and the stand's stored value both show
                                                         ' whether Load and Transfer took the edited file.
                                                         File.WriteAllLines(mine, read.Select(Function(l) If(l = "#SM7245 0", "#SM7245 1", l)))
                                                         ' AnswerMessageBox types a queued path starting with
                                                         ' "/" into the next file dialog and clicks Open.
                                                         Answers.Enqueue(mine)
                                                         f.Cmd_Calling.PerformClick()
                                                         ' Row 48, column 1 holds the changed entry.
                                                         grid = f.MSFlexGrid1.get_TextMatrix(48, 1)
                                                         f.Cmd_Transfer.PerformClick()
                                                     End Sub)
                           Forms.frmAppMain.MnuCalibration_Click(Nothing, Nothing)
                       End Sub),
                   Act(Sub()
                           stored = Ask(DefCmdSM7245)
                           Ask(DefCmdSM7245, "0")
                       End Sub))
        File.Delete(mine)
        Assert.Equal(57, read.Length)
        Assert.Equal("#SM7210 0", read(29))
        Assert.Equal("#SM7220 500.0", read(30))
        Assert.Equal("#SM7245 1", grid)
        Assert.Equal("#SM7245 1", stored)
    End Sub

    ' About > Stand info lists the stand's status read from the stand-in.
    <Fact>
    Public Sub StandInfoListsTheStand()
        Dim info As New List(Of String)
        RunProgram(Act(Sub()
                           ' The condition holds the callback back until the list has more than
                           ' one line, so the copy is not taken from a half-filled list.
                           OnOpen(Of FrmDispStandInfo)(Sub(f) info = Lines(f.List1), Function(f) f.List1.Items.Count > 1)
                           Forms.frmAppMain.MnuDispStandInfo_Click(Nothing, Nothing)
                       End Sub))
        Assert.Contains("MODEL ....................... STANDIN", info)
        Assert.Contains("Full Scale .................. 500.0", info)
    End Sub

    ' Maintenance's Save condition lists the version, model and stand number replies and saves
    ' them to the file named in the dialog; a file that can't be written gives the file error.
    <Fact>
    Public Sub MaintenanceListsVersionModelAndStandNo()
        ' A Guid in the name gives each run its own file.
        Dim rows As New List(Of String), saved = "/tmp/velnovex-stand-" & Guid.NewGuid().ToString("N") & ".dat"
        RunProgram(Act(Sub()
                           OnOpen(Of frmStandMaintenance)(Sub(f)
                                                              Answers.Enqueue(saved)
                                                              f.CmdOpereation(0).PerformClick()
                                                              rows = Lines(f.List1)
                                                              Answers.Enqueue("/proc/velnovex.dat")
                                                              f.CmdOpereation(0).PerformClick()
                                                          End Sub)
                           Forms.frmAppMain.MnuMaintenance_Click(Nothing, Nothing)
                       End Sub))
        Assert.Equal(3, rows.Count)
        Assert.EndsWith(":#VR V801", rows(0))
        Assert.EndsWith(":#SN STANDIN", rows(1))
        Assert.EndsWith(":#MN 01", rows(2))
        ' A non-zero length shows the first save reached the disk.
        Assert.True(New FileInfo(saved).Length > 0)
        Assert.Contains(Shown, Function(m) m.StartsWith("file system error No."))
    End Sub

    ' Board inspection (/disp BordInspection's form): the I/O loop-back check, D/A zero up,
    ' the password, model and stand-number writes verified by reading back, and the stand panel
    ' shown again after its hide button.
    <Fact>
    Public Sub BoardInspectionChecksIoDaAndWritesStandData()
        ' Every value is captured inside the callback and checked after RunProgram returns.
        Dim text As String = "", da As String = "", box As String = "", model As String = "", panel As New List(Of Boolean)
        RunProgram(Act(Sub()
                           OnOpen(Of frmBordInspection)(Sub(f)
                                                            f.Command2.PerformClick()
                                                            f.Command11.PerformClick()
                                                            f.Command12(0).PerformClick()
                                                            box = f.Text5.Text
                                                            da = Ask(DefCmdDA1)
                                                            f.Command13.PerformClick()
                                                            f.Text2.Text = "000002" : f.Command1.PerformClick()
                                                            f.Text3.Text = "MODEL2" : f.Command7.PerformClick()
                                                            f.Text4.Text = "05" : f.Command9.PerformClick()
                                                            model = Ask(DefCmdSN)
                                                            f.Text2.Text = "000001" : f.Text3.Text = "STANDIN" : f.Text4.Text = "01"
                                                            f.Command8.PerformClick()
                                                            text = f.Text1.Text
                                                            ' The menu clicks below return only after the panel
                                                            ' closes. The timer is not stopped in its handler,
                                                            ' so it ticks once during each click: it records
                                                            ' whether Frame4 is visible, then presses the hide
                                                            ' button.
                                                            Dim hide As New System.Windows.Forms.Timer With {.Interval = 300}
                                                            AddHandler hide.Tick, Sub()
                                                                                      panel.Add(f.Frame4.Visible)
                                                                                      f.Command19.PerformClick()
                                                                                  End Sub
                                                            hide.Start()
                                                            f.MnuStandContorol.PerformClick()
                                                            f.MnuStandContorol.PerformClick()
                                                            ' Disposed right after the clicks, so all ticks come
                                                            ' while they are running.
                                                            hide.Dispose()
                                                        End Sub)
                           ' Opened directly as a dialog, not through a main-menu item.
                           Forms.frmBordInspection.ShowDialog()
                       End Sub))
        Assert.Contains("Current Password ....000001", text)
        Assert.Contains("Output 80H -> 80H OK: Input 80H -> 80H OK", text)
        Assert.DoesNotContain(" NG", text)
        Assert.Equal("#DA1 " & box, da)
        Assert.Equal("#SN MODEL2", model)
        ' Split yields one more piece than there are separators, so 6 "Setting OK" marks give 7
        ' pieces.
        Assert.Equal(6, Split(text, "....Setting OK").Length - 1)
        ' One True for each menu click means the panel was showing both times, including after a
        ' hide.
        Assert.Equal({True, True}, panel)
    End Sub
End Class
