<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSetting
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents TxtSelectPrinter As System.Windows.Forms.TextBox
	Public WithEvents FamSelectPrinter As System.Windows.Forms.GroupBox
	Public WithEvents CmdPrintoutStart As System.Windows.Forms.Button
	Public WithEvents CmdSelectPrinter As System.Windows.Forms.Button
	Public WithEvents Check4 As System.Windows.Forms.CheckBox
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintSetting))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FamSelectPrinter = New System.Windows.Forms.GroupBox
        Me.TxtSelectPrinter = New System.Windows.Forms.TextBox
        Me.CmdPrintoutStart = New System.Windows.Forms.Button
        Me.CmdSelectPrinter = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Check4 = New System.Windows.Forms.CheckBox
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pPrev = New System.Windows.Forms.PrintPreviewDialog
        Me.pd = New System.Drawing.Printing.PrintDocument
        Me.FamSelectPrinter.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FamSelectPrinter
        '
        Me.FamSelectPrinter.AccessibleDescription = Nothing
        Me.FamSelectPrinter.AccessibleName = Nothing
        resources.ApplyResources(Me.FamSelectPrinter, "FamSelectPrinter")
        Me.FamSelectPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.FamSelectPrinter.BackgroundImage = Nothing
        Me.FamSelectPrinter.Controls.Add(Me.TxtSelectPrinter)
        Me.FamSelectPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FamSelectPrinter.Name = "FamSelectPrinter"
        Me.FamSelectPrinter.TabStop = False
        Me.ToolTip1.SetToolTip(Me.FamSelectPrinter, resources.GetString("FamSelectPrinter.ToolTip"))
        '
        'TxtSelectPrinter
        '
        Me.TxtSelectPrinter.AcceptsReturn = True
        Me.TxtSelectPrinter.AccessibleDescription = Nothing
        Me.TxtSelectPrinter.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtSelectPrinter, "TxtSelectPrinter")
        Me.TxtSelectPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.TxtSelectPrinter.BackgroundImage = Nothing
        Me.TxtSelectPrinter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSelectPrinter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtSelectPrinter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtSelectPrinter.Name = "TxtSelectPrinter"
        Me.TxtSelectPrinter.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtSelectPrinter, resources.GetString("TxtSelectPrinter.ToolTip"))
        '
        'CmdPrintoutStart
        '
        Me.CmdPrintoutStart.AccessibleDescription = Nothing
        Me.CmdPrintoutStart.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdPrintoutStart, "CmdPrintoutStart")
        Me.CmdPrintoutStart.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPrintoutStart.BackgroundImage = Nothing
        Me.CmdPrintoutStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPrintoutStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPrintoutStart.Name = "CmdPrintoutStart"
        Me.ToolTip1.SetToolTip(Me.CmdPrintoutStart, resources.GetString("CmdPrintoutStart.ToolTip"))
        Me.CmdPrintoutStart.UseVisualStyleBackColor = False
        '
        'CmdSelectPrinter
        '
        Me.CmdSelectPrinter.AccessibleDescription = Nothing
        Me.CmdSelectPrinter.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSelectPrinter, "CmdSelectPrinter")
        Me.CmdSelectPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelectPrinter.BackgroundImage = Nothing
        Me.CmdSelectPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSelectPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelectPrinter.Name = "CmdSelectPrinter"
        Me.ToolTip1.SetToolTip(Me.CmdSelectPrinter, resources.GetString("CmdSelectPrinter.ToolTip"))
        Me.CmdSelectPrinter.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.AccessibleDescription = Nothing
        Me.Frame1.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.BackgroundImage = Nothing
        Me.Frame1.Controls.Add(Me.Check4)
        Me.Frame1.Controls.Add(Me.Check3)
        Me.Frame1.Controls.Add(Me.Check2)
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame1, resources.GetString("Frame1.ToolTip"))
        '
        'Check4
        '
        Me.Check4.AccessibleDescription = Nothing
        Me.Check4.AccessibleName = Nothing
        resources.ApplyResources(Me.Check4, "Check4")
        Me.Check4.BackColor = System.Drawing.SystemColors.Control
        Me.Check4.BackgroundImage = Nothing
        Me.Check4.Checked = True
        Me.Check4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check4.Name = "Check4"
        Me.ToolTip1.SetToolTip(Me.Check4, resources.GetString("Check4.ToolTip"))
        Me.Check4.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.AccessibleDescription = Nothing
        Me.Check3.AccessibleName = Nothing
        resources.ApplyResources(Me.Check3, "Check3")
        Me.Check3.BackColor = System.Drawing.SystemColors.Control
        Me.Check3.BackgroundImage = Nothing
        Me.Check3.Checked = True
        Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Name = "Check3"
        Me.ToolTip1.SetToolTip(Me.Check3, resources.GetString("Check3.ToolTip"))
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.AccessibleDescription = Nothing
        Me.Check2.AccessibleName = Nothing
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.BackgroundImage = Nothing
        Me.Check2.Checked = True
        Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Name = "Check2"
        Me.ToolTip1.SetToolTip(Me.Check2, resources.GetString("Check2.ToolTip"))
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.AccessibleDescription = Nothing
        Me.Check1.AccessibleName = Nothing
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.BackgroundImage = Nothing
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Name = "Check1"
        Me.ToolTip1.SetToolTip(Me.Check1, resources.GetString("Check1.ToolTip"))
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'pPrev
        '
        Me.pPrev.AccessibleDescription = Nothing
        Me.pPrev.AccessibleName = Nothing
        resources.ApplyResources(Me.pPrev, "pPrev")
        Me.pPrev.BackgroundImage = Nothing
        Me.pPrev.Font = Nothing
        Me.pPrev.Name = "pPrev"
        Me.ToolTip1.SetToolTip(Me.pPrev, resources.GetString("pPrev.ToolTip"))
        '
        'frmPrintSetting
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.FamSelectPrinter)
        Me.Controls.Add(Me.CmdPrintoutStart)
        Me.Controls.Add(Me.CmdSelectPrinter)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintSetting"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.FamSelectPrinter.ResumeLayout(False)
        Me.FamSelectPrinter.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    Friend WithEvents pPrev As System.Windows.Forms.PrintPreviewDialog
#End Region 
End Class
