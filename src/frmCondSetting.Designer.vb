<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCondSetting
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
        Me.MdiParent = My.Forms.frmAppMain
        frmAppMain.Show()
    End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents TxtTester As System.Windows.Forms.TextBox
	Friend WithEvents pd As System.Drawing.Printing.PrintDocument
	Friend WithEvents pv As System.Windows.Forms.PrintPreviewDialog

#End Region 

	Private Const DefSendCondition As Short = 80
	Private Const DefRecvCondition As Short = 81
	Private Const DefTestCondition1 As Short = 82
	Private Const DefTestCondition2 As Short = 83
	Private Const DefTestCondition3 As Short = 84
	Private Const DefTestCondition4 As Short = 85
	Private Const DefStandControlOn As Short = 86
	Private Const DefStandControlOff As Short = 87
	Private Const DefFSChenge As Short = 88
	Private Const DefSetPath As Short = 89
	Private Const DefPrintTitle As String = "Test Condition"
	Private Const DefProjectMark As String = "PrjectFile"

	Private DFlg As Boolean
	Private DFlg2 As Boolean
	Private lSavFSCh As Short
	Private bolMsgFlag As Boolean = True
End Class
