<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCommandCheck
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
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
    Public WithEvents MnuSaveStting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuNon1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuReSend As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuReDisp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuManual As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _MnuDispMode1_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _MnuDispMode1_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuDispMode As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuAppInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuGetData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuManualCtrl As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSetCommand As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuExt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuCheckItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents List1 As System.Windows.Forms.ListBox
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタは使わないでください。
	Public WithEvents MnuDispMode1 As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmCommandCheck))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuSaveStting = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuNon1 = New System.Windows.Forms.ToolStripSeparator
		Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuManual = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuReSend = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuReDisp = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuDispMode = New System.Windows.Forms.ToolStripMenuItem
		Me._MnuDispMode1_0 = New System.Windows.Forms.ToolStripMenuItem
		Me._MnuDispMode1_1 = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuCheckItem = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuAppInfo = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuGetData = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuManualCtrl = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuSetCommand = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuExt = New System.Windows.Forms.ToolStripMenuItem
		Me.List1 = New System.Windows.Forms.ListBox
		Me.MnuDispMode1 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.MnuDispMode1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Command Check"
		Me.ClientSize = New System.Drawing.Size(1158, 867)
		Me.Location = New System.Drawing.Point(433, 146)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.MaximizeBox = True
		Me.MinimizeBox = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "FrmCommandCheck"
		Me.MnuFile.Name = "MnuFile"
		Me.MnuFile.Text = "ファイル"
		Me.MnuFile.Checked = False
		Me.MnuFile.Enabled = True
		Me.MnuFile.Visible = True
		Me.MnuSaveStting.Name = "MnuSaveStting"
		Me.MnuSaveStting.Text = "条件保存"
		Me.MnuSaveStting.Checked = False
		Me.MnuSaveStting.Enabled = True
		Me.MnuSaveStting.Visible = True
		Me.MnuNon1.Enabled = True
		Me.MnuNon1.Visible = True
		Me.MnuNon1.Name = "MnuNon1"
		Me.MnuExit.Name = "MnuExit"
		Me.MnuExit.Text = "Exit"
		Me.MnuExit.Checked = False
		Me.MnuExit.Enabled = True
		Me.MnuExit.Visible = True
		Me.MnuManual.Name = "MnuManual"
		Me.MnuManual.Text = "操作"
		Me.MnuManual.Checked = False
		Me.MnuManual.Enabled = True
		Me.MnuManual.Visible = True
		Me.MnuReSend.Name = "MnuReSend"
		Me.MnuReSend.Text = "再送信"
		Me.MnuReSend.Checked = False
		Me.MnuReSend.Enabled = True
		Me.MnuReSend.Visible = True
		Me.MnuReDisp.Name = "MnuReDisp"
		Me.MnuReDisp.Text = "再表示"
		Me.MnuReDisp.Checked = False
		Me.MnuReDisp.Enabled = True
		Me.MnuReDisp.Visible = True
		Me.MnuDispMode.Name = "MnuDispMode"
		Me.MnuDispMode.Text = "表示モード"
		Me.MnuDispMode.Checked = False
		Me.MnuDispMode.Enabled = True
		Me.MnuDispMode.Visible = True
		Me._MnuDispMode1_0.Name = "_MnuDispMode1_0"
		Me._MnuDispMode1_0.Text = "ASCIIモード"
		Me._MnuDispMode1_0.Checked = True
		Me._MnuDispMode1_0.Enabled = True
		Me._MnuDispMode1_0.Visible = True
		Me._MnuDispMode1_1.Name = "_MnuDispMode1_1"
		Me._MnuDispMode1_1.Text = "バイナリモード"
		Me._MnuDispMode1_1.Checked = False
		Me._MnuDispMode1_1.Enabled = True
		Me._MnuDispMode1_1.Visible = True
		Me.MnuCheckItem.Name = "MnuCheckItem"
		Me.MnuCheckItem.Text = "チェック項目"
		Me.MnuCheckItem.Checked = False
		Me.MnuCheckItem.Enabled = True
		Me.MnuCheckItem.Visible = True
		Me.MnuAppInfo.Name = "MnuAppInfo"
		Me.MnuAppInfo.Text = "機器情報"
		Me.MnuAppInfo.Checked = True
		Me.MnuAppInfo.Enabled = True
		Me.MnuAppInfo.Visible = True
		Me.MnuGetData.Name = "MnuGetData"
		Me.MnuGetData.Text = "データ取得"
		Me.MnuGetData.Checked = False
		Me.MnuGetData.Enabled = True
		Me.MnuGetData.Visible = True
		Me.MnuManualCtrl.Name = "MnuManualCtrl"
		Me.MnuManualCtrl.Text = "操作関連"
		Me.MnuManualCtrl.Checked = False
		Me.MnuManualCtrl.Enabled = True
		Me.MnuManualCtrl.Visible = True
		Me.MnuSetCommand.Name = "MnuSetCommand"
		Me.MnuSetCommand.Text = "設定コマンド"
		Me.MnuSetCommand.Checked = False
		Me.MnuSetCommand.Enabled = True
		Me.MnuSetCommand.Visible = True
		Me.MnuExt.Name = "MnuExt"
		Me.MnuExt.Text = "その他"
		Me.MnuExt.Checked = False
		Me.MnuExt.Enabled = True
		Me.MnuExt.Visible = True
		Me.List1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.List1.Size = New System.Drawing.Size(771, 115)
		Me.List1.Location = New System.Drawing.Point(4, 30)
		Me.List1.TabIndex = 0
		Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.CausesValidation = True
		Me.List1.Enabled = True
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.IntegralHeight = True
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Sorted = False
		Me.List1.TabStop = True
		Me.List1.Visible = True
		Me.List1.MultiColumn = False
		Me.List1.Name = "List1"
		Me.Controls.Add(List1)
		Me.MnuDispMode1.SetIndex(_MnuDispMode1_0, CType(0, Short))
		Me.MnuDispMode1.SetIndex(_MnuDispMode1_1, CType(1, Short))
		CType(Me.MnuDispMode1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuManual, Me.MnuDispMode, Me.MnuCheckItem})
		Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSaveStting, Me.MnuNon1, Me.MnuExit})
		Me.MnuManual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuReSend, Me.MnuReDisp})
		Me.MnuDispMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MnuDispMode1_0, Me._MnuDispMode1_1})
		Me.MnuCheckItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAppInfo, Me.MnuGetData, Me.MnuManualCtrl, Me.MnuSetCommand, Me.MnuExt})
		Me.Controls.Add(MainMenu1)
		Me.MainMenu1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
