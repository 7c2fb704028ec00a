' Instrument jobs against the stand-in on the pty: start-up status, amp panel, test run, stop,
' conditions tab, online/offline; and CmdInput's reply rules against a far end the test plays.

Friend Module InstrumentSteps
    ' The program's DoEvents inside a serial exchange also run the test's timers; a step that
    ' talked to the stand there would take the outer command's reply.
    Function Busy() As Boolean
        Return Within("InputDataCR")
    End Function

    ' True while a method whose name matches the Like pattern is on the stack.
    Function Within(pattern As String) As Boolean
        Return New Diagnostics.StackTrace().GetFrames().Any(Function(f) f.GetMethod()?.Name Like pattern)
    End Function

    ' A step run once the main loop (or the named tab loop) is up and no exchange is under way.
    Function Act(a As Action, Optional loopName As String = "mainjob") As Func(Of Boolean)
        Dim t0 As Date = Nothing
        Return Function()
                   If t0 = Nothing Then t0 = Now
                   If (Busy() OrElse Not Within(loopName)) AndAlso (Now - t0).TotalSeconds < 30 Then Return False
                   a()
                   Return True
               End Function
    End Function

    ' A step that waits for cond (at most 30 s, so that a failing job fails the asserts).
    Function Wait(cond As Func(Of Boolean)) As Func(Of Boolean)
        Dim t0 As Date = Nothing
        Return Function()
                   If t0 = Nothing Then t0 = Now
                   Return Not Busy() AndAlso (cond() OrElse (Now - t0).TotalSeconds > 30)
               End Function
    End Function

    ' Once a form T is shown (modal dialogs block the steps), runs a on it, then closes it.
    Sub OnOpen(Of T As Form)(a As Action(Of T), Optional ready As Func(Of T, Boolean) = Nothing)
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing OrElse Busy() OrElse (ready IsNot Nothing AndAlso Not ready(f)) Then Return
                                tm.Stop()
                                a(f)
                                f.Close()
                            End Sub
        tm.Start()
    End Sub

    ' The stand-in's reply to "<command> op" sent through the program's CmdInput.
    Function Ask(cmd As Short, Optional op As String = "?") As String
        Dim r As String = ""
        CmdInput(cmd, r, lVal.TimeOut, op)
        Return r
    End Function

    ' Raises a protected On<Event> of a control, as a user's action would.
    Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Sub Mouse(b As Control, down As Boolean)
        Raise(b, If(down, "OnMouseDown", "OnMouseUp"), New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Function Lines(l As ListBox) As List(Of String)
        Return l.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToList()
    End Function

    ' Steps that start a test on the stand and wait until it has ended with samples.
    Function RunTest() As Func(Of Boolean)()
        Return {Job(Sub() Forms.frmTestMain.CmdStartKey.PerformClick()),
                Function() lVal.NowTesttingFlg = 0 AndAlso gGDatCount > 0}
    End Function

    ' RunProgram with Defult_Prj.csv removed first, so the run starts from the built-in
    ' defaults, not from settings another test saved.
    Sub RunFromDefaults(ParamArray steps() As Func(Of Boolean))
        File.Delete(Path.Combine(My.Application.Info.DirectoryPath, "Defult_Prj.csv"))
        RunProgram(steps)
    End Sub
End Module

Public Class InstrumentTests
    ' The splash lists the stand's status and ROM version; the program then runs online.
    <Fact>
    Public Sub StartListsTheStandOnTheSplashAndGoesOnline()
        Dim about As FrmAbout = Nothing, port As Short
        OnUi(Sub()
                 Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
                 AddHandler tm.Tick, Sub()
                                         about = Application.OpenForms.OfType(Of FrmAbout)().FirstOrDefault()
                                         If about IsNot Nothing Then tm.Stop()
                                     End Sub
                 tm.Start()
             End Sub)
        RunProgram(Act(Sub() port = GFlg.CommPortInit))
        Dim items = Lines(about.List1)
        Assert.Contains("Confirm connect of Gage ..... OK", items)
        Assert.Contains("Version of Program .......... V801", items)
        Assert.True(port >= 1)
    End Sub

    ' Live force/displacement from >X 0; F/D zero and held inching buttons act on the stand-in.
    <Fact>
    Public Sub AmpPanelShowsLiveValuesZeroesAndInches()
        Dim amp As Func(Of frmAmpCondition) = Function() Forms.frmAmpCondition
        Dim t0 As Date, upLamp As Boolean, f0 As String = "", d1 As Single, d2 As Single
        Dim hold = Function(b As Func(Of Button)) New Func(Of Boolean)() {
            Act(Sub()
                    Mouse(b(), True)
                    t0 = Now
                End Sub),
            Wait(Function() (Now - t0).TotalSeconds > 0.8),
            Act(Sub()
                    upLamp = upLamp Or amp().stsInchingUp.BackColor.G = 255
                    Mouse(b(), False)
                End Sub),
            Wait(Function() (Now - t0).TotalSeconds > 1.5)}
        RunProgram({Wait(Function() IsNumeric(amp().LblForceValue.Text)),
                    Act(Sub()
                            f0 = amp().LblForceValue.Text
                            amp().CmdFZKey.PerformClick()
                        End Sub),
                    Act(Sub() amp().CmdDZKey.PerformClick()),
                    Wait(Function() amp().LblForceValue.Text = "000.0" AndAlso amp().LblDisplValue.Text = "000.00")}.
                   Concat(hold(Function() amp().CmdUpKey)).
                   Concat({Act(Sub() d1 = CSng(amp().LblDisplValue.Text))}).
                   Concat(hold(Function() amp().CmdDownKey)).
                   Concat({Act(Sub() d2 = CSng(amp().LblDisplValue.Text))}).ToArray())
        Assert.Equal("000.5", f0)
        Assert.True(upLamp)
        Assert.True(d1 > 0.3 And d2 < d1 - 0.3, d1 & " " & d2)
    End Sub

    ' Start on the test tab runs the stand's test: the curve's samples, the peak from the
    ' stand-in's model (stops at SM4100 = 100 N) and a totals row with that peak. The stand is
    ' lowered below its displacement zero first, so the run starts at a negative displacement.
    <Fact>
    Public Sub TestRunDrawsTheCurveAndAddsATotalsRow()
        Dim n As Integer, peak, d0 As Single, cell As String = "", t0 As Date
        RunFromDefaults(Act(Sub() Forms.frmAmpCondition.CmdDZKey.PerformClick()),
                   Act(Sub()
                           Mouse(Forms.frmAmpCondition.CmdDownKey, True)
                           t0 = Now
                       End Sub),
                   Wait(Function() (Now - t0).TotalSeconds > 0.8),
                   Act(Sub() Mouse(Forms.frmAmpCondition.CmdDownKey, False)),
                   Wait(Function() (Now - t0).TotalSeconds > 1.5),
                   Act(Sub()
                           Answers.Enqueue("Yes")
                           Forms.frmTestMain.CmdStartKey.PerformClick()
                       End Sub),
                   Act(Sub()
                           n = gGDatCount
                           d0 = gGraph(0).Displ
                           peak = lVal.TotalData.StandR.PPeakForce
                           cell = Forms.frmTotalData.MSFlexGrid1.get_TextMatrix(2, 1)
                       End Sub))
        Assert.True(n > 100, "samples " & n)
        Assert.True(d0 < -0.3, "first displacement " & d0)
        Assert.InRange(peak, 100.0!, 101.0!)
        Assert.Equal(Format(peak, lVal.ForceItem(0).cFormat), cell)
    End Sub

    ' Stop during a test sends #KP: the run ends early with the manual-stop message.
    <Fact>
    Public Sub StopEndsARunningTest()
        Dim peak As Single
        RunFromDefaults(Act(Sub()
                           Dim tm As New System.Windows.Forms.Timer With {.Interval = 800}
                           AddHandler tm.Tick, Sub()
                                                   If lVal.NowTesttingFlg = 0 Then Return
                                                   tm.Stop()
                                                   Forms.frmTestMain.CmdStopKey.PerformClick()
                                               End Sub
                           tm.Start()
                           Answers.Enqueue("Yes")
                           Forms.frmTestMain.CmdStartKey.PerformClick()
                       End Sub),
                   Act(Sub() peak = lVal.TotalData.StandR.PPeakForce))
        Assert.Contains("Manual Stop", Driver.Shown)
        Assert.True(peak < 90, "peak " & peak)
    End Sub

    ' Conditions tab: Send stores the edited speed in the stand and takes channel 3's own cell
    ' sensitivity (not channel 2's), Receive shows the stand's value, another "Return by" entry
    ' marks that field "Not sent" in the window colour, and a new load-cell channel is set
    ' (#SM7180 on V801) and read back.
    <Fact>
    Public Sub ConditionsTabSendsReceivesAndChangesTheCell()
        Dim c As frmCondSetting = Nothing, sent As String = "", shown As String = "", ch As String = "", cellCh As Short
        Dim received, picked As Short, pickedColor As Drawing.Color, ch3Sens As Object = Nothing
        Const tab As String = "TestConditionTabJob"
        RunProgram(Act(Sub()
                           c = Forms.frmCondSetting
                           Forms.frmDispChange.ChengeTabSelect(2)
                       End Sub),
                   Act(Sub()
                           c.TxtTestSpeed.Text = "120.0"
                           c.CmbCH2CellSenc.SelectedIndex = 0
                           c.CmbCH3CellSenc.SelectedIndex = 2
                           c.CmdSendCondition.PerformClick()
                       End Sub, tab),
                   Act(Sub()
                           sent = Ask(DefCmdSM2100)
                           ch3Sens = lVal.LANLALIN(35).StrData
                           Ask(DefCmdSM2100, "130.0")
                           c.CmdRecvCondition.PerformClick()
                       End Sub, tab),
                   Act(Sub()
                           shown = c.TxtTestSpeed.Text
                           received = lVal.LANLALIN(4).Status
                           c.CmbReturnSelect.SelectedIndex = (c.CmbReturnSelect.SelectedIndex + 1) Mod 3
                           picked = lVal.LANLALIN(4).Status
                           pickedColor = c.CmbReturnSelect.BackColor
                           Ask(DefCmdSM2100, "100.0")
                           c.CmbCellCh.SelectedIndex = 1
                       End Sub, tab),
                   Act(Sub()
                           ch = Ask(DefCmdSM7180)
                           cellCh = LANLALIN1Base.CellCh
                           c.CmbCellCh.SelectedIndex = 0
                       End Sub, tab),
                   Act(Sub() Forms.frmDispChange.ChengeTabSelect(1), tab))
        Assert.Equal("#SM2100 120.0", sent)
        Assert.Equal("2", CStr(ch3Sens))
        Assert.Equal(130, Val(shown))
        Assert.NotEqual(0S, received)
        Assert.Equal(0S, picked)
        Assert.Equal(Drawing.SystemColors.Window.ToArgb(), pickedColor.ToArgb())
        Assert.Equal("#SM7180 1", ch)
        Assert.Equal(1S, cellCh)
    End Sub

    ' Once a test has run, the conditions tab locks its inputs, those inside the frames too (the
    ' lock is on by default); New test frees them, and the timer box that test type 1 keeps
    ' disabled stays disabled.
    <Fact>
    Public Sub ConditionsLockedAfterATestAndFreedByNewTest()
        Dim c As frmCondSetting = Nothing, locked, freed, timeBox As Boolean
        Const tab As String = "TestConditionTabJob"
        Dim steps As New List(Of Func(Of Boolean))(RunTest())
        steps.AddRange({Act(Sub()
                                c = Forms.frmCondSetting
                                Forms.frmDispChange.ChengeTabSelect(2)
                            End Sub),
                        Act(Sub()
                                locked = Not c.OptTestType1.Enabled AndAlso Not c.TxtTester.Enabled
                                Forms.frmDispChange.ChengeTabSelect(1)
                            End Sub, tab),
                        Job(Sub()
                                Answers.Enqueue("No")
                                Forms.frmAppMain.MnuNewTest_Click(Nothing, Nothing)
                            End Sub),
                        Act(Sub() Forms.frmDispChange.ChengeTabSelect(2)),
                        Act(Sub()
                                freed = c.OptTestType1.Enabled AndAlso c.TxtTester.Enabled
                                timeBox = c.TxtTestTime.Enabled
                                Forms.frmDispChange.ChengeTabSelect(1)
                            End Sub, tab)})
        RunFromDefaults(steps.ToArray())
        Assert.True(locked)
        Assert.True(freed)
        Assert.False(timeBox)
    End Sub

    ' Offline closes the port; Online reopens it and the panel reads the stand again.
    <Fact>
    Public Sub OfflineThenOnlineReopensThePort()
        Dim off As Short = -1, back As Short, force As String = ""
        RunProgram(Act(Sub() Forms.frmAppMain.MnuOffLine_Click(Nothing, Nothing)),
                   Act(Sub()
                           off = GFlg.CommPortInit
                           Forms.frmAmpCondition.LblForceValue.Text = ""
                           OnOpen(Of FrmDispStandInfo)(Sub(f) Return)
                           Forms.frmAppMain.MnuOnline_Click(Nothing, Nothing)
                       End Sub, "TestTabJob"),
                   Wait(Function() IsNumeric(Forms.frmAmpCondition.LblForceValue.Text)),
                   Act(Sub()
                           back = GFlg.CommPortInit
                           force = Forms.frmAmpCondition.LblForceValue.Text
                       End Sub))
        Assert.Equal(0S, off)
        Assert.True(back >= 1 AndAlso IsNumeric(force), back & " " & force)
    End Sub

    ' CmdInput's reply rules, against a far end this test answers: NG is retried (a good reply
    ' after NG gives 0, three NG give 6), NO gives 10, silence is a time-out (8); a test start
    ' whose command is never echoed gives up (-1).
    <Fact>
    Public Sub CmdInputRetriesNgStopsOnNoAndTimesOut()
        Dim link = "/tmp/velnovex-rule." & Process.GetCurrentProcess().Id
        Dim socat = Process.Start("socat", "pty,raw,echo=0,link=" & link & ".0 pty,raw,echo=0,link=" & link & ".1")
        Dim replies As New Queue(Of String)
        Try
            While Not File.Exists(link & ".1") : Thread.Sleep(50) : End While
            Dim far As New Thread(Sub()
                                      Try
                                      Using i As New FileStream(link & ".1", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
                                            s As New FileStream(link & ".1", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                                          Dim b(0) As Byte
                                          While i.Read(b, 0, 1) = 1
                                              If b(0) <> 13 Then Continue While
                                              SyncLock replies
                                                  If replies.Count > 0 Then
                                                      Dim r = Text.Encoding.ASCII.GetBytes(replies.Dequeue() & vbCr)
                                                      s.Write(r, 0, r.Length)
                                                      s.Flush()
                                                  End If
                                              End SyncLock
                                          End While
                                      End Using
                                      Catch ex As IOException
                                      End Try
                                  End Sub) With {.IsBackground = True}
            far.Start()
            Environment.SetEnvironmentVariable("COMPORT9", link & ".0")
            Dim res As New List(Of String)
            Dim run = Sub(rs As String(), timeOut As Short)
                          SyncLock replies
                              For Each r In rs : replies.Enqueue(r) : Next
                          End SyncLock
                          Dim buf As String = ""
                          Dim code = CmdInput(DefCmdVR, buf, timeOut, "?")
                          Thread.Sleep(100)
                          res.Add(code & " " & buf)
                      End Sub
            RunProgram(Act(Sub()
                               ComInitJob(0)
                               lComm.PortNo.Data = "9"
                               ComInitJob(1)
                               run({"NG", "#VR V9"}, 10)
                               run({"NG", "NG", "NG"}, 10)
                               run({"NO"}, 10)
                               run({}, 2)
                               res.Add(CStr(GetType(frmTestMain).GetMethod("CmdRecveCheck", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmTestMain, {"#ST"})))
                               ComInitJob(0)
                               lComm.PortNo.Data = "8"
                               ComInitJob(1)
                           End Sub))
            Assert.Equal({"0 #VR V9", "6 NG", "10 NO", "8 ", "-1"}, res)
        Finally
            socat.Kill()
        End Try
    End Sub
End Class
