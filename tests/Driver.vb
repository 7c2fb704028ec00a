' Test helpers: every form lives on one UI thread; a program run is the program's own
' BaselMain.Main, while a timer on that thread plays the user's steps between its DoEvents,
' clicks the answers to its message boxes and notes each message shown. Run through tests/run.sh:
' in the runner's own AppDomain (never -noappdomain) the program's My.Application.Info names
' LANLALIN-3001.exe and its folder, as in a real start.

Friend Module Driver
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    ''' <summary>Texts of the message boxes shown, in order.</summary>
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>Button texts to click on the next message boxes; "OK"/"Yes" when empty.</summary>
    Public ReadOnly Answers As New Queue(Of String)

    ''' <summary>The program's own default form instances.</summary>
    Public ReadOnly Property Forms As Global.VELNOVEX.My.MyProject.MyForms
        Get
            Return Global.VELNOVEX.My.MyProject.Forms
        End Get
    End Property

    Public Sub OnUi(ByVal a As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each w In Work.GetConsumingEnumerable()
                                          w()
                                      Next
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        Work.Add(Sub()
                     Try
                         a()
                     Catch ex As Exception
                         err = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.WaitOne(180000) Then Throw New TimeoutException("UI thread")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>
    ''' Answers an open message box (clicks the queued button text, else OK/Yes, and notes its
    ''' text) or file dialog (types a queued path starting with "/" and clicks Open/Save, else
    ''' Cancel; notes "dialog: title"). Returns True if one was open.
    ''' </summary>
    Public Function AnswerMessageBox() As Boolean
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            Dim buttons = f.Controls.OfType(Of Button)().ToList()
            Dim want As String
            If f.GetType().Name = "MessageBoxForm" Then
                Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Shown.Add(CStr(t.GetValue(f)))
                want = If(Answers.Count > 0, Answers.Dequeue(), "")
                If Not buttons.Any(Function(x) x.Text.Replace("&", "") = want) Then want = If(buttons.Any(Function(x) x.Text = "OK"), "OK", "Yes")
            ElseIf f.GetType().Name = "DialogForm" AndAlso buttons.Any(Function(x) x.Text = "Cancel") Then
                Shown.Add("dialog: " & f.Text)
                want = "Cancel"
                If Answers.Count > 0 AndAlso Answers.Peek().StartsWith("/") Then
                    f.Controls.OfType(Of ComboBox)().First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = Answers.Dequeue()
                    want = buttons.First(Function(x) x.Text = "Open" OrElse x.Text = "Save").Text
                End If
            Else
                Continue For
            End If
            buttons.First(Function(x) x.Text.Replace("&", "") = want).PerformClick()
            Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Starts the program as BaselMain.Main does, on the UI thread. Each step is tried on every
    ''' tick inside a tab job's loop (with message boxes answered first) until it returns True;
    ''' after the last step, or after 150 s, the main window is closed with the Exit job, answered Yes.
    ''' </summary>
    Public Sub RunProgram(ByVal ParamArray steps() As Func(Of Boolean))
        Shown.Clear()
        OnUi(Sub()
                 Dim i As Integer = 0
                 Dim started = Now
                 Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
                 AddHandler tm.Tick, Sub()
                                         tm.Stop()
                                         Dim ready = Not AnswerMessageBox() AndAlso lJobFlg = 0 AndAlso InTabJob()
                                         If ready Then
                                             If i < steps.Length AndAlso (Now - started).TotalSeconds < 150 Then
                                                 If steps(i)() Then i += 1
                                             ElseIf Application.OpenForms.OfType(Of frmAppMain).Any() Then
                                                 ' After the last step, or steps that ran out of time (the assert then fails).
                                                 Answers.Enqueue("Yes")
                                                 Forms.frmAppMain.MnuExit_Click(Nothing, Nothing)
                                                 If i = steps.Length Then i += 1
                                             End If
                                         End If
                                         ' A tick that fell inside an instrument exchange comes again at the next DoEvents,
                                         ' so that one falls between exchanges, where the tab job's loop runs.
                                         tm.Interval = If(ready, 100, 1)
                                         tm.Start()
                                     End Sub
                 tm.Start()
                 ' BaselMain.Main without its last step, ProguramEndJob, which ends the process; a new
                 ' frmMSComm, as in a new process, so no reply left over by an earlier run is read.
                 Forms.frmMSComm = Nothing
                 GetType(BaselMain).GetMethod("MainInitJob", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
                 lVal.GraphS.ReDrawGraphFlg = 1
                 Forms.frmAppMain.Show()
                 Forms.frmAppMain.mainjob()
                 If GFlg.CommPortInit >= 1 Then ComInitJob(0)
                 tm.Dispose()
                 ' What a process end would free: finalizers left over from this run do not run in the next one.
                 GC.Collect()
                 GC.WaitForPendingFinalizers()
                 Assert.True(i > steps.Length, "steps done: " & i)
             End Sub)
    End Sub

    ''' <summary>
    ''' True when the tick comes from the DoEvents of a tab job's own loop: not from mainjob's, which
    ''' clears lJobFlg after it, nor from one inside an instrument exchange or a drawing, where a
    ''' step would take another command's reply or change data in use.
    ''' </summary>
    Private Function InTabJob() As Boolean
        Dim names = New Diagnostics.StackTrace().GetFrames().Select(Function(f) f.GetMethod()?.Name).ToList()
        Dim k = names.IndexOf("DoEvents")
        If k < 0 Then Return False
        While k < names.Count - 1 AndAlso names(k) = "DoEvents"
            k += 1
        End While
        Return names(k) Like "*TabJob"
    End Function

    ''' <summary>A step that posts a main-menu job once the main loop runs.</summary>
    Public Function Job(ByVal click As Action) As Func(Of Boolean)
        Return Function()
                   If Not Application.OpenForms.OfType(Of frmAppMain).Any() Then Return False
                   click()
                   Return True
               End Function
    End Function
End Module
