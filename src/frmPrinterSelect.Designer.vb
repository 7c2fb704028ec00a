<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPrinterSelect
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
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
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents CmdCancelButton As System.Windows.Forms.Button
	Public WithEvents CmdOKButton As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrinterSelect))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.List1 = New System.Windows.Forms.ListBox
		Me.CmdCancelButton = New System.Windows.Forms.Button
		Me.CmdOKButton = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'List1
		'
		Me.List1.AccessibleDescription = Nothing
		Me.List1.AccessibleName = Nothing
		resources.ApplyResources(Me.List1, "List1")
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.BackgroundImage = Nothing
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.Name = "List1"
		Me.ToolTip1.SetToolTip(Me.List1, resources.GetString("List1.ToolTip"))
		'
		'CmdCancelButton
		'
		Me.CmdCancelButton.AccessibleDescription = Nothing
		Me.CmdCancelButton.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdCancelButton, "CmdCancelButton")
		Me.CmdCancelButton.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCancelButton.BackgroundImage = Nothing
		Me.CmdCancelButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCancelButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCancelButton.Name = "CmdCancelButton"
		Me.ToolTip1.SetToolTip(Me.CmdCancelButton, resources.GetString("CmdCancelButton.ToolTip"))
		Me.CmdCancelButton.UseVisualStyleBackColor = False
		'
		'CmdOKButton
		'
		Me.CmdOKButton.AccessibleDescription = Nothing
		Me.CmdOKButton.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdOKButton, "CmdOKButton")
		Me.CmdOKButton.BackColor = System.Drawing.SystemColors.Control
		Me.CmdOKButton.BackgroundImage = Nothing
		Me.CmdOKButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdOKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdOKButton.Name = "CmdOKButton"
		Me.ToolTip1.SetToolTip(Me.CmdOKButton, resources.GetString("CmdOKButton.ToolTip"))
		Me.CmdOKButton.UseVisualStyleBackColor = False
		'
		'frmPrinterSelect
		'
		Me.AccessibleDescription = Nothing
		Me.AccessibleName = Nothing
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = Nothing
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.CmdCancelButton)
		Me.Controls.Add(Me.CmdOKButton)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPrinterSelect"
		Me.ShowInTaskbar = False
		Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
