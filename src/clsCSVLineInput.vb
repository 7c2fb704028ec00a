''' <summary>
''' Reads and writes text files line by line, and reads comma-separated fields one record at a time.
''' PutData loads a whole file into a string array, or writes an array back out, in a single call.
''' SetData opens its file on its first call and keeps it open in fnum with Start set; each later
''' call continues from where the last one stopped, until end of file closes it. On an error both
''' close the file, return 999 and put the error number in the count argument.
''' </summary>
Friend Class ClsCSVLineInput

    'csvファイルのリストデータをセットする



    'ファイル操作エラーコード定義
    Const DefFileOK As Short = 0
    Const DefFileNG As Short = 999
    Const DefRetLine As Short = 99
    Const DefFileEOF As Short = 62
    Const DefEndMake As String = "*"

    ''' <summary>
    ''' Shared by both methods and kept between calls, so a file SetData opened in one call is read
    ''' on in a later one.
    ''' </summary>
    Dim fnum As Short


    Public ObjectAttrFileName As String

    '***************************************
    '*　処理内容　：ファイルからデータを読込
    ' 入力パラメータ：
    ' lstus:  0: 配列データをセット
    '         1: 配列データを取り出し
    ' Data :  入出力を行う配列　
    '　出力パラメータ：
    ' 戻り値：=0　正常　<9999　エラー発生
    '*
    '***************************************
    Function PutData(ByVal lstus As Short, ByRef lStrbuf() As String, ByRef lPutno As Integer, Optional ByVal lFName As String = "") As Short
        Dim i As Integer
        Dim lRunno As Short
        'エラートラップセット
        On Error GoTo L0

        '処理ステータスを初期化
        PutData = DefFileOK

        If lstus = 0 Then

            If lFName = "" Then lFName = ObjectAttrFileName
            fnum = FreeFile()
            FileOpen(fnum, lFName, OpenMode.Input)
            lPutno = 0
            ' The first line is read before EOF is tested; each line grows the array by one slot,
            ' so lPutno ends as the line count.
            Do
                ReDim Preserve lStrbuf(lPutno)
                lStrbuf(lPutno) = LineInput(fnum)
                lPutno = lPutno + 1
            Loop While (EOF(fnum) = False)
            FileClose(fnum)
        ElseIf lstus = 1 Then
            If lFName = "" Then
                lFName = ObjectAttrFileName
            End If
            fnum = FreeFile()
            FileOpen(fnum, lFName, OpenMode.Output)
            For i = 0 To lPutno - 1
                PrintLine(fnum, lStrbuf(i))
            Next
            FileClose(fnum)
            ReDim lStrbuf(0)
        End If
        Exit Function
L0:
        FileClose(fnum)
        ReDim lStrbuf(0)
        lPutno = Err.Number
        PutData = DefFileNG
        Err.Clear()
    End Function

    ''' <summary>
    ''' True while SetData's file is open between calls; it is reset at end of file or on error, so
    ''' the next call opens the file again.
    ''' </summary>
    Dim Start As Boolean
    Public Function SetData(ByRef ldat() As Object, ByRef lcnt As Integer, Optional ByVal lFName As String = "") As Short
        Dim set_str As String = ""
        'エラートラップセット
        On Error GoTo L0

        '処理ステータスを初期化
        SetData = DefFileOK
        SetData = False


        '処理ステータスを初期化
        SetData = DefFileOK

        If lFName = "" And Not Start Then
            lFName = ObjectAttrFileName

            fnum = FreeFile()
            FileOpen(fnum, lFName, OpenMode.Input)
            Start = True
        End If

        ' A file name passed while Start is True is ignored, and reading continues from the file
        ' already open.
        If lFName <> "" And Not Start Then
            fnum = FreeFile()
            FileOpen(fnum, lFName, OpenMode.Input)
            Start = True
        End If

        Do
            Input(fnum, set_str)
            If SetData = DefFileOK Then
                ' On the first field of a record an empty field returns 99 at once, and a field
                ' containing "ret" in any case sets 99, so no later field is stored and the loop
                ' only skips ahead to the * marker.
                If lcnt = 0 Then
                    If set_str = "" Then
                        SetData = DefRetLine
                        Exit Do 'リターンキーは無視
                    End If
                    If InStr(LCase(set_str), "ret") <> 0 Then
                        SetData = DefFileEOF
                        SetData = DefRetLine
                    Else
                        ldat(lcnt) = set_str
                        lcnt = lcnt + 1
                        ReDim Preserve ldat(lcnt)
                    End If
                Else
                    ldat(lcnt) = set_str
                    lcnt = lcnt + 1
                    ReDim Preserve ldat(lcnt)
                End If
            End If
        Loop While set_str <> DefEndMake

        ' lcnt counted every stored field including *, so subtracting 2 leaves the index of the
        ' last field before it: A,B,* gives 3, then 1. When lcnt started at 0, both 99 paths leave
        ' it at -2.
        lcnt = lcnt - 2

        ' End of file returns 62 in place of any 99 and closes the file.
        If EOF(fnum) Then
            FileClose(fnum)
            Start = False
            SetData = DefFileEOF
        End If
        Exit Function
L0:
        FileClose(fnum)
        Start = False
        lcnt = Err.Number
        SetData = DefFileNG
        Err.Clear()
    End Function

End Class
