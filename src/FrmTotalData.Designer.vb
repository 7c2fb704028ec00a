<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTotalData
#Region "Windows フォーム デザイナ生成コード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'フォーム デザイナをサポートするために必要です。
		InitializeComponent()
		Me.MdiParent = frmAppMain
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
	Public WithEvents CmdSelectTotalData As System.Windows.Forms.Button
	Public WithEvents CmdReCount As System.Windows.Forms.Button
	Public WithEvents CmdSaveCSV As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents MSFlexGrid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    Friend WithEvents pv As System.Windows.Forms.PrintPreviewDialog
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    '変更するには、Windows フォーム デザイナを使用して行ってください。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTotalData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.CmdSelectTotalData = New System.Windows.Forms.Button
        Me.CmdReCount = New System.Windows.Forms.Button
        Me.CmdSaveCSV = New System.Windows.Forms.Button
        Me.MSFlexGrid1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.pv = New System.Windows.Forms.PrintPreviewDialog
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.Frame2.SuspendLayout()
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.AccessibleDescription = Nothing
        Me.Frame2.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.BackgroundImage = Nothing
        Me.Frame2.Controls.Add(Me.CmdSelectTotalData)
        Me.Frame2.Controls.Add(Me.CmdReCount)
        Me.Frame2.Controls.Add(Me.CmdSaveCSV)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, resources.GetString("Frame2.ToolTip"))
        '
        'CmdSelectTotalData
        '
        Me.CmdSelectTotalData.AccessibleDescription = Nothing
        Me.CmdSelectTotalData.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSelectTotalData, "CmdSelectTotalData")
        Me.CmdSelectTotalData.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelectTotalData.BackgroundImage = Nothing
        Me.CmdSelectTotalData.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSelectTotalData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelectTotalData.Name = "CmdSelectTotalData"
        Me.ToolTip1.SetToolTip(Me.CmdSelectTotalData, resources.GetString("CmdSelectTotalData.ToolTip"))
        Me.CmdSelectTotalData.UseVisualStyleBackColor = False
        '
        'CmdReCount
        '
        Me.CmdReCount.AccessibleDescription = Nothing
        Me.CmdReCount.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdReCount, "CmdReCount")
        Me.CmdReCount.BackColor = System.Drawing.SystemColors.Control
        Me.CmdReCount.BackgroundImage = Nothing
        Me.CmdReCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdReCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdReCount.Name = "CmdReCount"
        Me.ToolTip1.SetToolTip(Me.CmdReCount, resources.GetString("CmdReCount.ToolTip"))
        Me.CmdReCount.UseVisualStyleBackColor = False
        '
        'CmdSaveCSV
        '
        Me.CmdSaveCSV.AccessibleDescription = Nothing
        Me.CmdSaveCSV.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSaveCSV, "CmdSaveCSV")
        Me.CmdSaveCSV.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSaveCSV.BackgroundImage = Nothing
        Me.CmdSaveCSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSaveCSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSaveCSV.Name = "CmdSaveCSV"
        Me.ToolTip1.SetToolTip(Me.CmdSaveCSV, resources.GetString("CmdSaveCSV.ToolTip"))
        Me.CmdSaveCSV.UseVisualStyleBackColor = False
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
        'pv
        '
        Me.pv.AccessibleDescription = Nothing
        Me.pv.AccessibleName = Nothing
        resources.ApplyResources(Me.pv, "pv")
        Me.pv.BackgroundImage = Nothing
        Me.pv.Font = Nothing
        Me.pv.Name = "pv"
        Me.ToolTip1.SetToolTip(Me.pv, resources.GetString("pv.ToolTip"))
        '
        'frmTotalData
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MSFlexGrid1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.Name = "frmTotalData"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Frame2.ResumeLayout(False)
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
