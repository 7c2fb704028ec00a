<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStandMaintenance
#Region "Windows フォーム デザイナによって生成されたコード "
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
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _CmdOpereation_1 As System.Windows.Forms.Button
	Public WithEvents _CmdOpereation_0 As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents CmdOpereation As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me._CmdOpereation_1 = New System.Windows.Forms.Button
		Me._CmdOpereation_0 = New System.Windows.Forms.Button
		Me.CmdOpereation = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.CmdOpereation, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.List1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(4, 4)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(345, 247)
		Me.Frame2.TabIndex = 3
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Data Disply"
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.ItemHeight = 15
		Me.List1.Location = New System.Drawing.Point(10, 18)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(323, 214)
		Me.List1.TabIndex = 4
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me._CmdOpereation_1)
		Me.Frame1.Controls.Add(Me._CmdOpereation_0)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(354, 4)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(155, 121)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Stand Operation"
		'
		'_CmdOpereation_1
		'
		Me._CmdOpereation_1.BackColor = System.Drawing.SystemColors.Control
		Me._CmdOpereation_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._CmdOpereation_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdOpereation.SetIndex(Me._CmdOpereation_1, CType(1, Short))
		Me._CmdOpereation_1.Location = New System.Drawing.Point(12, 72)
		Me._CmdOpereation_1.Name = "_CmdOpereation_1"
		Me._CmdOpereation_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CmdOpereation_1.Size = New System.Drawing.Size(129, 37)
		Me._CmdOpereation_1.TabIndex = 2
		Me._CmdOpereation_1.Text = "UpLoad Condition"
		Me._CmdOpereation_1.UseVisualStyleBackColor = False
		'
		'_CmdOpereation_0
		'
		Me._CmdOpereation_0.BackColor = System.Drawing.SystemColors.Control
		Me._CmdOpereation_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._CmdOpereation_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdOpereation.SetIndex(Me._CmdOpereation_0, CType(0, Short))
		Me._CmdOpereation_0.Location = New System.Drawing.Point(12, 20)
		Me._CmdOpereation_0.Name = "_CmdOpereation_0"
		Me._CmdOpereation_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CmdOpereation_0.Size = New System.Drawing.Size(129, 37)
		Me._CmdOpereation_0.TabIndex = 1
		Me._CmdOpereation_0.Text = "Save Condition"
		Me._CmdOpereation_0.UseVisualStyleBackColor = False
		'
		'frmStandMaintenance
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(517, 261)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(37, 151)
		Me.Name = "frmStandMaintenance"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "StandMaintenance"
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.CmdOpereation, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
