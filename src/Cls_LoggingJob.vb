' Keeps a log as one text buffer of CRLF-terminated lines with a running line count, and reads it
' from or writes it to a file. AddItem and NowDateSet stamp each line with the current date and
' time. Every append passes through ErrCheck, which wipes the buffer and the file name once the
' count reaches 10000 and reports -1. FileRead and FileSave fall back to Logging.csv in the
' application directory when no file name is set.
Imports System.io
Class Cls_LoggingJob

    Const DefNoErr As Short = 0
    Const DefErrN1 As Short = -1
    Const DefErrN2 As Short = -2
    Const DefErrN3 As Short = -3

    Const DefLogFileName As String = "Logging.csv"
    Const DefLogLineMax As Short = 10000

    Private lLogLineNo As Integer
    Private lLogBuf As String
    Private lLogFileName As String

    Public Sub Display(ByRef Txtobj As System.Windows.Forms.TextBox)
        Txtobj.Text = lLogBuf
    End Sub

    ''' <summary>
    ''' Unlike BufInit, this also forgets the file name.
    ''' </summary>
    Public Sub Clear()
        Call Class_Initialize_Renamed()
    End Sub
    '-------------------------------------------------
    ' Function  :   CrLfSet
    ' Summary   :   改行コードをセットする
    ' Return    :    
    ' Note      :   
    '-------------------------------------------------
    Public Function CrLfSet() As Short

        lLogBuf = lLogBuf & vbCrLf

        ' A blank line counts too, so it moves the buffer toward the 10000-line limit.
        lLogLineNo = lLogLineNo + 1

        CrLfSet = ErrCheck()

    End Function
    '-------------------------------------------------
    ' Function  :   NowDateSet
    ' Summary   :   今日の日付をセットする
    ' Return    :    
    ' Note      :   
    '-------------------------------------------------
    Public Function NowDateSet() As Short
        Dim saveBuf As String

        saveBuf = Today & "," & TimeOfDay

        lLogBuf = lLogBuf & saveBuf & vbCrLf
        lLogLineNo = lLogLineNo + 1

        NowDateSet = ErrCheck()

    End Function

    '-------------------------------------------------
    ' Function  :   AddItem
    ' Summary   :   ログに１行追加する
    ' Return    :    
    ' Note      :   
    '-------------------------------------------------
    Public Function AddItem(ByVal str_Renamed As String) As Short
        Dim saveBuf As String

        ' Date and time are formatted by the current culture, so the line reads date,time,text.
        saveBuf = Today & "," & TimeOfDay & ","

        lLogBuf = lLogBuf & saveBuf & str_Renamed & vbCrLf

        lLogLineNo = lLogLineNo + 1

        AddItem = ErrCheck()

    End Function
    ''' <summary>
    ''' Example: with 9999 lines counted, one more append brings the count to 10000, so everything,
    ''' including that new line, is discarded and -1 is returned. The file name is reset as well, so
    ''' a later save goes to the default file.
    ''' </summary>
    Private Function ErrCheck() As Short
        ErrCheck = DefNoErr

        If lLogLineNo >= DefLogLineMax Then
            Call Class_Initialize_Renamed()
            ErrCheck = DefErrN1
        End If
    End Function
    Public ReadOnly Property GetRegstCount() As Integer
        Get
            GetRegstCount = lLogLineNo
        End Get
    End Property
    Public ReadOnly Property GetRegstBuf() As String
        Get
            GetRegstBuf = lLogBuf
        End Get
    End Property
    Public ReadOnly Property GetRegstFileName() As String
        Get
            GetRegstFileName = lLogFileName
        End Get
    End Property
    Public WriteOnly Property SetRegstFileName() As String
        Set(ByVal Value As String)
            lLogFileName = Value
        End Set
    End Property
    Public Sub BufInit()
        lLogLineNo = 0
        lLogBuf = ""
    End Sub

    Private Sub Class_Initialize_Renamed()
        Call BufInit()
        lLogFileName = ""
    End Sub

    Public Sub New()
        Call Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Replaces the buffer with the file's lines, counting each line as an append would. On
    ''' success, execution falls through to the error label, where Err.Number is 0, so the result is
    ''' 0. On failure the function returns the error number and closes the file. If the file reaches
    ''' the line limit, reading stops with -1 and the buffer is left empty.
    ''' </summary>
    Public Function FileRead() As Short
        Dim astr As String
        Dim FileNo As Short

        FileRead = DefNoErr

        On Error GoTo ErrorJOb

        If lLogFileName = "" Then
            lLogFileName = My.Application.Info.DirectoryPath & "\" & DefLogFileName
        End If

        Call BufInit()
        FileNo = FreeFile()

        FileOpen(FileNo, lLogFileName, OpenMode.Input)

        While Not EOF(FileNo)
            astr = LineInput(FileNo)
            lLogBuf = lLogBuf & astr & vbCrLf
            lLogLineNo = lLogLineNo + 1
            FileRead = ErrCheck()
            If FileRead <> DefNoErr Then
                Exit While
            End If
        End While

        FileClose(FileNo)

ErrorJOb:
        If FileRead = DefNoErr Then
            FileRead = Err.Number
        End If
        If Err.Number <> 0 AndAlso FileNo <> 0 Then
            FileClose(FileNo)
        End If
    End Function
    Public Function FileSave() As Short

        Dim FileNo As Short

        FileSave = DefNoErr

        On Error GoTo ErrorJOb

        If lLogFileName = "" Then
            lLogFileName = My.Application.Info.DirectoryPath & "\" & DefLogFileName
        End If


        FileNo = FreeFile()
        ' Output mode replaces any existing content of the file with the buffer.
        FileOpen(FileNo, lLogFileName, OpenMode.Output)
        ' The buffer already ends in CRLF, so Print writes it without adding another line break.
        Print(FileNo, lLogBuf)
        FileClose(FileNo)

ErrorJOb:

        If FileSave = DefNoErr Then
            FileSave = Err.Number
        End If
        If Err.Number <> 0 AndAlso FileNo <> 0 Then
            FileClose(FileNo)
        End If
    End Function

End Class
