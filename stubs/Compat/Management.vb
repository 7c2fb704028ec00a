' Stand-in for System.Management (WMI), whose Mono version throws NotImplementedException. It knows
' only what ClsLanguage.GetLanguageID reads: the instances of Win32_OperatingSystem, whose OSLanguage
' is the LCID of the machine's installed UI culture.
Namespace System.Management

    Public Class ManagementClass
        Private ReadOnly mPath As String

        Public Sub New(path As String)
            mPath = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim items As New ManagementObjectCollection
            If mPath = "Win32_OperatingSystem" Then
                items.Add(New ManagementObject From {{"OSLanguage", Globalization.CultureInfo.InstalledUICulture.LCID}})
            End If
            Return items
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    ' Property values by name.
    Public Class ManagementObject
        Inherits Dictionary(Of String, Object)
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
