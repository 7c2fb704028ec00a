' Stand-in for Microsoft.VisualBasic.FileSystem.ChDrive, which throws on Mono. Declared in the global
' namespace so that the program's unqualified ChDrive(...) binds here before the project-level
' Microsoft.VisualBasic import is searched.
Public Module CompatDrive

    ' A path without a drive letter (all paths here) leaves the current directory as it is.
    Public Sub ChDrive(Drive As String)
        If Drive IsNot Nothing AndAlso Drive.Length > 1 AndAlso Drive(1) = ":"c AndAlso Char.IsLetter(Drive(0)) Then
            Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
        End If
    End Sub

End Module
