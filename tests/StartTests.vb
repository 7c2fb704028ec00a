Public Class StartTests
    ' Exit asks and ends the program only on Yes; a job that changes screens (New test) leaves it
    ' running (frmAppMain.MainMenuJob's DefrmAppMainExit / DefDone rule).
    <Fact>
    Public Sub ExitEndsTheProgramAndNewTestOnlyRefreshes()
        Dim afterNewTest As Boolean
        RunProgram(Job(Sub() Forms.frmAppMain.MnuNewTest_Click(Nothing, Nothing)),
                   Job(Sub()
                           afterNewTest = Forms.frmAppMain.Visible
                           Answers.Enqueue("No")
                           Forms.frmAppMain.MnuExit_Click(Nothing, Nothing)
                       End Sub))
        Assert.True(afterNewTest)
        Assert.Equal(2, Driver.Shown.FindAll(Function(s) s.Contains("exit the program")).Count)
    End Sub

    ' The condition-file menu items reach LoadSetting/SaveSetting, which ask with a file dialog.
    <Fact>
    Public Sub ConditionFileItemsOpenTheirFileDialogs()
        RunProgram(Job(Sub() Forms.frmAppMain.MnuSaveConditionFile_Click(Nothing, Nothing)),
                   Job(Sub() Forms.frmAppMain.MnuOpenConditionFile_Click(Nothing, Nothing)))
        Assert.Equal(2, Driver.Shown.FindAll(Function(s) s.StartsWith("dialog:")).Count)
    End Sub
End Class
