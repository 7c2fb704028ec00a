' Stand-in for Microsoft.VisualBasic.FileSystem.WriteLine, whose Mono version writes "#ERROR 448#"
' (and drops the comma) for a field that is Nothing, where .NET writes an empty field: an offline
' start then saves Defult_Prj.csv with units still Nothing, and the next start can't read it.
' Visual Basic keeps file numbers per calling assembly, so this file is compiled into the program
' itself (linked by src/VELNOVEX.vbproj); the program's unqualified WriteLine(...) binds here first.
Public Module CompatWriteLine

    ' Hands on to the runtime with each Nothing written as an empty string.
    Public Sub WriteLine(FileNumber As Integer, ParamArray Output() As Object)
        For i = 0 To Output.Length - 1
            If Output(i) Is Nothing Then Output(i) = ""
        Next
        Microsoft.VisualBasic.FileSystem.WriteLine(FileNumber, Output)
    End Sub

End Module
