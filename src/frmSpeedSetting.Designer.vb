<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpeedSetting
#Region "Windows Form 設計工具產生的程式代碼 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form 覆寫 Dispose 以清除元件清單。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CmdSpeedSelect15 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect14 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect13 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect12 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect11 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect10 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect9 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect8 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect7 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect6 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect5 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect4 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect3 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect2 As System.Windows.Forms.Button
	Public WithEvents CmdSpeedSelect1 As System.Windows.Forms.Button
	Public WithEvents TxtFreeSpeed As System.Windows.Forms.TextBox
	Public WithEvents CmdSpeedSelect As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'注意: 以下為 Windows Form 設計工具所需的程序
	'可以使用 Windows Form 設計工具進行修改。
	'請不要使用程式碼編輯器進行修改。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpeedSetting))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CmdSpeedSelect15 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect14 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect13 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect12 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect11 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect10 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect9 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect8 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect7 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect6 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect5 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect4 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect3 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect2 = New System.Windows.Forms.Button
		Me.CmdSpeedSelect1 = New System.Windows.Forms.Button
		Me.TxtFreeSpeed = New System.Windows.Forms.TextBox
		Me.CmdSpeedSelect = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		CType(Me.CmdSpeedSelect, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.CmdSpeedSelect15.AccessibleDescription = Nothing
		Me.CmdSpeedSelect15.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect15, "CmdSpeedSelect15")
		Me.CmdSpeedSelect15.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect15.BackgroundImage = Nothing
		Me.CmdSpeedSelect15.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect15, CType(15, Short))
		Me.CmdSpeedSelect15.Name = "CmdSpeedSelect15"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect15, resources.GetString("CmdSpeedSelect15.ToolTip"))
		Me.CmdSpeedSelect15.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect14.AccessibleDescription = Nothing
		Me.CmdSpeedSelect14.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect14, "CmdSpeedSelect14")
		Me.CmdSpeedSelect14.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect14.BackgroundImage = Nothing
		Me.CmdSpeedSelect14.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect14, CType(13, Short))
		Me.CmdSpeedSelect14.Name = "CmdSpeedSelect14"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect14, resources.GetString("CmdSpeedSelect14.ToolTip"))
		Me.CmdSpeedSelect14.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect13.AccessibleDescription = Nothing
		Me.CmdSpeedSelect13.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect13, "CmdSpeedSelect13")
		Me.CmdSpeedSelect13.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect13.BackgroundImage = Nothing
		Me.CmdSpeedSelect13.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect13, CType(12, Short))
		Me.CmdSpeedSelect13.Name = "CmdSpeedSelect13"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect13, resources.GetString("CmdSpeedSelect13.ToolTip"))
		Me.CmdSpeedSelect13.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect12.AccessibleDescription = Nothing
		Me.CmdSpeedSelect12.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect12, "CmdSpeedSelect12")
		Me.CmdSpeedSelect12.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect12.BackgroundImage = Nothing
		Me.CmdSpeedSelect12.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect12, CType(11, Short))
		Me.CmdSpeedSelect12.Name = "CmdSpeedSelect12"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect12, resources.GetString("CmdSpeedSelect12.ToolTip"))
		Me.CmdSpeedSelect12.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect11.AccessibleDescription = Nothing
		Me.CmdSpeedSelect11.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect11, "CmdSpeedSelect11")
		Me.CmdSpeedSelect11.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect11.BackgroundImage = Nothing
		Me.CmdSpeedSelect11.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect11, CType(10, Short))
		Me.CmdSpeedSelect11.Name = "CmdSpeedSelect11"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect11, resources.GetString("CmdSpeedSelect11.ToolTip"))
		Me.CmdSpeedSelect11.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect10.AccessibleDescription = Nothing
		Me.CmdSpeedSelect10.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect10, "CmdSpeedSelect10")
		Me.CmdSpeedSelect10.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect10.BackgroundImage = Nothing
		Me.CmdSpeedSelect10.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect10, CType(9, Short))
		Me.CmdSpeedSelect10.Name = "CmdSpeedSelect10"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect10, resources.GetString("CmdSpeedSelect10.ToolTip"))
		Me.CmdSpeedSelect10.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect9.AccessibleDescription = Nothing
		Me.CmdSpeedSelect9.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect9, "CmdSpeedSelect9")
		Me.CmdSpeedSelect9.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect9.BackgroundImage = Nothing
		Me.CmdSpeedSelect9.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect9, CType(8, Short))
		Me.CmdSpeedSelect9.Name = "CmdSpeedSelect9"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect9, resources.GetString("CmdSpeedSelect9.ToolTip"))
		Me.CmdSpeedSelect9.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect8.AccessibleDescription = Nothing
		Me.CmdSpeedSelect8.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect8, "CmdSpeedSelect8")
		Me.CmdSpeedSelect8.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect8.BackgroundImage = Nothing
		Me.CmdSpeedSelect8.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect8, CType(7, Short))
		Me.CmdSpeedSelect8.Name = "CmdSpeedSelect8"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect8, resources.GetString("CmdSpeedSelect8.ToolTip"))
		Me.CmdSpeedSelect8.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect7.AccessibleDescription = Nothing
		Me.CmdSpeedSelect7.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect7, "CmdSpeedSelect7")
		Me.CmdSpeedSelect7.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect7.BackgroundImage = Nothing
		Me.CmdSpeedSelect7.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect7, CType(6, Short))
		Me.CmdSpeedSelect7.Name = "CmdSpeedSelect7"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect7, resources.GetString("CmdSpeedSelect7.ToolTip"))
		Me.CmdSpeedSelect7.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect6.AccessibleDescription = Nothing
		Me.CmdSpeedSelect6.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect6, "CmdSpeedSelect6")
		Me.CmdSpeedSelect6.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect6.BackgroundImage = Nothing
		Me.CmdSpeedSelect6.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect6, CType(5, Short))
		Me.CmdSpeedSelect6.Name = "CmdSpeedSelect6"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect6, resources.GetString("CmdSpeedSelect6.ToolTip"))
		Me.CmdSpeedSelect6.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect5.AccessibleDescription = Nothing
		Me.CmdSpeedSelect5.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect5, "CmdSpeedSelect5")
		Me.CmdSpeedSelect5.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect5.BackgroundImage = Nothing
		Me.CmdSpeedSelect5.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect5, CType(4, Short))
		Me.CmdSpeedSelect5.Name = "CmdSpeedSelect5"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect5, resources.GetString("CmdSpeedSelect5.ToolTip"))
		Me.CmdSpeedSelect5.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect4.AccessibleDescription = Nothing
		Me.CmdSpeedSelect4.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect4, "CmdSpeedSelect4")
		Me.CmdSpeedSelect4.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect4.BackgroundImage = Nothing
		Me.CmdSpeedSelect4.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect4, CType(3, Short))
		Me.CmdSpeedSelect4.Name = "CmdSpeedSelect4"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect4, resources.GetString("CmdSpeedSelect4.ToolTip"))
		Me.CmdSpeedSelect4.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect3.AccessibleDescription = Nothing
		Me.CmdSpeedSelect3.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect3, "CmdSpeedSelect3")
		Me.CmdSpeedSelect3.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect3.BackgroundImage = Nothing
		Me.CmdSpeedSelect3.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect3, CType(2, Short))
		Me.CmdSpeedSelect3.Name = "CmdSpeedSelect3"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect3, resources.GetString("CmdSpeedSelect3.ToolTip"))
		Me.CmdSpeedSelect3.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect2.AccessibleDescription = Nothing
		Me.CmdSpeedSelect2.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect2, "CmdSpeedSelect2")
		Me.CmdSpeedSelect2.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect2.BackgroundImage = Nothing
		Me.CmdSpeedSelect2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect2, CType(1, Short))
		Me.CmdSpeedSelect2.Name = "CmdSpeedSelect2"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect2, resources.GetString("CmdSpeedSelect2.ToolTip"))
		Me.CmdSpeedSelect2.UseVisualStyleBackColor = False
		Me.CmdSpeedSelect1.AccessibleDescription = Nothing
		Me.CmdSpeedSelect1.AccessibleName = Nothing
		resources.ApplyResources(Me.CmdSpeedSelect1, "CmdSpeedSelect1")
		Me.CmdSpeedSelect1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSpeedSelect1.BackgroundImage = Nothing
		Me.CmdSpeedSelect1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSpeedSelect1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSpeedSelect.SetIndex(Me.CmdSpeedSelect1, CType(0, Short))
		Me.CmdSpeedSelect1.Name = "CmdSpeedSelect1"
		Me.ToolTip1.SetToolTip(Me.CmdSpeedSelect1, resources.GetString("CmdSpeedSelect1.ToolTip"))
		Me.CmdSpeedSelect1.UseVisualStyleBackColor = False
		Me.TxtFreeSpeed.AcceptsReturn = True
		Me.TxtFreeSpeed.AccessibleDescription = Nothing
		Me.TxtFreeSpeed.AccessibleName = Nothing
		resources.ApplyResources(Me.TxtFreeSpeed, "TxtFreeSpeed")
		Me.TxtFreeSpeed.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFreeSpeed.BackgroundImage = Nothing
		Me.TxtFreeSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtFreeSpeed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFreeSpeed.Name = "TxtFreeSpeed"
		Me.ToolTip1.SetToolTip(Me.TxtFreeSpeed, resources.GetString("TxtFreeSpeed.ToolTip"))
		Me.AccessibleDescription = Nothing
		Me.AccessibleName = Nothing
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = Nothing
		Me.Controls.Add(Me.CmdSpeedSelect15)
		Me.Controls.Add(Me.CmdSpeedSelect14)
		Me.Controls.Add(Me.CmdSpeedSelect13)
		Me.Controls.Add(Me.CmdSpeedSelect12)
		Me.Controls.Add(Me.CmdSpeedSelect11)
		Me.Controls.Add(Me.CmdSpeedSelect10)
		Me.Controls.Add(Me.CmdSpeedSelect9)
		Me.Controls.Add(Me.CmdSpeedSelect8)
		Me.Controls.Add(Me.CmdSpeedSelect7)
		Me.Controls.Add(Me.CmdSpeedSelect6)
		Me.Controls.Add(Me.CmdSpeedSelect5)
		Me.Controls.Add(Me.CmdSpeedSelect4)
		Me.Controls.Add(Me.CmdSpeedSelect3)
		Me.Controls.Add(Me.CmdSpeedSelect2)
		Me.Controls.Add(Me.CmdSpeedSelect1)
		Me.Controls.Add(Me.TxtFreeSpeed)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSpeedSetting"
		Me.ShowInTaskbar = False
		Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
		CType(Me.CmdSpeedSelect, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
