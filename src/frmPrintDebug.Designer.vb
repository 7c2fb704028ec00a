<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPrintDebug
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
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _Command1_1 As System.Windows.Forms.Button
	Public WithEvents _Command1_0 As System.Windows.Forms.Button
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Command2 = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._Command1_1 = New System.Windows.Forms.Button
		Me._Command1_0 = New System.Windows.Forms.Button
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Frame1.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(680, 580)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(69, 41)
		Me.Command2.TabIndex = 5
		Me.Command2.Text = "Command2"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Text1)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(674, 670)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(75, 47)
		Me.Frame1.TabIndex = 3
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "1頁印刷数"
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(22, 16)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(41, 23)
		Me.Text1.TabIndex = 4
		Me.Text1.Text = "5"
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_Command1_1
		'
		Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.SetIndex(Me._Command1_1, CType(1, Short))
		Me._Command1_1.Location = New System.Drawing.Point(670, 784)
		Me._Command1_1.Name = "_Command1_1"
		Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_1.Size = New System.Drawing.Size(81, 47)
		Me._Command1_1.TabIndex = 2
		Me._Command1_1.Text = "DarwGraph"
		Me._Command1_1.UseVisualStyleBackColor = False
		'
		'_Command1_0
		'
		Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.SetIndex(Me._Command1_0, CType(0, Short))
		Me._Command1_0.Location = New System.Drawing.Point(670, 730)
		Me._Command1_0.Name = "_Command1_0"
		Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_0.Size = New System.Drawing.Size(81, 49)
		Me._Command1_0.TabIndex = 1
		Me._Command1_0.Text = "print"
		Me._Command1_0.UseVisualStyleBackColor = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(12, 14)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(651, 867)
		Me.Picture1.TabIndex = 0
		'
		'frmPrintDebug
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(765, 894)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me._Command1_1)
		Me.Controls.Add(Me._Command1_0)
		Me.Controls.Add(Me.Picture1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(34, 94)
		Me.Name = "frmPrintDebug"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Frame1.ResumeLayout(False)
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
