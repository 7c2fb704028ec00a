' Loads the list of selectable languages from a CSV parameter file and picks a default entry that
' matches the operating system's language. IntialLanguge is the entry point: it fills LngList and
' LanguageRegNo through InitLangugeList, and the getters return entries only after that. The OS
' language code comes from WMI and is compared with each entry's LCID.
Option Strict Off
Option Explicit On

Imports System.io
Class ClsLanguage

    Private Declare Function GetLocaleInfo Lib "kernel32.dll" _
    Alias "GetLocaleInfoA" (ByVal Locale As Integer, _
    ByVal LCType As Integer, ByRef lpLCData As String, _
    ByVal cchData As Integer) As Integer
    Private Const LANG_NEUTRAL As Integer = 0

    Private Const SUBLANG_DEFAULT As Integer = 1

    Private Const LOCALE_ILANGUAGE As Integer = &H1

    Const DefLangInit As Short = 0
    Const DefFileErr As Short = -1
    Const DefFileOK As Short = 0
    Const DefFileNG As Short = 999

    Const DefRetLine As Short = 99
    Const DefFileEOF As Short = 62

    Const DefNone As Short = 0

    Const DefList As Short = 1
    Const DefObjType As Short = 0
    Const DefLCID As Short = 1
    Const DefString As Short = 2
    Const DefFileNmae As Short = 3

    Const LanguageListFileName As String = ".\LanguageList.prm"

    Private Structure LanguageListBase
        Public tLCID As Short
        Public tString As String
        Public tFileNmae() As String
    End Structure

    ''' <summary>
    ''' Holds LanguageRegNo complete entries plus one spare slot at the end, which the next list
    ''' line is parsed into.
    ''' </summary>
    Private LngList() As LanguageListBase
    Private clsLanguageList As New ClsCSVLineInput

    Public LanguageRegNo As Short

    ''' <summary>
    ''' Valid numbers run from 0 to LanguageRegNo - 1; higher numbers give -1.
    ''' </summary>
    Public Function GetLanguageLCID(ByVal lno As Short) As Short
        If lno < LanguageRegNo Then
            GetLanguageLCID = LngList(lno).tLCID
        Else
            GetLanguageLCID = -1
        End If
    End Function
    Public Function GetLanguageStr(ByVal lno As Short) As String
        If lno < LanguageRegNo Then
            GetLanguageStr = LngList(lno).tString
        Else
            ' Because the function returns a String, the -1 comes back as the text "-1".
            GetLanguageStr = -1
        End If
    End Function

    Public Function GetLanguageFileNmae(ByVal lno As Short, ByVal lItemNo As Short) As String
        If lno < LanguageRegNo Then
            GetLanguageFileNmae = LngList(lno).tFileNmae(lItemNo)
        Else
            GetLanguageFileNmae = -1
        End If
    End Function


    ''' <summary>
    ''' Reads the list one CSV line per SetData call, passing the file name on the first call only
    ''' and an empty string afterwards. A line whose field 0 is 1 defines a language: field 1 is the
    ''' LCID, field 2 the display text, and fields 3 onward the file names. The entry is committed
    ''' only when field 3 exists; shorter lines write into the spare slot, and the next entry
    ''' overwrites them. Returns 999 when SetData reports 999; at end of file it returns -1 if that
    ''' line was an incomplete language line, otherwise 0.
    ''' </summary>
    Private Function InitLangugeList(Optional ByVal lListFile As String = "") As Short
        Dim lCnt As Short
        Dim lRtn As Short
        Dim rtncsv() As Object
        Dim csvCnt As Integer
        Dim csvCmd As Short
        Dim rtncat As Short
        Dim lItemCnt As Short

        LanguageRegNo = DefLangInit
        ReDim LngList(LanguageRegNo)
        ReDim LngList(LanguageRegNo).tFileNmae(0)
        If lListFile = "" Then
            lListFile = LanguageListFileName
        End If


        Do
            ReDim rtncsv(0)
            csvCnt = 0
            rtncat = 0
            lRtn = clsLanguageList.SetData(rtncsv, csvCnt, lListFile)
            lListFile = ""

            If lRtn = DefFileNG Then
                Exit Do
            End If

            ' Lines reported as 99 are skipped without checking for end of file.
            If lRtn <> DefRetLine Then
                csvCmd = rtncsv(0)

                Select Case csvCmd
                    Case DefList


                        rtncat = DefFileErr


                        If csvCnt >= 1 Then
                            LngList(LanguageRegNo).tLCID = Val(Trim(rtncsv(DefLCID)))
                        End If


                        If csvCnt >= 2 Then
                            LngList(LanguageRegNo).tString = Trim(rtncsv(DefString))
                        End If

                        If csvCnt >= 3 Then

                            ' Example: csvCnt = 4 gives lItemCnt = 1, so tFileNmae(0) and
                            ' tFileNmae(1) take fields 3 and 4.
                            lItemCnt = csvCnt - 3

                            For lCnt = 0 To lItemCnt
                                ReDim Preserve LngList(LanguageRegNo).tFileNmae(lCnt)
                                LngList(LanguageRegNo).tFileNmae(lCnt) = Trim(rtncsv(DefFileNmae + lCnt))
                            Next lCnt
                            LanguageRegNo = LanguageRegNo + 1
                            ReDim Preserve LngList(LanguageRegNo)
                            rtncat = DefNone
                        End If
                    Case Else

                End Select

                If lRtn = DefFileEOF Then
                    lRtn = rtncat
                    Exit Do
                End If
            End If
        Loop

        InitLangugeList = lRtn

    End Function

    ''' <summary>
    ''' When the load returns 0 and lFlg is 0, lFlg is replaced with the index of the entry that
    ''' matches the OS language; a nonzero lFlg is kept as the caller's choice.
    ''' </summary>
    Public Function IntialLanguge(ByRef lFlg As Short) As Short

        Dim lRtn As Short

        lRtn = InitLangugeList()
        If lRtn = DefFileOK Then
            If lFlg = 0 Then
                lFlg = SetDefLanguge
            End If
        End If

        IntialLanguge = lRtn

    End Function

    ''' <summary>
    ''' Returns the index of the first entry whose LCID equals the OS language, or 0 when none
    ''' matches, so the first listed language is the fallback.
    ''' </summary>
    Private Function SetDefLanguge() As Short
        Dim lLCID As Short
        Dim lCnt As Short
        Dim lFlg As Short

        lFlg = 0
        lLCID = GetLanguageID()
        For lCnt = 0 To LanguageRegNo - 1
            If (LngList(lCnt).tLCID = lLCID) Then
                lFlg = lCnt
                Exit For
            End If
        Next

        SetDefLanguge = lFlg

    End Function

    Private Function MAKELCID(ByVal lgid As Short) As Integer
        MAKELCID = lgid Or 0
    End Function

    ''' <summary>
    ''' Shifts s left ten bits and combines it with p: p = 9, s = 1 gives 1033.
    ''' </summary>
    Private Function MAKELANGID(ByVal p As Byte, ByVal s As Byte) As Short
        MAKELANGID = s * 1024 Or p
    End Function

    ''' <summary>
    ''' Reads OSLanguage from each Win32_OperatingSystem instance and keeps the last value; with no
    ''' instance the result stays 0.
    ''' </summary>
    Private Function GetLanguageID() As Short
        Dim objWMIService As System.Management.ManagementClass
        Dim objItems As System.Management.ManagementObjectCollection

        Dim objItem As System.Management.ManagementObject

        objWMIService = New System.Management.ManagementClass("Win32_OperatingSystem")
        objItems = objWMIService.GetInstances
        For Each objItem In objItems
            GetLanguageID = objItem("OSLanguage")

            objItem.Dispose()
        Next
    End Function

    Public Sub New()
    End Sub
End Class
