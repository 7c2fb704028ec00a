' File jobs of the running program (File menu, System dialog, /init), then the file rules
' they rest on: the CSV reader's record codes, the "LANLALIN-" mark, paths from the dialogs.
Public Class FileTests
    Private Shared Function TempDir() As String
        Dim d = "/tmp/velnovex-ftests/" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Save condition file writes <name>_prj.csv; Load condition file reads it back into the
    ' conditions tab (the tester changed in between is restored).
    <Fact>
    Public Sub ConditionFileSavedAndLoadedBack()
        Dim d = TempDir(), tester = ""
        RunProgram(Job(Sub()
                           Forms.frmCondSetting.TxtTester.Text = "Alice"
                           Answers.Enqueue(d & "/cond.csv")
                           Forms.frmAppMain.MnuSaveConditionFile_Click(Nothing, Nothing)
                       End Sub),
                   Job(Sub()
                           Forms.frmCondSetting.TxtTester.Text = "Bob"
                           Answers.Enqueue(d & "/cond_prj.csv")
                           Forms.frmAppMain.MnuOpenConditionFile_Click(Nothing, Nothing)
                       End Sub),
                   Job(Sub() tester = Forms.frmCondSetting.TxtTester.Text))
        Assert.True(File.Exists(d & "/cond_prj.csv"))
        Assert.Equal("Alice", tester)
    End Sub

    ' A real test saved with Save test data (conditions, totals, pick-up list, numbered wave
    ' files) comes back with Load test data after New test cleared it.
    <Fact>
    Public Sub TestDataSavedAndLoadedBack()
        Dim d = TempDir(), n = 0, rows = 0, cell = "", n2 = 0, rows2 = 0, cell2 = "", picks = 0
        Dim steps As New List(Of Func(Of Boolean))(RunTest())
        steps.Add(Job(Sub()
                          n = gGDatCount
                          gCursorSetNo = 1 : gCursor(1) = gGraph(5)
                          rows = Forms.frmTotalData.MSFlexGrid1.Rows
                          cell = Forms.frmTotalData.MSFlexGrid1.get_TextMatrix(2, 1)
                          Answers.Enqueue(d & "/set.csv")
                          Forms.frmAppMain.MnuSaveTestData_Click(Nothing, Nothing)
                      End Sub))
        steps.Add(Job(Sub() Forms.frmAppMain.MnuNewTest_Click(Nothing, Nothing)))
        steps.Add(Job(Sub()
                          gCursorSetNo = 0
                          Answers.Enqueue(d & "/set_prj.csv")
                          Forms.frmAppMain.MnuLoadTestData_Click(Nothing, Nothing)
                      End Sub))
        steps.Add(Job(Sub()
                          n2 = gGDatCount : picks = gCursorSetNo
                          rows2 = Forms.frmTotalData.MSFlexGrid1.Rows
                          cell2 = Forms.frmTotalData.MSFlexGrid1.get_TextMatrix(2, 1)
                      End Sub))
        RunProgram(steps.ToArray())
        Assert.True(n > 0)
        For Each f In {"set_prj.csv", "set_Total.csv", "set_Pickup.csv", "set_00001.csv"}
            Assert.True(File.Exists(d & "/" & f), f)
        Next
        Assert.Equal(n, n2)
        Assert.Equal(rows, rows2)
        Assert.Equal(cell, cell2)
        Assert.Equal(1, picks)
    End Sub

    ' Save wave graph / Load wave graph (debug items; dispatch works whatever the menu shows).
    <Fact>
    Public Sub WaveGraphSavedAndLoadedBack()
        Dim d = TempDir(), n = 0, f5 As Single
        RunProgram(Job(Sub()
                           ReDim gGraph(3)
                           For i = 0 To 2
                               gGraph(i).Times = i : gGraph(i).Force = 10 * i + 0.5! : gGraph(i).Displ = -i
                           Next
                           gGDatCount = 3
                           Answers.Enqueue(d & "/wave.csv")
                           Forms.frmAppMain.MnuSaveData_Click(Nothing, Nothing)
                       End Sub),
                   Job(Sub()
                           gGDatCount = 0 : ReDim gGraph(0)
                           Answers.Enqueue(d & "/wave.csv")
                           Forms.frmAppMain.MnuLoadData_Click(Nothing, Nothing)
                       End Sub),
                   Job(Sub()
                           n = gGDatCount : f5 = gGraph(2).Force
                       End Sub))
        Assert.Equal(3, n)
        Assert.Equal(20.5!, f5)
    End Sub

    ' The System dialog's Regist rewrites system.prm; the next start reads the setting back.
    <Fact>
    Public Sub SystemSettingsPersistToTheNextStart()
        Dim prm = AppDomain.CurrentDomain.BaseDirectory & "/system.prm", keep = File.ReadAllText(prm), after = 0S
        Try
            RunProgram(Job(Sub()
                        Dim f = Forms.frmSystemSetting
                        Dim h As EventHandler = Nothing
                        h = Sub()
                                RemoveHandler f.Shown, h
                                f.BeginInvoke(Sub()
                                                  f.Txt_System(2).Text = "7"
                                                  f.CmdRegist.PerformClick()
                                              End Sub)
                            End Sub
                        AddHandler f.Shown, h
                        Forms.frmAppMain.MnuSystem_Click(Nothing, Nothing)
                    End Sub))
            Assert.Contains("2,OfflineCountValue,7,*", File.ReadAllText(prm))
            RunProgram(Job(Sub() after = lVal.OfflineCount))
            Assert.Equal(7S, after)
        Finally
            File.WriteAllText(prm, keep)
        End Try
    End Sub

    ' A language file that replaces one built-in message keeps the rest of the table.
    <Fact>
    Public Sub LanguageFileMessageKeepsTheOtherMessages()
        Dim prm = AppDomain.CurrentDomain.BaseDirectory & "/English.prm", keep = File.ReadAllText(prm)
        Dim last As Integer, text As String = ""
        Try
            File.WriteAllText(prm, keep & "4,11,Nothing to show.,0,64,*" & vbCrLf)
            RunProgram(Job(Sub()
                               last = UBound(BaseObjectString.NomalMsg)
                               text = BaseObjectString.NomalMsg(DefNoData).StrMessage
                           End Sub))
        Finally
            File.WriteAllText(prm, keep)
        End Try
        Assert.Equal(83, last)
        Assert.Equal("Nothing to show.", text)
    End Sub

    ' /init all (FileInit 23) and /init sys (1) rebuild and rewrite the command table, a plain
    ' start (0) and /init prj (2) load it; the table is complete either way.
    <Fact>
    Public Sub InitSwitchesRebuildOrLoadTheSettingsFiles()
        Dim dir = AppDomain.CurrentDomain.BaseDirectory, prm = dir & "/system.prm", keep = File.ReadAllText(prm)
        Try
            ' On the program's own thread, whose Visual Basic file table its readers use.
            OnUi(Sub()
            For Each mask In {23S, 1S, 2S, 0S}
                If mask And 1 Then File.Delete(dir & "/LANLALIN1.cmd")
                File.WriteAllText(prm, keep & "2,OfflineCountValue,9,*" & vbCrLf)
                Assert.Equal(0S, InitialLANLALIN1Command(mask))
                BasSystemJob.SystemInitJob(mask)
                Assert.True(File.Exists(dir & "/LANLALIN1.cmd"), CStr(mask))
                Assert.Equal(138, UBound(LANLALIN1CmdList))
                Assert.Equal("#VR ", LANLALIN1CmdList(6).strCommand)
                ' The file stores the password commands as asterisks; a load and a rebuild both put
                ' the real commands in memory.
                Assert.Equal(DefSetPassCmd, LANLALIN1CmdList(DefCmdEWP).strCommand)
                ' Any /init bit rewrites system.prm with the defaults instead of reading it.
                Assert.Equal(If(mask = 0, 9S, 5S), lVal.OfflineCount)
                Assert.Equal(mask = 0, File.ReadAllText(prm).Contains(",9,"))
            Next
                 End Sub)
        Finally
            File.WriteAllText(prm, keep)
        End Try
    End Sub

    ' Two starts in a row: the second reads the files the first wrote (system.prm, LANLALIN1.cmd,
    ' Logging.csv, Defult_Prj.csv) without an error box.
    <Fact>
    Public Sub TwoStartsInARowShowNoErrorBox()
        RunProgram()
        RunProgram()
        Assert.DoesNotContain(Driver.Shown, Function(s) s.ToLower().Contains("error"))
        Assert.Contains("Do you want to exit the program?", Driver.Shown)
    End Sub

    ' The pick-up list window is a Full-specs job: the menu answers message 3.
    <Fact>
    Public Sub PickupListWindowIsRefusedInThisEdition()
        RunProgram(Job(Sub() Forms.frmAppMain.MnuCursorDisp_Click(Nothing, Nothing)))
        Assert.Contains(NomalMsg(3).StrMessage, Driver.Shown)
    End Sub

    ' Record codes of the settings reader: 0 a record, 99 a comment or blank line, 62 the last
    ' record, 999 (error 53 in lcnt) a missing file. The writer puts the lines in the file named.
    <Fact>
    Public Sub CsvReaderRecordCodes()
        Dim f = TempDir() & "/a.prm", r As New ClsCSVLineInput, o() As Object = Nothing, n As Integer, codes As New List(Of String)
        File.WriteAllText(f, "1,x,y,*" & vbCrLf & "ret = comment,z,*" & vbCrLf & vbCrLf & "2,w,*" & vbCrLf & "3,v,*" & vbCrLf)
        Do
            ReDim o(0) : n = 0
            codes.Add(r.SetData(o, n, If(codes.Count = 0, f, "")) & ":" & n & ":" & o(0))
        Loop Until codes.Count = 6 OrElse codes.Last().StartsWith("62")
        Assert.Equal({"0:2:1", "99:-2:", "99:-2:", "0:1:2", "62:1:3"}, codes)
        ReDim o(0) : n = 0
        Assert.Equal(999S, r.SetData(o, n, f & ".none"))
        Assert.Equal(53, n)
        Dim lines() As String = {"a", "b"}
        Assert.Equal(0S, r.PutData(1, lines, 2, f & ".out"))
        Assert.Equal({"a", "b"}, File.ReadAllLines(f & ".out"))
    End Sub

    ' Saved files are refused (error 321) unless their first field holds "LANLALIN-"; an empty
    ' field where a number is needed fails the load (error 13) with the read-error message.
    <Fact>
    Public Sub SavedFilesNeedTheMarkAndNumbers()
        Dim d = TempDir(), cond = -1, wave = -1, empty = -1
        File.WriteAllText(d & "/c.csv", """OTHER-1"",""Ver.1""" & vbCrLf & """PrjectFile""" & vbCrLf)
        File.WriteAllText(d & "/w.csv", """OTHER-1"",""Ver.1""" & vbCrLf & """GraphDataFile""" & vbCrLf & "a,b,c" & vbCrLf & "s,N,mm" & vbCrLf & "0,1,2" & vbCrLf)
        File.WriteAllText(d & "/e.csv", File.ReadAllText(d & "/w.csv").Replace("OTHER-1", "LANLALIN-3001").Replace("0,1,2", ",1,2"))
        ' Run after the step's tick, so the timer answers the read-error boxes.
        RunProgram(Job(Sub() Forms.frmAppMain.BeginInvoke(Sub()
                                                      cond = Forms.frmCondSetting.LoadSetting(99, d & "/c.csv")
                                                      wave = Forms.frmTestMain.LoadData(1, d & "/w.csv")
                                                      empty = Forms.frmTestMain.LoadData(1, d & "/e.csv")
                                                  End Sub)),
            Function() empty >= 0)
        Assert.Equal(321, cond)
        Assert.Equal(321, wave)
        Assert.Equal(13, empty)
        Assert.Contains(ErrMsg(23).StrMessage & "13", Driver.Shown)
    End Sub

    ' Dialog paths come back with "\" (FileSelect); DefPathSet splits folder and name, and
    ' SetFileUber keeps the set's base name for the numbered files.
    <Fact>
    Public Sub DialogPathsSplitIntoFolderAndName()
        Dim name = "", base = "set_00012.csv"
        Assert.Equal("\tmp\x", DefPathSet("\tmp\x\set.csv", name))
        Assert.Equal("set.csv", name)
        SetFileUber(base)
        Assert.Equal("set_", base)
        Assert.Equal("\tmp\x", DefPathSet("\tmp\x\set_", name))
        Assert.Equal("set_", name)
    End Sub
End Class
