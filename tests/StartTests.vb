Public Class StartTests
    <Fact>
    Public Sub StartsAndExitsThroughTheExitJob()
        RunProgram(Job(Sub() Forms.frmAppMain.MnuNewTest_Click(Nothing, Nothing)))
        Assert.Contains(Driver.Shown, Function(s) s.Contains("Exit"))
    End Sub
End Class
