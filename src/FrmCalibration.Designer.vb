<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalibration
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
    Public WithEvents Cmd_Transfer As System.Windows.Forms.Button
    Public WithEvents Cmd_Calling As System.Windows.Forms.Button
    Public WithEvents Cmd_Reading As System.Windows.Forms.Button
    Public WithEvents MSFlexGrid1 As AxMSFlexGridLib.AxMSFlexGrid
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCalibration))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cmd_Transfer = New System.Windows.Forms.Button
        Me.Cmd_Calling = New System.Windows.Forms.Button
        Me.Cmd_Reading = New System.Windows.Forms.Button
        Me.MSFlexGrid1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_Transfer
        '
        Me.Cmd_Transfer.AccessibleDescription = Nothing
        Me.Cmd_Transfer.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmd_Transfer, "Cmd_Transfer")
        Me.Cmd_Transfer.BackColor = System.Drawing.SystemColors.Control
        Me.Cmd_Transfer.BackgroundImage = Nothing
        Me.Cmd_Transfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmd_Transfer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Transfer.Name = "Cmd_Transfer"
        Me.ToolTip1.SetToolTip(Me.Cmd_Transfer, resources.GetString("Cmd_Transfer.ToolTip"))
        Me.Cmd_Transfer.UseVisualStyleBackColor = False
        '
        'Cmd_Calling
        '
        Me.Cmd_Calling.AccessibleDescription = Nothing
        Me.Cmd_Calling.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmd_Calling, "Cmd_Calling")
        Me.Cmd_Calling.BackColor = System.Drawing.SystemColors.Control
        Me.Cmd_Calling.BackgroundImage = Nothing
        Me.Cmd_Calling.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmd_Calling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Calling.Name = "Cmd_Calling"
        Me.ToolTip1.SetToolTip(Me.Cmd_Calling, resources.GetString("Cmd_Calling.ToolTip"))
        Me.Cmd_Calling.UseVisualStyleBackColor = False
        '
        'Cmd_Reading
        '
        Me.Cmd_Reading.AccessibleDescription = Nothing
        Me.Cmd_Reading.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmd_Reading, "Cmd_Reading")
        Me.Cmd_Reading.BackColor = System.Drawing.SystemColors.Control
        Me.Cmd_Reading.BackgroundImage = Nothing
        Me.Cmd_Reading.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmd_Reading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Reading.Name = "Cmd_Reading"
        Me.ToolTip1.SetToolTip(Me.Cmd_Reading, resources.GetString("Cmd_Reading.ToolTip"))
        Me.Cmd_Reading.UseVisualStyleBackColor = False
        '
        'MSFlexGrid1
        '
        Me.MSFlexGrid1.AccessibleDescription = Nothing
        Me.MSFlexGrid1.AccessibleName = Nothing
        resources.ApplyResources(Me.MSFlexGrid1, "MSFlexGrid1")
        Me.MSFlexGrid1.Name = "MSFlexGrid1"
        Me.MSFlexGrid1.OcxState = CType(resources.GetObject("MSFlexGrid1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ToolTip1.SetToolTip(Me.MSFlexGrid1, resources.GetString("MSFlexGrid1.ToolTip"))
        '
        'CommonDialog1Open
        '
        resources.ApplyResources(Me.CommonDialog1Open, "CommonDialog1Open")
        '
        'FrmCalibration
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Cmd_Transfer)
        Me.Controls.Add(Me.Cmd_Calling)
        Me.Controls.Add(Me.Cmd_Reading)
        Me.Controls.Add(Me.MSFlexGrid1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCalibration"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
