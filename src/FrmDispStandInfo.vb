' Shows the list that BaselMain.GageinfoSet fills into List1. The list is filled once when the
' form loads and again each time OKButton2 is clicked. OKButton1 closes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class FrmDispStandInfo
	Inherits System.Windows.Forms.Form

	Private Sub FrmDispStandInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Centers the form over frmAppMain by converting each size and position to twips and then
		' back to pixels.
		Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left))
		Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top))
		
		Call BaselMain.GageinfoSet(List1)
	End Sub
	
	Private Sub OKButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton1.Click
        Me.Close()
	End Sub
	
	Private Sub OKButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton2.Click
		'## 1999.07.13 ADD START 画面を更新
        System.Windows.Forms.Application.DoEvents()

		' Pauses with Sleep(1000) after DoEvents has let pending repaints run, and only then
		' refills the list.
		Call Sleep(1000)
		
		Call BaselMain.GageinfoSet(List1)
	End Sub
End Class
