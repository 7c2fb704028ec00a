' Saves the current test and graph conditions to a sequential text file, and prints them.
' SaveSetting first copies control values into lVal through SetAll on this form and on
' frmGraphSetting. It then writes a fixed sequence of WriteLine records, so any reader must read
' the same records in the same order. With lFlg 0 it asks the user for a file and drives
' frmProgressBar; other values write silently to the given name. ApriCondPrint and GraphLineDraw
' draw onto a supplied Graphics, and fInputKeyCodeCheck filters typed characters for numeric
' fields.
Option Strict Off
Option Explicit On

Partial Friend Class frmCondSetting
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns 0 on success and Err.Number when writing fails; it also returns 0 when no file name
	''' results. lFlg 0 means an interactive save, and a value of 99 or above skips refreshing lVal
	''' from the forms.
	''' </summary>
	Public Function SaveSetting(Optional ByVal lFlg As Short = 0, Optional ByVal lFnm As String = "") As Short
		
		Dim lfile As Short
		Dim Filename As String
		Dim DefPath As String
		Dim JustFnm As String
		Dim i As Short
		Dim Chk_Error As Short
		
		'ﾌｧｲﾙを開く
        If GFlg.Debug = False Then
            ' In debug mode no handler is set, so an error stops in the debugger instead of
            ' jumping to ErrorCheck.
            On Error GoTo ErrorCheck
        End If
		Chk_Error = 0
		If lFlg < 99 Then
			Call SetAll()
            frmGraphSetting.SetAll()
		End If
		
		If lFlg = 0 Then
            FileSelect(1, Filename, frmAppMain.MnuSaveCondFile.Text)
            frmAppMain.Text = My.Application.Info.Title & ":" & Filename
            ' DefPathSet returns the folder and fills JustFnm with the bare name.
            DefPath = DefPathSet(Filename, JustFnm)
            ' A new name becomes DefFileToExt's result with "_" appended, while an existing file
            ' goes through SetFileUber and keeps its name. Either way MakeFilename then works on
            ' the full path with the "prj" argument.
            If Dir(Filename) = "" Then
                Filename = DefFileToExt(JustFnm, "") & "_"
            Else
                SetFileUber(JustFnm)
                Filename = JustFnm
            End If
			DefPath = DefPath & "\" & Filename
            Filename = DefPath
			Call MakeFilename(Filename, 2, 0, "prj")
			'ﾌﾟﾛｸﾞﾚｽﾊﾞｰ設定
            frmProgressBar.MdiParent = frmAppMain
			'UPGRADE_WARNING: ｵﾌﾞｼﾞｪｸﾄ frmProgressBar. ｸﾗｽの既定のﾌﾟﾛﾊﾟﾃｨを明示的に設定する必要がある場合があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
            frmProgressBar.Show()
            frmProgressBar.Label1.Text = NomalMsg(DefMsgSaveCond).StrMessage
            frmProgressBar.BringToFront()
			ProgressBarSet2("init", 0)
			' The maximum of 120 matches the 120 LANLALIN entries written below, one progress step
			' each.
			ProgressBarSet2("max", 120)
		Else
			Filename = lFnm
		End If
		
		If Filename = "" Then GoTo ExitLoop
		lfile = FreeFile
		FileOpen(lfile, Filename, OpenMode.Output)
		' WriteLine writes comma-separated fields with strings in quotes, one record per call;
		' most records pair a caption taken from a control with its value.
		WriteLine(lfile, ValProguramName, ValProguramVersion)
		WriteLine(lfile, DefProjectMark)
		WriteLine(lfile, Label2.Text, lVal.TestDate)
		WriteLine(lfile, Label6.Text, lVal.Tester)
		WriteLine(lfile, Label3.Text, lVal.TestItem)
		WriteLine(lfile, Label7.Text, lVal.Memo)
		WriteLine(lfile, Frame28.Text, lVal.TestType)
		WriteLine(lfile, ChkStandControl.Text, lVal.StandControl)
		WriteLine(lfile, OptTestType1.Text, lVal.TestTime)
		WriteLine(lfile, Frame18.Text, lVal.ApriRate)
		WriteLine(lfile, Frame5.Text, lVal.ApriCount)
		WriteLine(lfile, Frame8.Text, lVal.MoveAvrage)
		WriteLine(lfile, Frame21.Text, lVal.MultiplierForce)
        WriteLine(lfile, frmGraphSetting.Frm_Disp.Text, lVal.GraphS.XAIndex)
        ' Two axis definitions are written for X, and the same shape follows for Y; only element 1
        ' of ScaleMin and ScaleMax is stored.
        For i = 0 To 1
            WriteLine(lfile, lVal.GraphS.XAGraph(i).ScaleMin(1), lVal.GraphS.XAGraph(i).ScaleMax(1), lVal.GraphS.XAGraph(i).GradSub, lVal.GraphS.XAGraph(i).GradMain, lVal.GraphS.XAGraph(i).SelectFlg, lVal.GraphS.XAGraph(i).DispUnit)
        Next
        WriteLine(lfile, lVal.GraphS.XMarkRevFlg)
        WriteLine(lfile, frmGraphSetting.Frm_Force.Text, lVal.GraphS.YAIndex)
        For i = 0 To 1
            WriteLine(lfile, lVal.GraphS.YAGraph(i).ScaleMin(1), lVal.GraphS.YAGraph(i).ScaleMax(1), lVal.GraphS.YAGraph(i).GradSub, lVal.GraphS.YAGraph(i).GradMain, lVal.GraphS.YAGraph(i).SelectFlg, lVal.GraphS.YAGraph(i).DispUnit)
        Next
        WriteLine(lfile, lVal.GraphS.YMarkRevFlg)
        WriteLine(lfile, lVal.GraphS.OverDrawFlg)
        WriteLine(lfile, frmGraphSetting.Frame5.Text, lVal.GraphS.LineAttr(0).Style, lVal.GraphS.LineAttr(0).Width, lVal.GraphS.LineAttr(0).Color, lVal.GraphS.LineAttr(0).BackColor, lVal.GraphS.LineAttr(0).DrawFlg, lVal.GraphS.LineAttr(0).DrawChar)
        WriteLine(lfile, frmGraphSetting.ChkDispTriggerLevel.Text, lVal.SetDisp.Trigger)
        WriteLine(lfile, frmGraphSetting.ChkDispCompalate.Text, lVal.SetDisp.Comparate)
        WriteLine(lfile, frmGraphSetting.Frame4.Text, gSpec.DispFlg)
        WriteLine(lfile, gSpec.DrawColor)
        ' Six rows, indexes 0 to 5, each hold a selection flag, a force and a displacement.
        WriteLine(lfile, gSpec.SelectFlg(0), gSpec.Force(0), gSpec.Displ(0))
        WriteLine(lfile, gSpec.SelectFlg(1), gSpec.Force(1), gSpec.Displ(1))
        WriteLine(lfile, gSpec.SelectFlg(2), gSpec.Force(2), gSpec.Displ(2))
        WriteLine(lfile, gSpec.SelectFlg(3), gSpec.Force(3), gSpec.Displ(3))
        WriteLine(lfile, gSpec.SelectFlg(4), gSpec.Force(4), gSpec.Displ(4))
        WriteLine(lfile, gSpec.SelectFlg(5), gSpec.Force(5), gSpec.Displ(5))
		' An interactive save stores a test count of 0, while a save to an explicit file name
		' keeps lVal.TestCount.
		If lFlg = 0 Then
            WriteLine(lfile, "TestCount", 0)
		Else
            WriteLine(lfile, "TestCount", lVal.TestCount)
		End If
        WriteLine(lfile, "OutPutReat", lVal.OutPutRate)
        WriteLine(lfile, "TestUnitXY", lVal.DisplItem(0).cUnit, lVal.ForceItem(0).cUnit)
        WriteLine(lfile, "DataFormat", lVal.TimeItem(0).cFormat, lVal.DisplItem(0).cFormat, lVal.ForceItem(0).cFormat)
        WriteLine(lfile, "DecimalPont", lVal.ForceItem(0).cDecimalPont, lVal.DisplItem(0).cDecimalPont, lVal.TimeItem(0).cDecimalPont)
        WriteLine(lfile, "ForceUnitFlg", lVal.ForceUnitFlg)
        ' These nine Nc records carry empty values; removing any of them shifts every later record
        ' for a reader that reads by position.
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "Nc", "")
        WriteLine(lfile, "StandSetting")
        ' DoEvents lets the progress bar repaint and the form respond during the 120 writes. Each
        ' entry's Status is 6 while its record is written and 2 afterward.
        For i = 0 To 119
            System.Windows.Forms.Application.DoEvents()
            lVal.LANLALIN(i).Status = 6
            WriteLine(lfile, lVal.LANLALIN(i).CommandNo, lVal.LANLALIN(i).StrData)
            lVal.LANLALIN(i).Status = 2
            If lFlg = 0 Then
                ProgressBarSet2("set", i)
            End If
        Next
        WriteLine(lfile, frmGraphSetting.ChkDispCursor.Text, lVal.SetDisp.Cursor)
        WriteLine(lfile, frmGraphSetting.ChkDispSpecNo.Text, lVal.SetDisp.SpecNo)
        WriteLine(lfile, "MultForceIndex", lVal.MultForceIndex)
        WriteLine(lfile, frmGraphSetting.ChkReDrawGraph.Text, lVal.GraphS.ReDrawGraphFlg)
        WriteLine(lfile, "DiplResolution", lVal.DiplResolution)
' Success falls through to this label as well, so the file is closed and DispStandCondition runs
' on both paths; Err.Number is then 0 when nothing failed.
ErrorCheck: 
		FileClose(lfile)
		Call DispStandCondition()
		Chk_Error = CShort(Err.Number)
' Reached directly when no file name was produced, with Chk_Error still 0, so no message is shown.
ExitLoop: 
		If lFlg = 0 Then
            ProgressBarSet2("false", 0)
            frmProgressBar.Hide()
        End If
		Err.Clear()
		If Chk_Error Then
			' A nonzero result shows the save error message with the number appended.
            SetMessage(ErrMsg(DefSettingSaveErr).StrMessage & CStr(Chk_Error), CShort(ErrMsg(DefSettingSaveErr).CmdAttr1 + ErrMsg(DefSettingSaveErr).CmdAttr2), "")
		End If
		SaveSetting = Chk_Error
		
	End Function
	Public Sub TestConditionPrint()
        ' Portrait orientation is set on each call before printing starts.
        pd.DefaultPageSettings.Landscape = False
        pd.Print()
	End Sub
	''' <summary>
	''' Prints the acquisition conditions as caption and value rows, each 3 units below the last
	''' starting from YOff. Captions sit at XOff and values at XOff + 38. The return values of
	''' SetPrintOut are not used.
	''' </summary>
	Private Sub ApriCondPrint(ByVal g As System.Drawing.Graphics, ByVal XOff As Short, ByVal YOff As Short)
		Dim strData As String
		Dim lRtn As Short
		strData = ""
        lRtn = SetPrintOut(g, Frame4.Text, 24, 0, XOff, YOff)
        Select Case lVal.TestType
			Case 0
				strData = Trim(OptTestType1.Text)
			Case 1
				strData = Trim(OptTestType2.Text)
		End Select
        lRtn = SetPrintOut(g, Frame28.Text, 24, 0, XOff, YOff + 3)
        lRtn = SetPrintOut(g, strData, 12, 0, XOff + 38, YOff + 3)
        ' Test type 0 adds the stand control Yes or No text and the Combo1 selection on the same
        ' row. Other types print the test time followed by the display unit of X axis graph 1.
        If lVal.TestType = 0 Then
            Select Case lVal.StandControl
                Case 0
                    strData = Trim(NomalMsg(DefChkNo).StrMessage)
                Case 1
                    strData = Trim(NomalMsg(DefChkYes).StrMessage)
            End Select
            lRtn = SetPrintOut(g, ChkStandControl.Text, 24, 0, XOff + 57, YOff + 3)
            lRtn = SetPrintOut(g, strData, 12, 0, XOff + 95, YOff + 3)
            lRtn = SetPrintOut(g, Frame29.Text, 12, 0, XOff + 114, YOff + 3)
            lRtn = SetPrintOut(g, Combo1.Text, 12, 1, XOff + 133, YOff + 3)
        Else
            lRtn = SetPrintOut(g, frmAmpCondition.LblTestTime.Text, 24, 0, XOff + 57, YOff + 3)
            lRtn = SetPrintOut(g, CStr(lVal.TestTime), 12, 1, XOff + 95, YOff + 3)
            lRtn = SetPrintOut(g, lVal.GraphS.XAGraph(1).DispUnit, 12, 0, XOff + 120, YOff + 3)
        End If
        lRtn = SetPrintOut(g, Frame5.Text, 24, 0, XOff, YOff + 6)
        lRtn = SetPrintOut(g, CStr(lVal.ApriCount), 12, 1, XOff + 38, YOff + 6)
        lRtn = SetPrintOut(g, Label1.Text, 12, 0, XOff + 57, YOff + 6)
        lRtn = SetPrintOut(g, Frame18.Text, 24, 0, XOff, YOff + 9)
        lRtn = SetPrintOut(g, CStr(lVal.ApriRate), 12, 1, XOff + 38, YOff + 9)
        lRtn = SetPrintOut(g, Label5.Text, 12, 0, XOff + 57, YOff + 9)
        lRtn = SetPrintOut(g, Frame8.Text, 24, 0, XOff, YOff + 12)
        lRtn = SetPrintOut(g, CStr(lVal.MoveAvrage), 12, 1, XOff + 38, YOff + 12)
        lRtn = SetPrintOut(g, Label5.Text, 12, 0, XOff + 57, YOff + 12)
	End Sub
    ''' <summary>
    ''' The rectangle spans x 20 to 190 and y 20 to 280, and the four full-width lines split it into
    ''' bands at y 32, 50, 65 and 113. The pen is created on each call, so it is disposed at the
    ''' end.
    ''' </summary>
    Private Sub GraphLineDraw(ByVal g As Graphics)
        Dim penBlack As Pen = New Pen(Color.Black, 0.2)
        g.DrawRectangle(penBlack, 20, 20, 170, 260)
        g.DrawLine(penBlack, 20, 32, 190, 32)
        g.DrawLine(penBlack, 20, 50, 190, 50)
        g.DrawLine(penBlack, 20, 65, 190, 65)
        g.DrawLine(penBlack, 20, 113, 190, 113)
        penBlack.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the key code when the character may be typed, otherwise 0. Digits 48 to 57 and
    ''' backspace (8, from Val("8")) always pass. "." (46) passes only with bolDot and "-" (45) only
    ''' with bolMinus, so 45 with bolMinus False returns 0.
    ''' </summary>
    Function fInputKeyCodeCheck(ByVal intKeyAscii As Integer, _
                            ByVal bolMinus As Boolean, _
                            ByVal bolDot As Boolean) As Integer
        Select Case intKeyAscii
            Case 48 To 57
                fInputKeyCodeCheck = intKeyAscii
            Case 46
                If bolDot Then
                    fInputKeyCodeCheck = intKeyAscii
                Else
                    fInputKeyCodeCheck = 0
                End If
            Case 45
                If bolMinus Then
                    fInputKeyCodeCheck = intKeyAscii
                Else
                    fInputKeyCodeCheck = 0
                End If
            Case Val("8")
                fInputKeyCodeCheck = intKeyAscii
            Case Else
                fInputKeyCodeCheck = 0
        End Select
    End Function
End Class
