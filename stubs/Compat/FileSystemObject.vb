' Stand-in for Scripting.FileSystemObject (Microsoft Scripting Runtime, scrrun.dll): DeleteFile and
' CopyFile done with System.IO. Paths may use "\" and a wildcard in the file name, as on Windows.

Namespace Scripting

    Public Class FileSystemObject

        Private Shared Function Norm(p As String) As String
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ' Deletes the file, or every file in the folder that matches the pattern (* and ?, any case).
        ' A read-only file is deleted only with Force; without it the others are deleted and an error
        ' (Err.Number 70, permission denied) is raised. Nothing matching raises Err.Number 53.
        Public Sub DeleteFile(FileSpec As String, Optional Force As Boolean = False)
            Dim spec = Norm(FileSpec)
            Dim dir = Path.GetDirectoryName(spec), pat = Path.GetFileName(spec)
            If dir = "" Then dir = "."
            Dim files As New List(Of String)
            If pat.IndexOfAny("*?".ToCharArray()) < 0 Then
                If File.Exists(spec) Then files.Add(spec)
            Else
                If pat = "*.*" Then pat = "*"
                For Each f In Directory.GetFiles(dir)
                    If LCase(Path.GetFileName(f)) Like LCase(pat) Then files.Add(f)
                Next
            End If
            If files.Count = 0 Then Throw New FileNotFoundException("File not found", FileSpec)
            Dim denied = False
            For Each f In files
                Dim a = File.GetAttributes(f)
                If (a And FileAttributes.ReadOnly) <> 0 Then
                    If Not Force Then denied = True : Continue For
                    File.SetAttributes(f, a And Not FileAttributes.ReadOnly)
                End If
                File.Delete(f)
            Next
            If denied Then Err.Raise(70, , "Permission denied")
        End Sub

        ' Copies one file; Destination is a file name or, ending in "\" or naming a folder, the folder.
        Public Sub CopyFile(Source As String, Destination As String, Optional OverWriteFiles As Boolean = True)
            Dim src = Norm(Source), dst = Norm(Destination)
            If dst.EndsWith(Path.DirectorySeparatorChar) OrElse Directory.Exists(dst) Then dst = Path.Combine(dst, Path.GetFileName(src))
            File.Copy(src, dst, OverWriteFiles)
        End Sub

    End Class

End Namespace
