' Declares the designer-built graph settings form as an MDI child of frmAppMain. The form holds
' six numbered rows, each a chkStandard check box paired with a force and a displacement text box.
' It also holds display-option check boxes, overdraw buttons, an ActiveX flex grid, a picture box
' and a three-item context menu. The constructor builds the controls first, then attaches the form
' to frmAppMain and shows that parent. Short code constants and a few private fields close out the
' class.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmGraphSetting
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' Base construction must finish before InitializeComponent creates the child controls.
		MyBase.New()
		'This call is required by the Windows フォーム デザイナです。
		InitializeComponent()
        ' The parent is set only after the controls exist. WinForms throws if frmAppMain is not an
        ' MDI container, so the constructor fails unless that form is one.
        MdiParent = frmAppMain
		' Only the parent is shown here; this form stays hidden until something calls Show on it.
		frmAppMain.Show()
	End Sub

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' True means Dispose was called explicitly, so managed components may be released; false
		' skips them and only the base cleanup runs.
		If Disposing Then
			' components is only ever assigned by InitializeComponent, so this check avoids a null
			' call if nothing was placed in it.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form always disposes its own handle and controls, whatever the flag.
		MyBase.Dispose(Disposing)
	End Sub

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	''' <summary>
	''' Each row shares a suffix from 1 to 6, and code that walks the rows depends on that naming.
	''' </summary>
	Public WithEvents TxtStandardDispl4 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce4 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard4 As System.Windows.Forms.CheckBox
	Public WithEvents TxtStandardDispl5 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce5 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard5 As System.Windows.Forms.CheckBox
	Public WithEvents TxtStandardDispl6 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce6 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard6 As System.Windows.Forms.CheckBox
	Public WithEvents TxtStandardDispl3 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce3 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard3 As System.Windows.Forms.CheckBox
	Public WithEvents TxtStandardDispl2 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce2 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard2 As System.Windows.Forms.CheckBox
	Public WithEvents TxtStandardDispl1 As System.Windows.Forms.TextBox
	Public WithEvents TxtStandardForce1 As System.Windows.Forms.TextBox
	Public WithEvents chkStandard1 As System.Windows.Forms.CheckBox
	Public WithEvents LblDisplUnit5 As System.Windows.Forms.Label
	Public WithEvents LblForceUnit5 As System.Windows.Forms.Label
	Public WithEvents LblUpLimit As System.Windows.Forms.Label
	Public WithEvents LblDisplUnit4 As System.Windows.Forms.Label
	Public WithEvents LblForceUnit4 As System.Windows.Forms.Label
	Public WithEvents LblDownLimit As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents ChkDispSpecNo As System.Windows.Forms.CheckBox
	Public WithEvents ChkDispCursor As System.Windows.Forms.CheckBox
	Public WithEvents ChkDispCompalate As System.Windows.Forms.CheckBox
	Public WithEvents ChkDispTriggerLevel As System.Windows.Forms.CheckBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents ChkOverDraw As System.Windows.Forms.CheckBox
	Public WithEvents CmdLoadOverDraw As System.Windows.Forms.Button
	Public WithEvents CmdSaveOverDraw As System.Windows.Forms.Button
	Public WithEvents CmdSetOverDraw As System.Windows.Forms.Button
	''' <summary>
	''' This is an ActiveX wrapper, so the MSFlexGrid COM control must be registered on the machine
	''' or the form fails to load.
	''' </summary>
	Public WithEvents MSFlexGrid1 As AxMSFlexGridLib.AxMSFlexGrid
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' Separators split the three menu items into single-item groups.
	''' </summary>
	Friend WithEvents PopOverDraw As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents PopChangeColor As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PopSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents PopDeleteLine As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PopSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents PopAllDelete As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents lblSeprator1 As System.Windows.Forms.Label
	Friend WithEvents lblSeprator3 As System.Windows.Forms.Label
	Friend WithEvents lblSeprator4 As System.Windows.Forms.Label
	Friend WithEvents lblSeprator2 As System.Windows.Forms.Label
#End Region 

    '**********************************************
    '*  機能 : グラフ,オーバーレイON 定数
    '**********************************************
    Private Const DefDispXAxisScale As Short = 100 'X軸スケール単位・範囲
    ''' <summary>
    ''' The codes run consecutively from 100 to 110, so each is distinct and none collides with the
    ''' scale flags 0 and 1.
    ''' </summary>
    Private Const DefDispYAxisScale As Short = 101 'Y軸スケール単位・範囲
    Private Const DefPrvDispLineAttr As Short = 102 '仮の曲線描画データ
    Private Const DefLineColor As Short = 103 '曲線色の設定
    Private Const DefBackColor As Short = 104 'コントロール背景色の設定
    Private Const DefDrawLine As Short = 105 '曲線の表示/非表示
    Private Const DefDrawDot As Short = 106 '点データ描画/非表示
    Private Const DefDrawChar As Short = 107 '文字データ表示/非表示
    Private Const DefSetOverDraw As Short = 108 '描画データ設定動作用
    Private Const DefSaveOverDraw As Short = 109 '設定情報保存動作用
    Private Const DefLoadOverDraw As Short = 110 '設定情報読込み動作用
    '曲線・ｵｰﾊﾞｰレイON
    Private Const DefAutoScalef As Short = 0 '自動
    ''' <summary>
    ''' The auto and manual values differ only by one, so a Short flag holding 0 or 1 selects
    ''' between them.
    ''' </summary>
    Private Const DefManualScalef As Short = 1 '手動

    '曲線のみの描画属性設定
    Private Const DefDrawListMark As String = "DrawListFile" 'ヘッダーファイル・編集情報ﾌｧｲﾙ用マーク

    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Private DFlg As Boolean '初期設定判定フラグ
    ''' <summary>
    ''' This color is an Integer that starts at 0 until assigned.
    ''' </summary>
    Private lLineFColor As Integer 'グラフ曲線色の設定(鉛筆色の設定)
    Private k As Short, l As Short, m As Short
    ''' <summary>
    ''' This field also defaults to 0, the same as the curve color, until code sets it.
    ''' </summary>
    Private lBackColor As Integer 'グラフ背景色の設定

End Class
