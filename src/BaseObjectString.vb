' Keeps the program's message-box texts and applies per-form display settings read from a record
' file. BaseInitila fills the normal and error message tables with built-in texts and points the
' shared ObjAttr reader at a file in the application directory. SetObjct then pulls records from
' that reader one at a time and dispatches on each record's type field. Control records find a
' control on the given form by name and optional index and set its caption, text, font or panels;
' message records overwrite a table slot, so file contents can replace the built-in texts.
' SetDefMessage, SetDefErrMessage and SetMessage show a text in a message box, add it to PULog, or
' both. The tables, their counters and the reader are module-level state shared by every caller,
' so BaseInitila has to run before the other routines.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module BaseObjectString

    ''' <summary>
    ''' Record type codes, held in field 0 of each record. SetObjct uses them to choose which
    ''' routine applies the record. DefNone records are read and ignored. DefLabel has no case of
    ''' its own, so it reaches SetLabelControl through Case Else, together with any code not listed
    ''' here, for example 14.
    ''' </summary>
    Private Const DefNone As Short = 0
    Private Const DefBase As Short = 1

    Private Const DefLabel As Short = 2

    Private Const DefText As Short = 3

    Private Const DefNmalMsg As Short = 4
    Private Const DefErrMsg As Short = 5

    Private Const DefMenuItem As Short = 6


    Private Const DefMDIBase As Short = 7
    Private Const DefTabStrip As Short = 8
    Private Const DefListBox As Short = 9
    Private Const DefPicture As Short = 10
    Private Const DefFlexGrid As Short = 11
    Private Const DefPrinter As Short = 12
    Private Const DefStatBar As Short = 13

    ''' <summary>
    ''' Return codes of ObjAttr.SetData as SetObjct reads them. Any value below DefRetLine means
    ''' ldat holds a record to apply. DefFileEOF is below that limit, so the record that comes with
    ''' it is applied before reading stops. DefFileNG stops reading and writes a log entry.
    ''' </summary>
    Private Const DefFileOK As Short = 0
    Private Const DefFileNG As Short = 999

    Private Const DefRetLine As Short = 99

    Private Const DefFileEOF As Short = 62

    ''' <summary>
    ''' Field positions inside ldat for control records: 0 type, 1 control name, 2 control index
    ''' (empty for no index), 3 caption or text, 4 font name, 5 font size, 6 character set. Each
    ''' routine applies a field only when lcnt is at least that position. For example, lcnt = 5 sets
    ''' caption, font name and font size but leaves the character set alone.
    ''' </summary>
    Private Const DefObjType As Short = 0
    Private Const DefObjName As Short = 1
    Private Const DefIndex As Short = 2
    Private Const DefCaption As Short = 3
    Private Const DefFontName As Short = 4
    Private Const DefFontSize As Short = 5
    Private Const DefCharSet As Short = 6

    ''' <summary>
    ''' These positions overlap on purpose with those above. Menu records carry their visibility in
    ''' slot 4, the slot other records use for the font name. Tab strip and list box records carry
    ''' their extra number in slot 7.
    ''' </summary>
    Private Const DefVisible As Short = 4
    Private Const DefTabIndex As Short = 7

    Private Const DefDataIndex As Short = 7

    ''' <summary>
    ''' Field layout of a status bar record, slots 3 to 12. SetStatBarControl applies none of them
    ''' unless lcnt reaches DefPanelIndex, so every such record has to carry all thirteen fields, 0
    ''' through 12.
    ''' </summary>
    Private Const DefPanelKey As Short = 3
    Private Const DefPanelText As Short = 4
    Private Const DefToolText As Short = 5
    Private Const DefAlignment As Short = 6
    Private Const DefStyle As Short = 7
    Private Const DefAutoSize As Short = 8
    Private Const DefPFontName As Short = 9
    Private Const DefPFontSize As Short = 10
    Private Const DefPCharSet As Short = 11
    Private Const DefPanelIndex As Short = 12

    ''' <summary>
    ''' Field layout of a message record: slot 1 is the table code, slot 2 the text, and slots 3 and
    ''' 4 the two MsgBoxStyle values. They share positions with name, index, caption and font name
    ''' in control records, and only the type in slot 0 tells the two kinds apart.
    ''' </summary>
    Private Const DefCodeNo As Short = 1
    Private Const DefStrMessage As Short = 2
    Private Const DefCmdAttr1 As Short = 3
    Private Const DefCmdAttr2 As Short = 4

    ''' <summary>
    ''' Public indexes into ErrMsg. A value n is the slot filled by the nth SetErrMsg call in
    ''' InitialMessage, so each constant and that call order have to stay in step.
    ''' </summary>
    Public Const DefRSBreak As Short = 1
    Public Const DefCmdFileReadErr As Short = 2
    Public Const DefCmdFileWriteErr As Short = 3
    Public Const DefItemOver As Short = 4
    Public Const DefRBufOverFlrow As Short = 5
    Public Const DefRcveTimeout As Short = 8
    Public Const DefRSSendErr As Short = 9
    Public Const DefCmdSetErr As Short = 10
    Public Const DefNoCmdFile As Short = 11
    Public Const DefLogMaxErr As Short = 12
    Public Const DefLogReadErr As Short = 13
    Public Const DefLogWriteErr As Short = 14
    Public Const DefPortOpenErr As Short = 15
    Public Const DefPortCloseErr As Short = 16
    Public Const DefPasswordErr As Short = 17
    Public Const DefTestStartErr As Short = 18
    Public Const DefCommandErr As Short = 19
    Public Const DefSettingErr As Short = 20
    Public Const DefDataSaveErr As Short = 21
    Public Const DefGraphSaveErr As Short = 22
    Public Const DefGraphLoadErr As Short = 23
    Public Const DefSettingLoadErr As Short = 24
    Public Const DefSettingSaveErr As Short = 25
    Public Const DefOverDrawMaxErr As Short = 26
    Public Const DefOverDrawSaveErr As Short = 27
    Public Const DefOverDrawLoadErr As Short = 28
    Public Const DefrmTotalDataSaveErr As Short = 29
    Public Const DefrmTotalDataLoadErr As Short = 30
    Public Const DefPickupSaveErr As Short = 31
    Public Const DefPickupLoadErr As Short = 32
    Public Const DefSystemSaveErr As Short = 33
    Public Const DefSystemLoadErr As Short = 34
    Public Const DefVBSystemErr As Short = 35

    ''' <summary>
    ''' Public indexes into NomalMsg. A value n is the slot filled by the nth SetNomalMsg call in
    ''' InitialMessage, as the trailing comments there show. Inserting or removing a call shifts the
    ''' text behind every later constant.
    ''' </summary>
    Public Const DefPortOnLine As Short = 1
    Public Const DefPortOffLine As Short = 2
    Public Const DefFullSpecOnly As Short = 3
    Public Const DefPasswordIn1 As Short = 4
    Public Const DefPasswordIn2 As Short = 5
    Public Const DefFullSpecOn As Short = 6
    Public Const DefClipbordCopy As Short = 7
    Public Const DefNoSaveData As Short = 8
    Public Const DefEndProgram As Short = 9
    Public Const DefMsgGraphCopy As Short = 10
    Public Const DefNoData As Short = 11
    Public Const DefSendSetting As Short = 12
    Public Const DefSampleOver As Short = 13
    Public Const DefTestIt As Short = 14
    Public Const DefNotPTest As Short = 15
    Public Const DefRegistData As Short = 16
    Public Const DefMsgManualStop As Short = 17
    Public Const DefMsgEMSStop As Short = 18
    Public Const DefMsgLimitSW1On As Short = 19
    Public Const DefMsgLimitSW2On As Short = 20
    Public Const DefSampleMax As Short = 21
    Public Const DefNoDataFile As Short = 22
    Public Const DefrmDispChangeCellCH As Short = 23
    Public Const DefNoRegistData As Short = 24
    Public Const DefRegistOver As Short = 25
    Public Const DefProgramEnd As Short = 26
    Public Const DefPrevInstance1 As Short = 27
    Public Const DefPrevInstance2 As Short = 28
    Public Const DefProgramStart As Short = 29
    Public Const DefCF_Edition As Short = 30
    Public Const DefDL_Edition As Short = 31
    Public Const DefFS_Edition As Short = 32
    Public Const DefSaveFSData As Short = 33
    Public Const DefLoadFSData As Short = 34
    Public Const DefPPeakBreak As Short = 35
    Public Const DefNPeakAPeak As Short = 36
    Public Const DefTriggerPoint As Short = 37
    Public Const DefReturnPoint As Short = 38
    Public Const DefTsetCount As Short = 39
    Public Const DefMsgRecvCond As Short = 40
    Public Const DefMsgSendCond As Short = 41
    Public Const DefMsgLoadCond As Short = 42
    Public Const DefMsgSaveCond As Short = 43
    Public Const DefStatusStr As Short = 44
    Public Const DefOutPutReat As Short = 45
    Public Const DefTestUnit As Short = 46
    Public Const DefLoadCellFS As Short = 47
    Public Const DefCompForce As Short = 48
    Public Const DefCompDispl As Short = 49
    Public Const DefTrggerSorce As Short = 50
    Public Const DefTrggerForce As Short = 51
    Public Const DefTrggerDispl As Short = 52
    Public Const DefChkYes As Short = 53
    Public Const DefChkNo As Short = 54
    Public Const DefMsgProjctFile As Short = 55
    Public Const DefMsgOverWrite1 As Short = 56
    Public Const DefMsgOverWrite2 As Short = 57
    Public Const DefMsgCSVFile As Short = 58
    Public Const DefMsgSaveList As Short = 59
    Public Const DefMsgLoadList As Short = 60
    Public Const DefMsgTestWait As Short = 61
    Public Const DefMsgNowTest As Short = 62
    Public Const DefMsgStandTest As Short = 63
    Public Const DefMsgTestMode As Short = 64
    Public Const DefMsgOverdrawNo As Short = 65
    Public Const DefMsgFilePath As Short = 66
    Public Const DefMsgFileName As Short = 67
    Public Const DefMsgDrawColor As Short = 68
    Public Const DefMsgForceItem As Short = 69
    Public Const DefMsgDisplItem As Short = 70
    Public Const DefMsgTimeItem As Short = 71
    Public Const DefMsgCountResult As Short = 72
    Public Const DefMsgResultMax As Short = 73
    Public Const DefMsgResultMin As Short = 74
    Public Const DefMsgResultDiff As Short = 75
    Public Const DefMsgResultAvr As Short = 76
    Public Const DefMsgResultDiv As Short = 77
    Public Const DefMsgResultCvp As Short = 78
    Public Const DefMsgChangeUnit1 As Short = 79
    Public Const DefMsgChangeUnit2 As Short = 80
    Public Const DefMsgResultItem As Short = 81
    Public Const DefMsgResultMaru As Short = 82
    Public Const DefMsgResultBatu As Short = 83

    ''' <summary>
    ''' Values for the option argument of the three display functions, compared after Trim. The
    ''' empty string selects both the message box and the log. Any other string selects neither.
    ''' </summary>
    Public Const DefMsgOption As String = "msg"
    Public Const DefLogOption As String = "log"

    ''' <summary>
    ''' One table entry: the text plus two MsgBoxStyle values. They are added together when shown,
    ''' typically a button set and an icon.
    ''' </summary>
    Public Structure MsgAttrItem
        Dim StrMessage As String
        Dim CmdAttr1 As Short
        Dim CmdAttr2 As Short
    End Structure

    ''' <summary>
    ''' NomalMsgCnt is set to zero by BaseInitila and changes afterwards only when SetNomalMessage
    ''' enlarges the table. It therefore stays 0 after InitialMessage even though 83 entries are
    ''' filled, so it is not a count of loaded messages.
    ''' </summary>
    Public NomalMsgCnt As Short
    Public NomalMsg() As MsgAttrItem
    Public ErrMsgCnt As Short
    ''' <summary>
    ''' Until BaseInitila runs, this table has bounds 0 to 34 and every entry is empty.
    ''' InitialMessage later sizes it to 0 to 35.
    ''' </summary>
    Public ErrMsg(34) As MsgAttrItem
    ''' <summary>
    ''' A single reader shared by every SetObjct call. BaseInitila sets its file name, and SetObjct
    ''' pulls records from it through SetData.
    ''' </summary>
    Private ObjAttr As ClsCSVLineInput = New ClsCSVLineInput

    Public Sub BaseInitila(Optional ByVal lFn As String = "")

        ' Both counters restart at zero. The one-element ReDims below are then replaced by
        ' InitialMessage's full-size tables.
        NomalMsgCnt = 0
        ErrMsgCnt = 0

        ReDim NomalMsg(NomalMsgCnt)
        ReDim ErrMsg(ErrMsgCnt)

        ' Reloads every built-in text, which replaces any text loaded earlier from file records.
        ' Message overrides therefore have to be loaded by SetObjct after this call, not before.
        Call InitialMessage()

        ' The file name is taken relative to the executable's folder. With the default empty lFn,
        ' the stored name is just the folder followed by a backslash.
        ObjAttr.ObjectAttrFileName = My.Application.Info.DirectoryPath & "\" & lFn

    End Sub

    ''' <summary>
    ''' Applies records from ObjAttr to lbaseObj until the reader signals its last record or a
    ''' failure, and returns that last SetData code: DefFileEOF (62) after a normal finish, or
    ''' DefFileNG (999) after a failure. lFName reaches SetData only on the first read. Both the
    ''' form and the message tables are changed as a side effect.
    ''' </summary>
    Function SetObjct(ByVal lbaseObj As Object, Optional ByVal lFName As String = "") As Short
        Dim wObjName As String = ""
        Dim ldat() As Object
        Dim lcnt As Integer
        Dim wObjType As Short
        Dim wRet As Short

        ' When GFlg.Debug is 0, errors are caught and skipped; any other value lets them surface.
        ' An error raised inside one of the Set routines below, such as a control that lacks a
        ' property, resumes at the statement after that routine's call in this function. The
        ' remaining fields of that record are then dropped, but the loop goes on with the next
        ' record.
        If GFlg.Debug = 0 Then
            On Error GoTo Err_Exit
        End If

        If TypeOf lbaseObj Is System.Windows.Forms.Form Then
        End If

        ' The loop has no counter. It ends only when SetData returns DefFileEOF or DefFileNG.
        Do
            ' Hands SetData a fresh one-element array and a zero count on every pass.
            ReDim ldat(0)
            lcnt = 0

            wRet = ObjAttr.SetData(ldat, lcnt, lFName)
            ' Cleared after the first read, so later calls pass an empty name.
            lFName = ""

            ' Codes below 99 carry a record. DefFileNG is handled below, and every other code of
            ' 99 or more, for example 99 itself, skips dispatch and simply reads again.
            If wRet < DefRetLine Then
                ' Field 0 is converted to Short here. A record whose type field is not numeric
                ' raises an error, which goes to Err_Exit.
                wObjType = ldat(DefObjType)
                Select Case wObjType
                    Case DefNone
                    Case DefBase
                        ' wObjName is set only by base and MDI base records and keeps its value
                        ' for the records that follow. Control records are applied only when it
                        ' equals the form's name, so a file lists a form's base record before that
                        ' form's controls. Control records read before any base record are
                        ' compared against an empty name.
                        wObjName = ldat(DefObjName)
                        SetBaseControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefText
                        SetTextControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefMenuItem
                        SetMenuItemControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefNmalMsg
                        SetNomalMessage(ldat, lcnt)
                    Case DefErrMsg
                        SetErrMessage(ldat, lcnt)
                    Case DefMDIBase
                        wObjName = ldat(DefObjName)
                        SetMDIBaseControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefTabStrip
                        SetTabStripControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefListBox
                        SetListBoxControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefPicture
                        SetPictureControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefFlexGrid
                        SetFlexGridControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefStatBar
                        SetStatBarControl(lbaseObj, wObjName, ldat, lcnt)
                    Case DefPrinter
                        SetPrinterOnject(ldat, lcnt)
                    ' Besides DefLabel, any unlisted type code lands here and is treated as a
                    ' label record.
                    Case Else
                        SetLabelControl(lbaseObj, wObjName, ldat, lcnt)
                End Select
                ' The end signal comes together with a record, which is applied just above before
                ' the function returns 62.
                If wRet = DefFileEOF Then
                    Return wRet
                End If
            ElseIf wRet = DefFileNG Then
                ' Only the log receives this message, and it shows lcnt as the error number, so on
                ' failure SetData leaves its error code in lcnt.
                Call SetMessage("Error No." & CStr(lcnt), 0, DefLogOption)
                Exit Do
            End If

        Loop

        Return wRet

Err_Exit:
        ' Resumes at the statement after the one that failed. When the failure happened inside a
        ' called Set routine, that is the statement after the call in SetObjct.
        Resume Next
        Return wRet

    End Function
    ''' <summary>
    ''' Creates a new compatibility Printer object on each call and sets its font name and size from
    ''' fields 4 and 5. The object is local to this routine.
    ''' </summary>
    Private Sub SetPrinterOnject(ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim LPrinterOnject As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        If lcnt >= DefFontName Then
            ' VB6.FontChangeName returns a copy of the printer's font with only the name replaced.
            LPrinterOnject.Font = VB6.FontChangeName(LPrinterOnject.Font, ldat(DefFontName))
        End If
        If lcnt >= DefFontSize Then
            LPrinterOnject.FontSize = CShort(ldat(DefFontSize))
        End If

    End Sub

    ''' <summary>
    ''' Applies caption, font name, font size and character set to the form itself. This happens
    ''' only when the record's name, passed in from field 1, equals the form's Name. All property
    ''' access is late bound, so a form that lacks one of these properties raises an error, which
    ''' SetObjct's handler deals with.
    ''' </summary>
    Private Sub SetBaseControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then
            If lcnt >= DefCaption Then
                wFrmOnject.Caption = ldat(DefCaption)
            End If
            If lcnt >= DefFontName Then
                wFrmOnject.FontName = ldat(DefFontName)
            End If
            If lcnt >= DefFontSize Then
                wFrmOnject.FontSize = CShort(ldat(DefFontSize))
            End If
            If lcnt >= DefCharSet Then
                ' Character set is written through the Font object, while name and size above are
                ' written through the form's FontName and FontSize.
                wFrmOnject.Font.Charset() = CShort(ldat(DefCharSet))
            End If
        End If

        wFrmOnject = Nothing
    End Sub
    ''' <summary>
    ''' For MDI base records only the caption in field 3 is applied, and only when the record names
    ''' this form. Font fields are not used.
    ''' </summary>
    Private Sub SetMDIBaseControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then
            If lcnt >= DefCaption Then
                wFrmOnject.Caption = ldat(DefCaption)
            End If
        End If

        wFrmOnject = Nothing
    End Sub
    ''' <summary>
    ''' Handles label records and every other unlisted type. It walks the items that lbaseObj
    ''' enumerates and looks for the first one whose Name equals field 1. If field 2 is not empty,
    ''' the item's Index must also equal that number. That item gets caption, font name, size and
    ''' character set, limited by lcnt.
    ''' </summary>
    Private Sub SetLabelControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short

        wFrmOnject = lbaseObj

        ' lBaseName is the name from the last base record, so controls are searched only on the
        ' form that record named.
        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    ' An empty field 2 matches the first control with that name regardless of its
                    ' index. A value such as "3" matches only the item whose Index is 3. Reading
                    ' Index from a control that has none raises an error.
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        If lcnt >= DefCaption Then
                            DControl.Caption = ldat(DefCaption)
                        End If
                        If lcnt >= DefFontName Then
                            DControl.FontName = ldat(DefFontName)
                        End If
                        If lcnt >= DefFontSize Then
                            DControl.FontSize = CShort(ldat(DefFontSize))
                        End If
                        If lcnt >= DefCharSet Then
                            DControl.Font.Charset() = CShort(ldat(DefCharSet))
                        End If
                        ' Stops at the first matching control, so a record never changes more than
                        ' one control.
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub
    ''' <summary>
    ''' Same matching as SetLabelControl, but field 3 goes to the control's Text instead of its
    ''' Caption, and the font fields are applied the same way.
    ''' </summary>
    Private Sub SetTextControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then

                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        If lcnt >= DefCaption Then
                            DControl.Text = ldat(DefCaption)
                        End If
                        If lcnt >= DefFontName Then
                            DControl.FontName = ldat(DefFontName)
                        End If
                        If lcnt >= DefFontSize Then
                            DControl.FontSize = CShort(ldat(DefFontSize))
                        End If
                        If lcnt >= DefCharSet Then
                            DControl.Font.Charset() = CShort(ldat(DefCharSet))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Menu records find an item with the same name and index rules. They set its Caption from
    ''' field 3 and its Visible from field 4, the slot that other records use for the font name.
    ''' </summary>
    Private Sub SetMenuItemControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        If lcnt >= DefCaption Then
                            DControl.Caption = ldat(DefCaption)
                        End If
                        If lcnt >= DefVisible Then
                            ' Field 4 is converted to Boolean by late binding. Text such as "True"
                            ' or "False", or a number where 0 means hidden, is accepted. Any other
                            ' text raises an error.
                            DControl.Visible = ldat(DefVisible)
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' A tab strip record names the control and carries a tab number in field 7. The caption goes
    ''' to that tab, while the font fields apply to the whole control.
    ''' </summary>
    Private Sub SetTabStripControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short
        Dim wIndex As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        ' Field 7 is read before any lcnt check, so every tab strip record has to
                        ' carry at least eight fields. The number is used as given to index the
                        ' Tabs collection.
                        wIndex = CShort(ldat(DefDataIndex))
                        If lcnt >= DefCaption Then
                            DControl.Tabs(wIndex).Caption = ldat(DefCaption)
                        End If
                        If lcnt >= DefFontName Then
                            DControl.Font.Name = ldat(DefFontName)
                        End If
                        If lcnt >= DefFontSize Then
                            DControl.Font.Size = CShort(ldat(DefFontSize))
                        End If
                        If lcnt >= DefCharSet Then
                            DControl.Font.Charset() = CShort(ldat(DefCharSet))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Builds a list box's contents from a run of records. A record whose field 7 is 0 clears the
    ''' list and sets its font, and every record then appends its field 3 as a new item.
    ''' </summary>
    Private Sub SetListBoxControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short
        Dim wIndex As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        wIndex = CShort(ldat(DefDataIndex))
                        ' For example, records with field 7 equal to 0, 1 and 2 and captions "A",
                        ' "B" and "C" leave the list holding A, B, C. A later record with 0 starts
                        ' the list over. Any non-zero value only appends, and its number does not
                        ' choose the position.
                        If wIndex = 0 Then
                            DControl.Clear()
                            If lcnt >= DefFontName Then
                                DControl.FontName = ldat(DefFontName)
                            End If
                            If lcnt >= DefFontSize Then
                                DControl.FontSize = CShort(ldat(DefFontSize))
                            End If
                            If lcnt >= DefCharSet Then
                                DControl.Font.Charset() = CShort(ldat(DefCharSet))
                            End If
                        End If
                        If lcnt >= DefCaption Then
                            DControl.AddItem(ldat(DefCaption))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Picture records change only the font name, size and character set. Fields 3 and 7 are not
    ''' used.
    ''' </summary>
    Private Sub SetPictureControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        If lcnt >= DefFontName Then
                            DControl.FontName = ldat(DefFontName)
                        End If
                        If lcnt >= DefFontSize Then
                            DControl.FontSize = CShort(ldat(DefFontSize))
                        End If
                        If lcnt >= DefCharSet Then
                            DControl.Font.Charset() = CShort(ldat(DefCharSet))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Grid records set the font through the control's Font object instead of the FontName and
    ''' FontSize properties. The caption field is not used.
    ''' </summary>
    Private Sub SetFlexGridControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        If lcnt >= DefFontName Then
                            DControl.Font.Name = ldat(DefFontName)
                        End If
                        If lcnt >= DefFontSize Then
                            DControl.Font.Size = CShort(ldat(DefFontSize))
                        End If
                        If lcnt >= DefCharSet Then
                            DControl.Font.Charset() = CShort(ldat(DefCharSet))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Status bar records set one panel per record: key, text, tool tip, alignment, style and
    ''' auto-size from slots 3 to 8. They then set the bar's font from slots 9 to 11.
    ''' </summary>
    Private Sub SetStatBarControl(ByRef lbaseObj As Object, ByVal lBaseName As String, ByRef ldat() As Object, ByVal lcnt As Integer)

        Dim wFrmOnject As Object
        Dim DControl As Object
        Dim p_SetFlg As Short
        Dim wIndex As Short

        wFrmOnject = lbaseObj

        If lbaseObj.Name = lBaseName Then

            For Each DControl In lbaseObj
                p_SetFlg = 0
                If DControl.Name = ldat(DefObjName) Then
                    If ldat(DefIndex) <> "" Then
                        If DControl.Index = CShort(ldat(DefIndex)) Then
                            p_SetFlg = 1
                        End If
                    Else
                        p_SetFlg = 1
                    End If

                    If p_SetFlg = 1 Then
                        ' Unlike the other routines, nothing is applied field by field here. A
                        ' record shorter than thirteen fields (lcnt below 12) changes nothing,
                        ' even though its control matched.
                        If lcnt >= DefPanelIndex Then
                            wIndex = CShort(ldat(DefPanelIndex))
                            With DControl.Panels(wIndex)
                                .Key = ldat(DefPanelKey)
                                .Text = ldat(DefPanelText)
                                ' Addresses the same panel as the With block, through the full
                                ' expression.
                                DControl.Panels(wIndex).ToolTipText = ldat(DefToolText)
                                .Alignment = CShort(ldat(DefAlignment))
                                .Style = CShort(ldat(DefStyle))
                                .AutoSize = CShort(ldat(DefAutoSize))
                            End With
                            ' The font belongs to the whole bar, so each panel record sets it
                            ' again, and the last record processed wins.
                            DControl.Font.Name = ldat(DefPFontName)
                            DControl.Font.Size = CShort(ldat(DefPFontSize))
                            DControl.Font.Charset() = CShort(ldat(DefPCharSet))
                        End If
                        Exit For
                    End If

                End If
            Next DControl
        End If

        wFrmOnject = Nothing
    End Sub

    ''' <summary>
    ''' Stores one message record into NomalMsg at the code in field 1. Text and the two styles are
    ''' written only when lcnt reaches their slots. Fields a record leaves out keep what the slot
    ''' already held, for example the built-in value from InitialMessage.
    ''' </summary>
    Private Sub SetNomalMessage(ByRef ldat() As Object, ByVal lcnt As Integer)
        Dim wIndex As Short

        wIndex = ldat(DefCodeNo)
        ' Codes of zero or below are ignored, so slot 0 is never written from a file.
        If 0 < wIndex Then
            ' The table grows only when a code lies past its upper bound, and NomalMsgCnt then
            ' records that code. ReDim Preserve keeps the entries up
            ' to the new upper bound.
            If UBound(NomalMsg) < wIndex Then
                NomalMsgCnt = wIndex
                ReDim Preserve NomalMsg(NomalMsgCnt)
            End If
            ' For example, with the table at upper bound 83, code 12 overwrites the built-in text
            ' in slot 12. Code 90 first grows the table to 90 and sets NomalMsgCnt to 90, leaving
            ' slots 84 to 89 empty.
            With NomalMsg(wIndex)
                If lcnt >= DefStrMessage Then
                    .StrMessage = ldat(DefStrMessage)
                End If
                If lcnt >= DefCmdAttr1 Then
                    .CmdAttr1 = ldat(DefCmdAttr1)
                End If
                If lcnt >= DefCmdAttr2 Then
                    .CmdAttr2 = ldat(DefCmdAttr2)
                End If
            End With
        End If

    End Sub
    ''' <summary>
    ''' Same as SetNomalMessage but for ErrMsg: codes of zero or below are ignored, and slots are
    ''' written only up to lcnt.
    ''' </summary>
    Private Sub SetErrMessage(ByRef ldat() As Object, ByVal lcnt As Integer)
        Dim wIndex As Short

        wIndex = ldat(DefCodeNo)
        If 0 < wIndex Then
            ' For example, after InitialMessage the upper bound is 35. Code 40 grows the table to
            ' 40 and sets ErrMsgCnt to 40, while code 20 only overwrites slot 20.
            If UBound(ErrMsg) < wIndex Then
                ErrMsgCnt = wIndex
                ReDim Preserve ErrMsg(ErrMsgCnt)
            End If
            With ErrMsg(wIndex)
                If lcnt >= DefStrMessage Then
                    .StrMessage = ldat(DefStrMessage)
                End If
                If lcnt >= DefCmdAttr1 Then
                    .CmdAttr1 = ldat(DefCmdAttr1)
                End If
                If lcnt >= DefCmdAttr2 Then
                    .CmdAttr2 = ldat(DefCmdAttr2)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Set the default common message
    ''' </summary>
    ''' <param name="lno">message number</param>
    ''' <param name="lOptionFlg">
    ''' msg: Use message box
    ''' log: Add log
    ''' </param>
    Function SetDefMessage(ByVal lno As Short, Optional ByVal lOptionFlg As String = "") As Short
        Dim wAtr As Short

        ' The function returns this 0 when no message box is shown.
        wAtr = 0

        ' Code 3 (DefFullSpecOnly) is suppressed entirely unless bolStarting is set. Neither box
        ' nor log is used, and the function returns 0.
        If lno = 3 AndAlso Not bolStarting Then
            Exit Function
        End If
        ' With an empty option or "msg" the box is shown, and with an empty option or "log" the
        ' text is logged. Both checks run, so an empty option does both, box first. lno has to lie
        ' within NomalMsg's bounds, or indexing raises an error.
        Select Case Trim(lOptionFlg)
            Case DefMsgOption, ""
                ' The two stored styles are added together. For example, DefEndProgram stores
                ' YesNo (4) and Question (32), so the box gets 36 and returns Yes (6) or No (7),
                ' which is passed back to the caller.
                wAtr = MsgBox(NomalMsg(lno).StrMessage, NomalMsg(lno).CmdAttr1 + NomalMsg(lno).CmdAttr2)
        End Select
        Select Case Trim(lOptionFlg)
            Case DefLogOption, ""
                ' When PULog.AddItem returns True, the text of error 12 (DefLogMaxErr) is added as
                ' a second log entry.
                If PULog.AddItem(NomalMsg(lno).StrMessage) Then
                    PULog.AddItem(ErrMsg(DefLogMaxErr).StrMessage)
                End If
        End Select

        Return wAtr
    End Function

    ''' <summary>
    ''' Set the default common Error message
    ''' </summary>
    ''' <param name="lno">message number</param>
    Function SetDefErrMessage(ByVal lno As Short, Optional ByVal lOptionFlg As String = "") As Short
        ' wAtr starts at 0, so that is returned when only the log is used.
        Dim wAtr As Short

        ' Works like SetDefMessage, but reads ErrMsg and has no suppressed code. lno has to lie
        ' within ErrMsg's bounds.
        Select Case Trim(lOptionFlg)
            Case DefMsgOption, ""
                ' Error entries mostly store OkOnly (0) and Critical (16), so the box gets 16.
                ' Entry 11 stores YesNo and Question, so its result can be Yes or No.
                wAtr = MsgBox(ErrMsg(lno).StrMessage, ErrMsg(lno).CmdAttr1 + ErrMsg(lno).CmdAttr2)
        End Select
        Select Case Trim(lOptionFlg)
            Case DefLogOption, ""
                ' Logging follows the same rule as SetDefMessage: if AddItem returns True, the
                ' DefLogMaxErr text follows the message.
                If PULog.AddItem(ErrMsg(lno).StrMessage) Then
                    PULog.AddItem(ErrMsg(DefLogMaxErr).StrMessage)
                End If
        End Select

        Return wAtr
    End Function

    ''' <summary>
    ''' Display any message
    ''' </summary>
    ''' <param name="lstr">message string</param>
    ''' <param name="lAtt">Command Attribute</param>
    Function SetMessage(ByVal lstr As String, Optional ByVal lAtt As Short = 0, Optional ByVal lOptionFlg As String = "") As Short
        ' Shows caller-supplied text instead of a table entry. lAtt is passed straight to MsgBox
        ' as its style, and the default 0 gives a plain OK box with no icon.
        Dim wAtr As Short

        Select Case Trim(lOptionFlg)
            Case DefMsgOption, ""
                wAtr = MsgBox(lstr, lAtt)
            Case Else

        End Select
        Select Case Trim(lOptionFlg)
            Case DefLogOption, ""
                ' This relies on ErrMsg(12) being filled, which holds once BaseInitila has run.
                If PULog.AddItem(lstr) Then
                    PULog.AddItem(ErrMsg(DefLogMaxErr).StrMessage)
                End If
        End Select

        ' Returns the MsgBox result, or 0 when the option was "log".
        Return wAtr
    End Function

    ''' <summary>
    ''' Increments the caller's counter and then fills that slot. A counter starting at 0 therefore
    ''' fills slot 1 first, and slot 0 stays empty. The ByRef argument lets consecutive calls
    ''' advance through the table.
    ''' </summary>
    Private Sub SetNomalMsg(ByRef lno As Short, ByVal lstr As String, ByVal lAtr1 As Short, ByVal lAtr2 As Short)

        lno = lno + 1

        With NomalMsg(lno)
            .StrMessage = lstr
            .CmdAttr1 = lAtr1
            .CmdAttr2 = lAtr2
        End With

    End Sub

    ''' <summary>
    ''' Same pre-increment scheme as SetNomalMsg, applied to ErrMsg.
    ''' </summary>
    Private Sub SetErrMsg(ByRef lno As Short, ByVal lstr As String, ByVal lAtr1 As Short, ByVal lAtr2 As Short)

        lno = lno + 1

        With ErrMsg(lno)
            .StrMessage = lstr
            .CmdAttr1 = lAtr1
            .CmdAttr2 = lAtr2
        End With

    End Sub

    ''' <summary>
    ''' Sizes both tables and fills them in call order. The nth call after a counter reset fills
    ''' slot n, which is what ties each public constant to its text. NomalMsgCnt and ErrMsgCnt are
    ''' not changed here.
    ''' </summary>
    Private Sub InitialMessage()
        Dim wCnt1 As Short

        ' Upper bounds 83 and 35 match the number of calls below, so the last call of each list
        ' lands on the last slot. Adding a call without raising the bound makes that call fail on
        ' indexing.
        ReDim NomalMsg(83)
        ReDim ErrMsg(35)

        ' Starting at 0 makes the first call fill slot 1, matching DefPortOnLine = 1.
        wCnt1 = 0
        Call SetNomalMsg(wCnt1, "online communication port", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                             'DefPortOnLine                 =   1
        Call SetNomalMsg(wCnt1, "off-line communication port", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                           'DefPortOffLine                =   2
        Call SetNomalMsg(wCnt1, "This feature is only available in Full specs edition", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                  'DefFullSpecOnly               =   3
        Call SetNomalMsg(wCnt1, "Please enter the six digit number.", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                    'DefPasswordIn1                =   4
        Call SetNomalMsg(wCnt1, "Input password", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefPasswordIn2                =   5
        Call SetNomalMsg(wCnt1, "will be running this edition only Full specs", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                           'DefFullSpecOn                 =   6
        Call SetNomalMsg(wCnt1, "copy to clipboard.", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                     'DefClipbordCopy               =   7
        Call SetNomalMsg(wCnt1, "there is unsaved data. Do you want to save?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                'DefNoSaveData                 =   8
        Call SetNomalMsg(wCnt1, "Do you want to exit the program?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                            'DefEndProgram                 =   9
        Call SetNomalMsg(wCnt1, "copy the chart to the clipboard.", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                      'DefMsgGraphCopy               =  10

        Call SetNomalMsg(wCnt1, "There is no tset data. ", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                            'DefNoData                     =  11
        Call SetNomalMsg(wCnt1, "Do you want to send the set to stand?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                       'DefSendSetting                =  12
        Call SetNomalMsg(wCnt1, "You are over the maximum number of samples. Max:", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                       'DefSampleOver                 =  13
        Call SetNomalMsg(wCnt1, "Do you want to test?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                                        'DefTestIt                     =  14
        Call SetNomalMsg(wCnt1, "Unable to start tset.", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                   'DefNotPTest                   =  15

        Call SetNomalMsg(wCnt1, "Do you want to register the data?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                           'DefRegistData                 =  16
        Call SetNomalMsg(wCnt1, "Manual Stop", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                             'DefMsgManualStop              =  17
        Call SetNomalMsg(wCnt1, "Emergency Stop", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                          'DefMsgEMSStop                 =  18
        Call SetNomalMsg(wCnt1, "On a limit switch1", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                      'DefMsgLimitSW1On              =  19
        Call SetNomalMsg(wCnt1, "On a limit switch2", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                      'DefMsgLimitSW2On              =  20
        Call SetNomalMsg(wCnt1, "over the number of sample data", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                          'DefSampleMax                  =  21
        Call SetNomalMsg(wCnt1, "There is no data file. ", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                                'DefNoDataFile                 =  22
        Call SetNomalMsg(wCnt1, "Is the Loadcell channel changed?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                            'DefrmDispChangeCellCH         =  23
        Call SetNomalMsg(wCnt1, "There is no registered data. ", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                          'DefNoRegistData               =  24
        Call SetNomalMsg(wCnt1, "exceeded the number registered.", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                         'DefRegistOver                 =  25

        Call SetNomalMsg(wCnt1, "Program end", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                           'DefProgramEnd                 =  26
        Call SetNomalMsg(wCnt1, "program is already running.", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                             'DefPrevInstance1              =  27
        Call SetNomalMsg(wCnt1, "Do you want to run the program?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                             'DefPrevInstance2              =  28
        Call SetNomalMsg(wCnt1, "Start Program", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                         'DefProgramStart               =  29

        Call SetNomalMsg(wCnt1, "CF edition", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                'DefCF_Edition                 =  30
        Call SetNomalMsg(wCnt1, "Free download Edition", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                     'DefDL_Edition                 =  31
        Call SetNomalMsg(wCnt1, "Full specs edition", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefFS_Edition                 =  32

        Call SetNomalMsg(wCnt1, "save waveform data", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefSaveFSData                 =  33
        Call SetNomalMsg(wCnt1, "read waveform data", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefLoadFSData                 =  34

        Call SetNomalMsg(wCnt1, "+peak/break", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefPPeakBreak                          =  35
        Call SetNomalMsg(wCnt1, "-peak/Apeak", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefNPeakAPeak                          =  36
        Call SetNomalMsg(wCnt1, "trigger point", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                         'DefTriggerPoint                        =  37
        Call SetNomalMsg(wCnt1, "Return point", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                          'DefReturnPoint                         =  38
        Call SetNomalMsg(wCnt1, "TsetCount", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                             'DefTsetCount                           =  39

        Call SetNomalMsg(wCnt1, "getting conditions", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefMsgRecvCond                         =  40
        Call SetNomalMsg(wCnt1, "conditions in transit", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefMsgSendCond                         =  41
        Call SetNomalMsg(wCnt1, "Load Conditions", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefMsgLoadCond                         =  42
        Call SetNomalMsg(wCnt1, "Save Conditions", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefMsgSaveCond                         =  43
        Call SetNomalMsg(wCnt1, "status", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                'DefStatusStr                           =  44
        Call SetNomalMsg(wCnt1, "output rate", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                           'DefOutPutReat                          =  45
        Call SetNomalMsg(wCnt1, "test unit", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                             'DefTestUnit                            =  46

        Call SetNomalMsg(wCnt1, "Load cell FS", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                          'DefLoadCellFS                          =  47
        Call SetNomalMsg(wCnt1, "Comparator Force value", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                'DefCompForce                           =  48
        Call SetNomalMsg(wCnt1, "Comparator displacement value", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                         'DefCompDispl                           =  49
        Call SetNomalMsg(wCnt1, "Trigger source", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefTrggerSorce                         =  50
        Call SetNomalMsg(wCnt1, "trigger Force value", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                   'DefTrggerForce                         =  51
        Call SetNomalMsg(wCnt1, "trigger displacement values", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                           'DefTrggerDispl                         =  52

        Call SetNomalMsg(wCnt1, "Yes", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                   'DefChkYes                              =  53
        Call SetNomalMsg(wCnt1, "No", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                    'DefChkNo                               =  54

        Call SetNomalMsg(wCnt1, "Project file", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                          'DefMsgProjctFile                       =  55
        Call SetNomalMsg(wCnt1, "files with the same name already exists.", MsgBoxStyle.OkOnly, MsgBoxStyle.Exclamation)                                'DefMsgOverWrite1                       =  56
        Call SetNomalMsg(wCnt1, "Do you want to overwrite the file?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                          'DefMsgOverWrite2                       =  57

        Call SetNomalMsg(wCnt1, "CSV File", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                              'DefMsgCSVFile                          =  58
        Call SetNomalMsg(wCnt1, "Saving registration list", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                              'DefMsgSaveList                         =  59
        Call SetNomalMsg(wCnt1, "read registration list", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                'DefMsgLoadList                         =  60

        Call SetNomalMsg(wCnt1, "standby", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgTestWait                         =  61
        Call SetNomalMsg(wCnt1, "Testing", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgNowTest                          =  62
        Call SetNomalMsg(wCnt1, "TESTING", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgStandTest                        =  63

        Call SetNomalMsg(wCnt1, "TEST MODE", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                             'DefMsgTestMode                         =  64
        Call SetNomalMsg(wCnt1, "No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                   'DefMsgOverdrawNo                       =  65
        Call SetNomalMsg(wCnt1, "File Path", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                             'DefMsgFilePath                         =  66
        Call SetNomalMsg(wCnt1, "File Name", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                             'DefMsgFileName                         =  67
        Call SetNomalMsg(wCnt1, "Draw Color", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                            'DefMsgDrawColor                        =  68
        Call SetNomalMsg(wCnt1, "Force", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                  'DefMsgForceItem                        =  69
        Call SetNomalMsg(wCnt1, "displacement", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                          'DefMsgDisplItem                        =  70
        Call SetNomalMsg(wCnt1, "time", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                  'DefMsgTimeItem                         =  71
        Call SetNomalMsg(wCnt1, "results", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgCountResult                      =  72
        Call SetNomalMsg(wCnt1, "maximum", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgResultMax                        =  73
        Call SetNomalMsg(wCnt1, "minimum", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                               'DefMsgResultMin                        =  74
        Call SetNomalMsg(wCnt1, "range detection", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                       'DefMsgResultDiff                       =  75
        Call SetNomalMsg(wCnt1, "average value", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                         'DefMsgResultAvr                        =  76
        Call SetNomalMsg(wCnt1, "standard deviation", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                    'DefMsgResultDiv                        =  77
        Call SetNomalMsg(wCnt1, "volatility (%)", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                        'DefMsgResultCvp                        =  78
        Call SetNomalMsg(wCnt1, "Data different from the unit of the load of present was read. ", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)    'DefMsgChangeUnit1                      =  79
        Call SetNomalMsg(wCnt1, "Do you want to change the units?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)                                            'DefMsgChangeUnit2                      =  80
        Call SetNomalMsg(wCnt1, "Sum", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                   'DefMsgResultItem                       =  81
        Call SetNomalMsg(wCnt1, "o", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                     'DefMsgResultMaru                       =  82
        Call SetNomalMsg(wCnt1, "x", MsgBoxStyle.OkOnly, MsgBoxStyle.Information)                                                                     'DefMsgResultBatu                       =  83

        ' The counter is reset so the error list also starts at slot 1.
        wCnt1 = 0
        Call SetErrMsg(wCnt1, "USB Connection Error", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "command file read error", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "file write error command", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Invalid number of items.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "receive buffer overflow", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        ' The sixth and seventh entries have no public constant in this module. DefRcveTimeout (8)
        ' continues with the eighth call.
        Call SetErrMsg(wCnt1, "cancel the sending process.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "time-out has occurred.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "receive time-out has occurred.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Error sending command", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "set the command error", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "no command file. Do you want to create?", MsgBoxStyle.YesNo, MsgBoxStyle.Question)
        ' This twelfth entry is the one the three display functions append to the log when
        ' PULog.AddItem returns True.
        Call SetErrMsg(wCnt1, "exceeded the maximum number of log data is registered.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "could not load the log file.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "could not save the log file.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "could not open communication port.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "communication port could not be closed.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Wrong password.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "start measurement error", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "command error", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "set error criteria", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "save data measurement error No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Error saving waveform data No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "waveform data read error No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "read error condition No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Save error condition No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "registered over overwriting", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Save Error register overwriting No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "read error overwriting Registration No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Error saving result list No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "read error Results No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "Error saving registration list No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "read error registration list No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "file system error No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        Call SetErrMsg(wCnt1, "file system read error No.", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)
        ' The thirty-fifth and last call fills ErrMsg(35), the slot named by DefVBSystemErr and
        ' the upper bound set above.
        Call SetErrMsg(wCnt1, "System Error (", MsgBoxStyle.OkOnly, MsgBoxStyle.Critical)

    End Sub


End Module
