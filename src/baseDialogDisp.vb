Imports VB = Microsoft.VisualBasic

Module baseDialogDisp

    ''' <summary>
    ''' A path buffer given to SHGetPathFromIDList must hold at least this many characters.
    ''' </summary>
    Public Const MAX_PATH As Short = 260
    ''' <summary>
    ''' Base of the private message range; each BFFM message number below is an offset from it, e.g.
    ''' BFFM_ENABLEOK is &amp;H400 + 101 = &amp;H465.
    ''' </summary>
    Public Const WM_USER As Integer = &H400S
    Public Const BFFM_INITIALIZED As Short = 1
    ''' <summary>
    ''' The A messages take ANSI strings, matching the ANSI entry points declared below.
    ''' </summary>
    Public Const BFFM_SETSTATUSTEXTA As Integer = (WM_USER + 100)
    ''' <summary>
    ''' The W message is the wide-string counterpart, while the API declarations here are ANSI.
    ''' </summary>
    Public Const BFFM_SETSTATUSTEXTW As Integer = (WM_USER + 104)
    Public Const BFFM_ENABLEOK As Integer = (WM_USER + 101)
    Public Const BFFM_SETSELECTIONA As Integer = (WM_USER + 102)
    Public Const BFFM_SETSELECTIONW As Integer = (WM_USER + 103)

    Public Const LMEM_FIXED As Integer = &H0
    ''' <summary>
    ''' LocalAlloc flags for fixed memory that is zero-filled.
    ''' </summary>
    Public Const LMEM_ZEROINIT As Integer = &H40
    Public Const LPTR As Boolean = (LMEM_FIXED Or LMEM_ZEROINIT)

    '変数宣言
    Structure BROWSEINFO
        Dim hOwner As Integer
        Dim pidlRoot As Integer
        ''' <summary>
        ''' Receives the display name of the chosen folder, so it must hold at least MAX_PATH
        ''' characters before the call.
        ''' </summary>
        Dim pszDisplayName As String
        Dim lpszTitle As String
        Dim ulFlags As Integer
        ''' <summary>
        ''' Address of the browse callback, such as BrowseCallbackProcStr; zero means no callback.
        ''' </summary>
        Dim lpfn As Integer
        ''' <summary>
        ''' Passed to the callback unchanged as lpData.
        ''' </summary>
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    'API宣言
    Declare Function SHBrowseForFolder Lib "Shell32.dll" Alias "SHBrowseForFolderA" (ByRef lpBrowseInfo As BROWSEINFO) As Integer
    ''' <summary>
    ''' Returns zero when the item ID list has no file-system path.
    ''' </summary>
    Declare Function SHGetPathFromIDList Lib "Shell32.dll" Alias "SHGetPathFromIDListA" (ByVal pidl As Integer, ByVal pszPath As String) As Integer
    ''' <summary>
    ''' Frees the item ID list returned by SHBrowseForFolder once its path has been read.
    ''' </summary>
    Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal pv_Renamed As Integer)
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Declare Function LocalAlloc Lib "kernel32" (ByVal uFlags As Integer, ByVal uBytes As Integer) As Integer
    Declare Function LocalFree Lib "kernel32" (ByVal hMem As Integer) As Integer

    'メッセージ関数
    '＊注意　この関数を復帰関数に設定されない場合で、空選択中に表示したメッセージの
    '         選択の枠組が表示されないため、やむなし！。
    Public Function BrowseCallbackProcStr(ByVal hwnd As Integer, ByVal uMsg As Integer, ByVal lParam As Integer, ByVal lpData As Integer) As Integer

        Select Case uMsg

            Case BFFM_INITIALIZED
                ' A nonzero wParam marks lpData as the address of a path string rather than an
                ' item ID list, so the dialog opens with that folder selected.
                Call SendMessage(hwnd, BFFM_SETSELECTIONA, -1, lpData)

            Case Else

        End Select
        ' Leaves the result at zero for every message.
        Exit Function

    End Function

    ''' <summary>
    ''' Returns its argument unchanged.
    ''' </summary>
    Public Function FARPROC(ByRef pfn As Integer) As Integer
        FARPROC = pfn
    End Function

End Module
