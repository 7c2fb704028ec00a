Imports VB = Microsoft.VisualBasic
Friend Class frmProgressBar
	Inherits System.Windows.Forms.Form
	
	
	Private Sub frmProgressBar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Fixed size, placed on frmAmpCondition's top-left corner.
		Me.Width = 468
		Me.Height = 42

		' Position is copied once at load from the default frmAmpCondition instance, so later
		' moves of that form are not followed.
		Me.Left = frmAmpCondition.Left
		Me.Top = frmAmpCondition.Top
		
	End Sub
	
End Class
