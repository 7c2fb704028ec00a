' Shared helpers for the forms. They split the command line on slashes, check file names and paths
' for forbidden characters, drive two progress bars, range-check entered values, wait, print a
' screen capture, pad labels to a Shift_JIS byte width, set a window's topmost state, compare
' version strings, round away from zero and pick force-unit multipliers. The second module keeps
' print settings in the shared PrintVal structure and draws page titles and test-condition rows
' onto a Graphics surface through TextOut. The check functions return DefStrNoErr (0) on success
' and DefStrOnErr (-1) on error. The progress-bar routines expect a "max" call before any "set",
' because "set" clamps against the current maximum.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Module BaseOther

	''' <summary>
	''' Return codes shared by FileNameCheck, FilePathCheck and ValueRangeCheckJob.
	''' </summary>
	Private Const DefStrNoErr As Short = 0
	Private Const DefStrOnErr As Short = -1

    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' Returns system time in milliseconds; TimeWait measures elapsed time as the difference of two
    ''' readings.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As Integer

    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Used only by ScreenHardCopyJob to press and release Print Screen so the screen image lands
    ''' on the clipboard.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32.dll" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)

    Private Const VK_SNAPSHOT As Integer = &H2C
    Private Const VK_LMENU As Integer = &HA4
    Private Const KEYEVENTF_KEYUP As Integer = &H2
    Private Const KEYEVENTF_EXTENDEDKEY As Integer = &H1
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    ''' <summary>
    ''' Splits the raw command line into pieces that each start at a "/" and run to the next one.
    ''' The character just before each following slash is dropped and the rest is trimmed, so "/a x
    ''' /b" gives cmd(0) = "/a x", cmd(1) = "/b" and cc = 2. cc ends as the count of pieces, and cmd
    ''' always has one spare empty slot at index cc. With no slash, cc stays 0.
    ''' </summary>
    Public Sub CommandLineSet(ByRef cmd() As String, ByRef cc As Short)

        Dim pPtr As Short
        Dim pPtrOld As Short
        Dim tmpCmdStr As String

        cc = 0
        pPtr = 0
        pPtrOld = 0

        tmpCmdStr = Command()
        ' Starts the array with one slot; each stored piece grows it by one, keeping index cc
        ' valid for the next write.
        ReDim Preserve cmd(cc)

        Do
            pPtr = InStr(pPtr + 1, tmpCmdStr, "/")
            If (pPtr <> 0) And (pPtrOld = 0) Then
                pPtrOld = pPtr
            ElseIf (pPtr <> 0) And (pPtrOld <> 0) Then
                cmd(cc) = Trim(Mid(tmpCmdStr, pPtrOld, pPtr - pPtrOld - 1))
                cc = CShort(cc + 1)
                ReDim Preserve cmd(cc)
                pPtrOld = pPtr
            End If
            ' Runs in the same pass when InStr finds no further slash, storing the last piece from
            ' pPtrOld to the end.
            If (pPtr = 0) And (pPtrOld <> 0) Then
                cmd(cc) = Trim(Mid(tmpCmdStr, pPtrOld))
                cc = CShort(cc + 1)
                ReDim Preserve cmd(cc)
            End If
        Loop Until pPtr = 0

    End Sub

    ''' <summary>
    ''' Returns -1 if FName contains any of the nine listed characters and 0 otherwise, including
    ''' for an empty name. The loop stops at the first character found.
    ''' </summary>
    Public Function FileNameCheck(ByVal FName As String) As Short

        Dim ptr As Short
        Dim tmpStr As String

        FileNameCheck = DefStrNoErr
        tmpStr = ""

        If FName = "" Then Exit Function

        For ptr = 1 To 9
            Select Case ptr
                Case 1 : tmpStr = "*"
                Case 2 : tmpStr = "?"
                Case 3 : tmpStr = "\"
                Case 4 : tmpStr = "/"
                Case 5 : tmpStr = "|"
                Case 6 : tmpStr = "<"
                Case 7 : tmpStr = ">"
                Case 8 : tmpStr = ":"
                Case 9 : tmpStr = """"
            End Select

            If InStr(FName, tmpStr) > 0 Then
                FileNameCheck = DefStrOnErr
                Exit For
            End If
        Next ptr

    End Function

    ''' <summary>
    ''' Like FileNameCheck but allows "\" and ":", so a full path such as a drive and folders passes
    ''' while wildcard, pipe, angle-bracket, quote and forward-slash characters fail.
    ''' </summary>
    Public Function FilePathCheck(ByVal FName As String) As Short

        Dim ptr As Short
        Dim tmpStr As String

        FilePathCheck = DefStrNoErr
        tmpStr = ""

        If FName = "" Then Exit Function

        For ptr = 1 To 7
            Select Case ptr
                Case 1 : tmpStr = "*"
                Case 2 : tmpStr = "?"
                Case 3 : tmpStr = "/"
                Case 4 : tmpStr = "|"
                Case 5 : tmpStr = "<"
                Case 6 : tmpStr = ">"
                Case 7 : tmpStr = """"
            End Select

            If InStr(FName, tmpStr) > 0 Then
                FilePathCheck = DefStrOnErr
                Exit For
            End If
        Next ptr

    End Function
    ''' <summary>
    ''' Stat selects the action: "init" shows the bar, "max" sets the maximum and resets to 0, "set"
    ''' moves the bar and "false" resets and hides it. Any other Stat does nothing. str_Renamed,
    ''' when not empty, replaces the form caption on "init" and "set".
    ''' </summary>
    Public Sub ProgressBarSet(ByVal frmAbout As FrmAbout, ByVal Stat As String, Optional ByRef OwnerForm As Form = Nothing, Optional ByRef Val_Renamed As Single = 0, Optional ByRef str_Renamed As String = "")

        Select Case Stat
            Case "init"
                frmAbout.ProgBar.Visible = True
                If str_Renamed <> "" Then
                    frmAbout.Text = str_Renamed
                End If
            Case "max"
                frmAbout.ProgBar.Max = Val_Renamed
                frmAbout.ProgBar.Value = 0
            Case "set"
                ' Clamps to Max so the bar is not given a value above its range; because
                ' Val_Renamed is ByRef, the caller's variable is clamped too.
                If Val_Renamed > frmAbout.ProgBar.Max Then Val_Renamed = frmAbout.ProgBar.Max
                If str_Renamed <> "" Then
                    frmAbout.Text = str_Renamed
                End If
                frmAbout.ProgBar.Value = Val_Renamed
            Case "false"
                frmAbout.ProgBar.Value = 0
                frmAbout.ProgBar.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Same protocol as ProgressBarSet, but drives the default frmProgressBar instance and raises
    ''' or lowers the bar in z-order instead of changing a caption.
    ''' </summary>
    Public Sub ProgressBarSet2(ByVal Stat As String, Optional ByRef Val_Renamed As Single = 0)

        Select Case Stat
            Case "init"
                frmProgressBar.ProgBar.Visible = True
                frmProgressBar.ProgBar.BringToFront()
            Case "max"
                ' A maximum of zero or below becomes 1, and this is written back to the caller's
                ' variable.
                If Val_Renamed <= 0 Then
                    Val_Renamed = 1
                End If
                frmProgressBar.ProgBar.Max = Val_Renamed
                frmProgressBar.ProgBar.Value = 0
            Case "set"
                If Val_Renamed > frmProgressBar.ProgBar.Max Then Val_Renamed = frmProgressBar.ProgBar.Max
                frmProgressBar.ProgBar.Value = Val_Renamed
            Case "false"
                frmProgressBar.ProgBar.Value = 0
                frmProgressBar.ProgBar.Visible = False
                frmProgressBar.ProgBar.SendToBack()
        End Select

    End Sub

    '************************************************************************
    'Function   : ValueRangeCheckJob
    'Parameter  : SMax          - upper limit
    '           : SMin          - lower limit
    '           : CVal          - value to check
    '           : EStr          - message shown on error
    'Return     : 0             - OK
    '           : (-1)          - Error
    '************************************************************************
    Public Function ValueRangeCheckJob(ByVal SMax As Single, ByVal SMin As Single, ByVal CVal As Object, ByVal EStr As String) As Object

        Dim Res As Single

        ' The function returns Object holding 0 or -1. An empty CVal is an error. Otherwise CVal
        ' is converted to Single, which throws for non-numeric text, and checked inclusively
        ' against SMin..SMax. On error, EStr is shown through SetMessage with style 16.
        ValueRangeCheckJob = DefStrNoErr

        If CVal = "" Then
            ValueRangeCheckJob = DefStrOnErr
        Else
            Res = CType(CVal, Single)
            If (Res < SMin) Or (Res > SMax) Then ValueRangeCheckJob = DefStrOnErr
        End If

        If ValueRangeCheckJob = DefStrOnErr Then SetMessage(EStr, 16, "")

    End Function

    ''' <summary>
    ''' Busy-waits for Wtim tens of milliseconds while pumping window messages, so the UI keeps
    ''' responding. For example, Wtim = 5 returns once more than 50 ms have passed.
    ''' </summary>
    Public Sub TimeWait(ByVal Wtim As Integer)

        Dim TimeVal As Integer
        Dim CurTime As Integer
        Dim passTime As Integer

        TimeVal = Wtim * 10

        CurTime = timeGetTime()
        Do
            Application.DoEvents()
            passTime = timeGetTime() - CurTime
        Loop Until passTime > TimeVal

    End Sub

    ''' <summary>
    ''' Clears the clipboard, simulates Print Screen and prints the captured image on one A4
    ''' landscape page through the VB6-compatible Printer. The DoEvents calls give the system time
    ''' to place the capture before the clipboard is checked. If no image appears, nothing is
    ''' printed.
    ''' </summary>
    Public Sub ScreenHardCopyJob()

        Dim tmppic As Image
        Dim vb6Printer As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        vb6Printer = New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        My.Computer.Clipboard.Clear()
        System.Windows.Forms.Application.DoEvents()
        'Print Screen key
        keybd_event(VK_SNAPSHOT, 0, KEYEVENTF_EXTENDEDKEY, 0)
        keybd_event(VK_SNAPSHOT, 0, KEYEVENTF_EXTENDEDKEY Or KEYEVENTF_KEYUP, 0)
        System.Windows.Forms.Application.DoEvents()

        If My.Computer.Clipboard.ContainsImage Then

            tmppic = My.Computer.Clipboard.GetImage

            With vb6Printer
                ' Twips units put the picture 10 twips from the left edge at the top of the page;
                ' EndDoc sends the page.
                .ScaleMode = 1   'Twips
                .PaperSize = 9   'A4
                .Orientation = 2 'Landscape
                .PaintPicture(tmppic, 10, 0)
                .EndDoc()
            End With

        End If

        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Asks through SetMessage with style 36 and copies the picture box image to the clipboard only
    ''' when the answer is vbYes, then shows the DefClipbordCopy notice.
    ''' </summary>
    Private Sub FsClipbordCopy(ByVal lPic As PictureBox, ByVal lstr As String)

        If SetMessage(lstr, 36, "") = vbYes Then
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(lPic.Image)
            SetDefMessage(DefClipbordCopy, vbInformation)
        End If

    End Sub

    ''' <summary>
    ''' Pads Val_Renamed with spaces to ln bytes as counted in Shift_JIS, where full-width
    ''' characters count 2, then appends ":". "Load" with ln = 8 gives "Load    :". Text already ln
    ''' bytes or longer gets no padding and is not truncated.
    ''' </summary>
    Public Function CondItemStrSet(ByVal Val_Renamed As String, ByVal ln As Short) As String
        Dim L_Short As Short
        L_Short = ln - System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Val_Renamed)
        If L_Short < 0 Then
            L_Short = 0
        End If
        CondItemStrSet = Val_Renamed & New String(" "c, L_Short) & ":"
    End Function

    ''' <summary>
    ''' Same byte-width padding as CondItemStrSet without the trailing colon; the Object value is
    ''' converted to string for the byte count.
    ''' </summary>
    Public Function CondValueStrSet(ByVal Val_Renamed As Object, ByVal ln As Short) As String
        Dim L_Short As Short
        L_Short = ln - System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Val_Renamed)
        If L_Short < 0 Then
            L_Short = 0
        End If
        CondValueStrSet = Val_Renamed & New String(" "c, L_Short)
    End Function

    ''' <summary>
    ''' Any nonzero flg makes the window topmost (HWND_TOPMOST, -1); zero clears it (HWND_NOTOPMOST,
    ''' -2). Flags 3 (SWP_NOSIZE Or SWP_NOMOVE) keep the window's position and size.
    ''' </summary>
    Public Sub ScreenFrontSet(ByVal from As Object, ByVal flg As Short)

        If flg Then
            SetWindowPos(from.Handle.ToInt32(), -1, 0, 0, 0, 0, 3)
        Else
            SetWindowPos(from.Handle.ToInt32(), -2, 0, 0, 0, 0, 3)
        End If

    End Sub

    ''' <summary>
    ''' Replaces lbuf in place with the character codes of its text as uppercase hex, each padded to
    ''' two digits and each followed by a comma. "AB" becomes "41,42,". PadLeft only adds zeros, so
    ''' codes above &amp;HFF give more digits.
    ''' </summary>
    Public Sub AscToBCDHex(ByRef lbuf As Object)

        Dim ln As Short
        Dim BifHex As String
        Dim xx As Short

        BifHex = ""
        ln = Len(lbuf)
        For xx = 1 To ln
            BifHex = BifHex & Hex(Asc(Mid(lbuf, xx, 1))).PadLeft(2, "0"c) & ","
        Next xx
        lbuf = BifHex

    End Sub

    '   cVer - version to compare
    '   bVer - base version (the program's version when omitted)
    Public Function CompApriVersion(ByVal cVer As String, Optional ByVal bVer As String = "") As Short
        Dim cVrs As Integer
        Dim bVrs As Integer
        Dim lRes As Short

        lRes = 0

        If bVer <> "" Then
            bVrs = MakeVersionNo(bVer)
        Else
            bVrs = MakeVersionNo(ValProguramVersion)
        End If
        cVrs = MakeVersionNo(cVer)

        Select Case bVrs
            Case Is > cVrs : lRes = -1
            Case Is < cVrs : lRes = 1
            Case cVrs : lRes = 0
        End Select

        CompApriVersion = lRes

    End Function
    ''' <summary>
    ''' Builds a comparable integer from fixed positions. Val of the text from position 5 (stopping
    ''' at a second dot) times 10, then times 10 plus the digit at position 9, then times 100 plus
    ''' the letter at position 10 (A = 1). For example, "Ver 1.0.2B" gives 10, then 102, then 10202.
    ''' A string of 9 characters or fewer gets 1, so no letter ranks equal to "A".
    ''' </summary>
    Private Function MakeVersionNo(ByVal cVer As String) As Integer
        Dim Ver As Integer
        Dim lstr As String

        lstr = VB.Mid(cVer, 5, 6)

        Ver = Val(lstr) * 10

        Ver = Ver * 10 + Val(VB.Mid(cVer, 9, 1))
        If Len(cVer) <= 9 Then
            Ver = Ver * 100 + 1
        Else
            Ver = Ver * 100 + Asc(UCase(VB.Mid(cVer, 10, 1))) - &H40
        End If

        MakeVersionNo = Ver

    End Function
    ''' <summary>
    ''' Rounds away from zero at iDigits decimals: any fractional remainder after scaling moves the
    ''' value up for positives and down for negatives. 1.231 at 2 digits gives 1.24, and -1.231
    ''' gives -1.24. An exact value is returned unchanged.
    ''' </summary>
    Public Function ToRoundUp(ByVal dValue As Double, ByVal iDigits As Short) As Double
        Dim dCoef As Double
        Dim ds As Double

        dCoef = (10 ^ iDigits)

        ' The remainder is computed in Decimal so binary Double error in the product does not make
        ' an exact value look fractional and round it up.
        ds = (CDec(dValue) * CDec(dCoef)) - Fix(CDec(dValue) * CDec(dCoef))

        If ds > 0 Then
            ToRoundUp = (Int(dValue * dCoef) + 1) / dCoef
        ElseIf ds < 0 Then
            ToRoundUp = (Fix(dValue * dCoef) - 1) / dCoef
        Else
            ToRoundUp = dValue
        End If

    End Function
    ''' <summary>
    ''' Returns multiplier 1 of the selected ForceItem when the incoming unit is "N", otherwise
    ''' multiplier 2. With lFlg = 0, item 1 (for "N") or item 2 is used and the ByRef unit, format
    ''' and decimals are left as they are. With a nonzero lFlg, those three are overwritten from
    ''' that item. It also stores the calibration full scale times the multiplier, rounded to lDecp
    ''' decimals, in lVal.UnitFullScal.
    ''' </summary>
    Public Function SetUnitMultiplier(ByVal lFlg As Short, ByRef lBUnit As String, ByRef lForm As String, ByRef lDecp As Short) As Single

        Dim ltmp As String
        Dim lret As Single
        lret = 0

        ltmp = Trim(lBUnit)

        If ltmp = "N" Then
            If lFlg = 0 Then
                lFlg = 1
            Else
                lBUnit = lVal.ForceItem(lFlg).cUnit
                lForm = lVal.ForceItem(lFlg).cFormat
                lDecp = lVal.ForceItem(lFlg).cDecimalPont
            End If
            lret = lVal.ForceItem(lFlg).cMultipl1
        Else
            If lFlg = 0 Then
                lFlg = 2
            Else
                lBUnit = lVal.ForceItem(lFlg).cUnit
                lForm = lVal.ForceItem(lFlg).cFormat
                lDecp = lVal.ForceItem(lFlg).cDecimalPont
            End If
            lret = lVal.ForceItem(lFlg).cMultipl2
        End If

        lVal.UnitFullScal = System.Math.Round(LANLALIN1Base.Calibration.FullScal * lret, lDecp)
        SetUnitMultiplier = lret

    End Function

    Public Sub FormObjectCount(ByVal lObj As Object)
        Dim cnt As Integer
        Dim o As Object
        cnt = 0
        For Each o In lObj
            cnt = cnt + 1
        Next
    End Sub

End Module

Module BasePrintJob
    ''' <summary>
    ''' Holds the shared print settings in PrintVal: an output object, preview, zoom, page-line and
    ''' string limits, and two sets of four margins with suffixes R and V.
    ''' </summary>
    Public Structure pp

        Dim gPrnObj As Object
        Dim gPreview As Short
        Dim gPageLine As Short
        Dim gZoom As Short
        Dim gLineMax As Short
        Dim gStrMax As Short
        Dim gLeftSpceR As Single
        Dim gUpSpceR As Single
        Dim gRightSpceR As Single
        Dim gDnSpceR As Single
        Dim gLeftSpceV As Single
        Dim gUpSpceV As Single
        Dim gRightSpceV As Single
        Dim gDnSpceV As Single

    End Structure

    Private Const DefXLSpaceR As Double = 0.24
    Private Const DefXRSpaceR As Double = 0.57
    Private Const DefYLSpaceR As Double = 0.35
    Private Const DefYRSpaceR As Double = 0.16
    Private Const DefFontSize As Short = 10
    Private Const DefLineWidth As Short = 1
    Private Const DefPageLine As Short = 40

    Public Const DefPrintOutObj As Integer = 1
    Public Const DefObjPrinter As Integer = 0
    Public Const DefObjDisplay As Integer = 1
    Public Const DefXScal As Short = 1000
    Public Const DefYScal As Short = 1000
    Public Const DefLeftSpceR As Short = 10
    Public Const DefRightSpceR As Short = 5
    Public Const DefUpSpceR As Short = 5
    Public Const DefDnSpceR As Double = 2.5
    Public Const DefItemStrMax As Short = 12
    Public Const DefItemStrMax2 As Short = 24
    Public Const DefDataStrMax As Short = 12
    Public Const DefLeftMage As Short = 0
    Public Const DefRigthMage As Short = 1
    Public PrintVal As pp

    ''' <summary>
    ''' Draws the bracketed title at the top left, a "[Page:03/10]"-style counter at the top right
    ''' and the program name and version at the bottom. Page numbers are zero-padded to two digits.
    ''' Landscape uses a wider right-hand position and a higher bottom line than portrait.
    ''' Coordinates are in the Graphics object's current page unit.
    ''' </summary>
    Public Sub TitlePrint(ByVal g As System.Drawing.Graphics, ByVal sTitle As String, ByVal lPMax As Short, ByVal lPage As Short, ByVal bolLandscape As Boolean)

        Dim sWork As String

        If bolLandscape Then
            TextOut(g, "[" & sTitle & "]", 20, 17)
            sWork = "[Page:" & VB6.Format(lPage, "00") & "/" & VB6.Format(lPMax, "00") & "]"
            TextOut(g, sWork, 260, 17)
            sWork = "[" & BaseVariable.ValProguramName & BaseVariable.ValProguramVersion & "]"
            TextOut(g, sWork, 250, 190)
        Else
            TextOut(g, "[" & sTitle & "]", 20, 17)
            sWork = "[Page:" & VB6.Format(lPage, "00") & "/" & VB6.Format(lPMax, "00") & "]"
            TextOut(g, sWork, 170, 17)
            sWork = "[" & BaseVariable.ValProguramName & BaseVariable.ValProguramVersion & "]"
            TextOut(g, sWork, 160, 281)

        End If

    End Sub


    ''' <summary>
    ''' Draws one string in black at (lCx, lCy) with a fixed 9-point font that is created and
    ''' disposed on every call, so callers need not manage font lifetime.
    ''' </summary>
    Public Sub TextOut(ByVal g As System.Drawing.Graphics, ByVal lstr As String, ByVal lCx As Short, ByVal lCy As Short)

        Dim myPen As System.Drawing.Pen
        Dim myBrushes As System.Drawing.Brush
        Dim F_Font As System.Drawing.Font

        myPen = New System.Drawing.Pen(System.Drawing.Color.Black, 0.2)

        F_Font = New System.Drawing.Font("ＭＳ ゴシック", 9)

        myBrushes = System.Drawing.Brushes.Black
        g.DrawString(lstr, F_Font, myBrushes, CSng(lCx), CSng(lCy))
        F_Font.Dispose()
        myPen.Dispose()

    End Sub

    ''' <summary>
    ''' Prints four label/value rows, test, tester, test item and memo, taking labels from
    ''' frmCondSetting and values from lVal. Labels sit at XOff and values in a fixed column at XOff
    ''' + 38, with rows 3 units apart.
    ''' </summary>
    Public Sub TestCondPrint(ByVal g As System.Drawing.Graphics, ByVal XOff As Short, ByVal YOff As Short)

        Dim tmpXOff As Short

        tmpXOff = SetPrintOut(g, frmCondSetting.Label2.Text, DefItemStrMax2, DefLeftMage, XOff, YOff)                  'Test
        tmpXOff = SetPrintOut(g, lVal.TestDate, DefDataStrMax, DefLeftMage, XOff + 38, YOff)           'TestData
        tmpXOff = SetPrintOut(g, frmCondSetting.Label6.Text, DefItemStrMax2, DefLeftMage, XOff, YOff + 3)         'Tester
        tmpXOff = SetPrintOut(g, lVal.Tester, DefDataStrMax, DefLeftMage, XOff + 38, YOff + 3)   'TesterData
        tmpXOff = SetPrintOut(g, frmCondSetting.Label3.Text, DefItemStrMax2, DefLeftMage, XOff, YOff + 6) 'TestItem
        tmpXOff = SetPrintOut(g, lVal.TestItem, DefDataStrMax, DefLeftMage, XOff + 38, YOff + 6) 'TestItemData
        tmpXOff = SetPrintOut(g, frmCondSetting.Label7.Text, DefItemStrMax2, DefLeftMage, XOff, YOff + 9) 'TestMemo
        tmpXOff = SetPrintOut(g, lVal.Memo, DefDataStrMax, DefLeftMage, XOff + 38, YOff + 9)

    End Sub

    ''' <summary>
    ''' Calls clsTextC.MoldingStr with the width limit and alignment flag, draws lstr at (XPos,
    ''' YPos) and returns XPos plus the length MoldingStr reports, which is the x position just
    ''' after the item.
    ''' </summary>
    Public Function SetPrintOut(ByVal g As System.Drawing.Graphics, ByVal lstr As String, ByVal MaxStr As Short, ByVal lFlg As Short, ByVal XPos As Short, ByVal YPos As Short) As Short

        Dim tlen As Short

        tlen = clsTextC.MoldingStr(lstr, MaxStr, lFlg)

        Call TextOut(g, lstr, XPos, YPos)
        SetPrintOut = XPos + tlen
    End Function

End Module
