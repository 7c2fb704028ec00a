' Lets the user choose the Windows default printer. Each time the form is activated, the list box
' is refilled with the installed printer names and the current default is selected. OK sets the
' selected name as the default through winspool's SetDefaultPrinter, then closes the form; Cancel
' only closes it. On load, the form is centred over frmPrintSetting.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Friend Class frmPrinterSelect
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds the default printer's name on activation and is replaced by the chosen name when OK is
	''' clicked.
	''' </summary>
	Private strMyPrinter As String
	Private Declare Function SetDefaultPrinter Lib "winspool.drv" Alias "SetDefaultPrinterA" (ByVal pszPrinter As String) As Integer
	
	Private Sub Fom_PrinterSelect_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		' Counts from 0 in step with Printers, so it equals the list index of the name just added.
		Dim lVal As Short
		' A newly created Printer refers to the current default printer, so its DeviceName
		' identifies which entry to select.
		Dim dummy As New Printer
		Dim X As Printer
		
		'リストボックスをクリア
		Me.List1.Items.Clear()
		
		'現在のプリンターデバイス名を保持
		strMyPrinter = dummy.DeviceName
		
		'現在使用可能なプリンターデバイスをリストボックスの
		'設定
		For	Each X In Printers
			Me.List1.Items.Add(X.DeviceName)
			
			If strMyPrinter = X.DeviceName Then
				Me.List1.SetSelected(lVal, True)
			End If
			
			lVal = lVal + 1
		Next X
		
	End Sub
	
	Private Sub Fom_PrinterSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Centres the form over frmPrintSetting: with a parent 800 px wide at left 100 and this
		' form 400 px wide, Left becomes (800 - 400) / 2 + 100 = 300.
		Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmPrintSetting.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + (VB6.PixelsToTwipsX(frmPrintSetting.Left)))
		Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmPrintSetting.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + (VB6.PixelsToTwipsY(frmPrintSetting.Top)))
		
	End Sub
	
	
	Private Sub CmdOKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOKButton.Click
		
		Dim X As Printer
		
		'リストボックスの選択番号により現在のプリンターで
		'使用されるデバイス名を保持
		strMyPrinter = VB6.GetItemString(Me.List1, Me.List1.SelectedIndex)
		
		' The chosen list text is matched against installed printers by exact device name, and the
		' match becomes the default printer, which each new Printer prints on.
		For	Each X In Printers
			If X.DeviceName = strMyPrinter Then
				SetDefaultPrinter(X.DeviceName)
			End If
		Next X
		
		'プリンター設定画面を閉じる
		Me.Close()
		
	End Sub
	
	Private Sub CmdCancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancelButton.Click, CmdCancelButton.Click
		
		'プリンター設定画面を閉じる
		Me.Close()
		
	End Sub
End Class
