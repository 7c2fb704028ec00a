' Prints a test report one page at a time, either to a printer or as an on-screen preview in
' Picture1. Command1 works out the page count from the test count at ten tests per page. For each
' page it draws the title and test conditions through BasePrintJob onto an A4-sized bitmap, then
' sends that bitmap to the printer or shows it. Command2 derives page values from the number typed
' in Text1, at five per page.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB = Microsoft.VisualBasic

Friend Class frmPrintDebug
	Inherits System.Windows.Forms.Form
	Private Const DefSetPeageMax10 As Short = 10
	Private Const DefSetPeageMax5 As Short = 5
	Private Const DefSetLineMax5 As Short = 5
	Private lGraphAxis As lGraphForm
	
	''' <summary>
	''' Initialize resets only the two axis scales; LineAttr and XOffSet keep whatever values they
	''' already hold.
	''' </summary>
	Private Structure lGraphForm 'MyFormAxis
		Dim XAGraph As BaseVariable.lGScaleForm
		Dim YAGraph As BaseVariable.lGScaleForm
		Dim LineAttr As BaseVariable.lLineAttrForm
		Dim XOffSet As Single
		
		Public Sub Initialize()
			Call Me.XAGraph.Initialize()
			Call Me.YAGraph.Initialize()
		End Sub
	End Structure
	
	Private Sub gGraphSet()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim PrintGraphics As System.Drawing.Graphics = Nothing
		Dim index As Short = Command1.GetIndex(eventSender)
		
		Dim iPage As Short
		Dim iCnt As Short
		Dim iLine As Integer
		
		Dim Objectname As Object
		Dim dummy As New Printer
		Dim X As Printer
		
		If index = 0 Then ' print
			' When several installed printers match the name, the last one wins; with no match,
			' the new Printer object created above is used.
			For	Each X In Printers
				If X.DeviceName = "Adobe PDF" Then
					dummy = X
				End If
			Next X
			Objectname = dummy
		Else
			Objectname = Picture1
		End If
		
		' Rounds up to whole pages: for 23 tests, 23 Mod 10 is 3, so the count is Fix(2.3) + 1 = 3
		' pages, while 20 tests give exactly 2.
		If (BaseVariable.lVal.TestCount Mod DefSetPeageMax10) = 0 Then
			iPage = CShort(BaseVariable.lVal.TestCount / DefSetPeageMax10)
		Else 
			iPage = CShort(Fix(BaseVariable.lVal.TestCount / DefSetPeageMax10) + 1)
		End If
		
		iLine = 1
		For iCnt = 1 To iPage
			' Each page is drawn in millimetres on an A4 image at 100 dpi, which then goes to the
			' printer or into Picture1.
			Dim PageImage As New System.Drawing.Bitmap(827, 1169)
			PageImage.SetResolution(100, 100)
			PrintGraphics = System.Drawing.Graphics.FromImage(PageImage)
			PrintGraphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter
			Call BasePrintJob.TitlePrint(PrintGraphics, "Test S.Tanaka", iPage, iCnt, False)
			Call BasePrintJob.TestCondPrint(PrintGraphics, 0, 0)
			' The Graphics is released before the bitmap is handed on, so all drawing on the page
			' is finished first.
			PrintGraphics.Dispose()
			If index = 0 Then
				Objectname.DrawWidth = 3
				Objectname.PaintPicture(PageImage, 0, 0)
				' NewPage goes between pages and EndDoc only after the last one, so every page
				' goes out in a single print job.
				If iCnt < iPage Then
					Objectname.NewPage()
				Else
					Objectname.EndDoc()
				End If
			Else
				Picture1.Image = PageImage
				' The modal message box holds the preview on this page until the user confirms.
				MsgBox("OK To Next Page", MsgBoxStyle.OkOnly)
				Picture1.Image = Nothing
			End If
			PageImage.Dispose()
		Next iCnt
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim iPage As Short
		Dim iPageCnt As Short
		
		' With 12 in Text1, iLineCnt is Fix(2.4) - 1 = 1, iPage is 5 and iPageCnt is 5 + 2 = 7;
		' with 3, iPage is 3 and iPageCnt is 0.
		If CDbl(Me.Text1.Text) < DefSetPeageMax5 Then 
			iPage = CShort(CDbl(Me.Text1.Text) Mod DefSetPeageMax5)
			iPageCnt = 0
		Else 
			Dim iLineCnt As Short = CShort(Fix(CDbl(Me.Text1.Text) / DefSetPeageMax5) - 1)
			iPage = DefSetPeageMax5
			iPageCnt = CShort((iLineCnt * DefSetPeageMax5) + (CDbl(Me.Text1.Text) Mod DefSetPeageMax5))
		End If
	End Sub
End Class
