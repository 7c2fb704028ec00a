' Shows a fixed-size strip of tabs at the top left and records the chosen tab in lTabSelect.
Option Strict Off
Option Explicit On
Friend Class frmDispChange
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index of the last accepted tab, used to return to it.
    ''' </summary>
    Dim j As Short


	
Private Sub frmDispChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Me.Width = 1004
		Me.Height = 30

		Me.Left = 0
		Me.Top = 175
	End Sub
	Private Sub TabStrip1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabStrip1.ClickEvent
		If GFlg.FullVersion = 0 Then
			lTabSelect = TabStrip1.SelectedItem.Index
			j = lTabSelect
		Else
			' In the full version, tab 4 does not stay selected: the previous tab is reselected
			' and default message 3 is shown.
			If TabStrip1.SelectedItem.Index = 4 Then
				ChengeTabSelect(j)
                SetDefMessage(3, "")
            Else
				lTabSelect = TabStrip1.SelectedItem.Index
				j = lTabSelect
			End If
		End If
	End Sub
	Public Sub ChengeTabSelect(ByVal lTabN As Short)
        TabStrip1.Tabs(lTabN).Selected = True
		lTabSelect = lTabN
	End Sub
End Class
