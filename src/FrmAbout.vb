' Shows the application's title and version, either as a closable About box or as a progress
' display, chosen by the shared bolAbout flag. Load picks the mode by setting the progress bar's
' visibility and centres the form. Activated then reads that visibility to size the form and
' choose which labels to show, so Load must run first.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class FrmAbout
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set to 1 when activation applies the About layout.
	''' </summary>
	Dim lSetflg As Short    '0:OBJECT 1:LABEL
	'-------------------------------------------------------------------------------
	'   画面処理
	'　処理名    : 閉じるボタン押下
	'  返送値      : なし
	'-------------------------------------------------------------------------------
	Private Sub cmd_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OK.Click
		Me.Close()
	End Sub
	'-------------------------------------------------------------------------------
	'　処理名    : アクティブ
	'  返送値      : なし
	'-------------------------------------------------------------------------------
	Private Sub FrmAbout_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		If BaseVariable.GFlg.Debug = 1 Then
			' The version shows Major.Minor.Revision and leaves out Build; an "a" is added when
			' GFlg.Debug is 1.
			lblVersion.Text = "Ver." & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & "a"
		Else
			lblVersion.Text = "Ver." & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
		End If
		lblTitle.Text = My.Application.Info.Title
		If ProgBar.Visible = False Then
			LblSpecDisp.Visible = True
			' The About layout is 184 high and hides Frame1, while the progress layout is 244
			' high.
			Me.Height = 184
			Me.Text = "About"
			Frame1.Visible = False
			lSetflg = 1
		Else
			LblSpecDisp.Visible = False
			Me.Height = 244
		End If
	End Sub
	'-------------------------------------------------------------------------------
	'　処理名    : ロード
	'  返送値      : なし
	'-------------------------------------------------------------------------------
	Private Sub FrmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If bolAbout = True Then
			ProgBar.Visible = False
			ControlBox = True
		Else
			ProgBar.Visible = True
			ControlBox = False
		End If
		' Converting pixels to twips and back still gives (screen size − form size) / 2, centring
		' on the primary screen; the height used is the one before Activated resizes the form.
		Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
		Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)
	End Sub
End Class
