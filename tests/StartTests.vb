Public Class StartTests
    ' Exit (the close box here, then the menu) asks and ends the program only on Yes; a job that changes screens (New test) leaves it
    ' running (frmAppMain.MainMenuJob's DefrmAppMainExit / DefDone rule). New test offers to save
    ' unsaved test files, then deletes Temp\*.csv (TempFolderCheck).
    <Fact>
    Public Sub ExitEndsTheProgramAndNewTestOnlyRefreshes()
        Dim afterNewTest As Boolean
        Dim temp As String = ""
        RunProgram(Job(Sub()
                           temp = Path.Combine(gTempFilePath.Replace("\", "/"), "260101_00001.csv")
                           File.WriteAllText(temp, "")
                           gFileFlg = 0
                           Answers.Enqueue("No")
                           Forms.frmAppMain.MnuNewTest_Click(Nothing, Nothing)
                       End Sub),
                   Job(Sub()
                           afterNewTest = Forms.frmAppMain.Visible AndAlso Not File.Exists(temp)
                           Answers.Enqueue("No")
                           Forms.frmAppMain.Close()
                       End Sub))
        Assert.True(afterNewTest)
        Assert.Equal(2, Driver.Shown.FindAll(Function(s) s.Contains("exit the program")).Count)
        Assert.Contains(Driver.Shown, Function(s) s.Contains("unsaved data"))
    End Sub

    ' The condition-file menu items reach LoadSetting/SaveSetting, which ask with a file dialog.
    <Fact>
    Public Sub ConditionFileItemsOpenTheirFileDialogs()
        RunProgram(Job(Sub() Forms.frmAppMain.MnuSaveConditionFile_Click(Nothing, Nothing)),
                   Job(Sub() Forms.frmAppMain.MnuOpenConditionFile_Click(Nothing, Nothing)))
        Assert.Equal(2, Driver.Shown.FindAll(Function(s) s.StartsWith("dialog:")).Count)
    End Sub
End Class
