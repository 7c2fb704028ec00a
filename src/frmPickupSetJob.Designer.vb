<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPickupSetJob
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
	Public WithEvents MnuDeleteLine As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MnuNon1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents MnuAllDelte As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MnuSursor As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents MSFlexGrid1 As AxMSFlexGridLib.AxMSFlexGrid
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPickupSetJob))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MnuSursor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDeleteLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNon1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuAllDelte = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CmdSaveCSV = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.MSFlexGrid1 = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.PopCurosrMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopDeleteLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PopAllDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.pv = New System.Windows.Forms.PrintPreviewDialog()
        Me.pd = New System.Drawing.Printing.PrintDocument()
        Me.MainMenu1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopCurosrMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.AccessibleDescription = Nothing
        Me.MainMenu1.AccessibleName = Nothing
        resources.ApplyResources(Me.MainMenu1, "MainMenu1")
        Me.MainMenu1.BackgroundImage = Nothing
        Me.MainMenu1.Font = Nothing
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSursor})
        Me.MainMenu1.Name = "MainMenu1"
        Me.ToolTip1.SetToolTip(Me.MainMenu1, resources.GetString("MainMenu1.ToolTip"))
        '
        'MnuSursor
        '
        Me.MnuSursor.AccessibleDescription = Nothing
        Me.MnuSursor.AccessibleName = Nothing
        resources.ApplyResources(Me.MnuSursor, "MnuSursor")
        Me.MnuSursor.BackgroundImage = Nothing
        Me.MnuSursor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDeleteLine, Me.MnuNon1, Me.MnuAllDelte})
        Me.MnuSursor.Name = "MnuSursor"
        Me.MnuSursor.ShortcutKeyDisplayString = Nothing
        '
        'MnuDeleteLine
        '
        Me.MnuDeleteLine.AccessibleDescription = Nothing
        Me.MnuDeleteLine.AccessibleName = Nothing
        resources.ApplyResources(Me.MnuDeleteLine, "MnuDeleteLine")
        Me.MnuDeleteLine.BackgroundImage = Nothing
        Me.MnuDeleteLine.Name = "MnuDeleteLine"
        Me.MnuDeleteLine.ShortcutKeyDisplayString = Nothing
        '
        'MnuNon1
        '
        Me.MnuNon1.AccessibleDescription = Nothing
        Me.MnuNon1.AccessibleName = Nothing
        resources.ApplyResources(Me.MnuNon1, "MnuNon1")
        Me.MnuNon1.Name = "MnuNon1"
        '
        'MnuAllDelte
        '
        Me.MnuAllDelte.AccessibleDescription = Nothing
        Me.MnuAllDelte.AccessibleName = Nothing
        resources.ApplyResources(Me.MnuAllDelte, "MnuAllDelte")
        Me.MnuAllDelte.BackgroundImage = Nothing
        Me.MnuAllDelte.Name = "MnuAllDelte"
        Me.MnuAllDelte.ShortcutKeyDisplayString = Nothing
        '
        'Frame2
        '
        Me.Frame2.AccessibleDescription = Nothing
        Me.Frame2.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.BackgroundImage = Nothing
        Me.Frame2.Controls.Add(Me.CmdSaveCSV)
        Me.Frame2.Controls.Add(Me.Command1)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, resources.GetString("Frame2.ToolTip"))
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
        'Command1
        '
        Me.Command1.AccessibleDescription = Nothing
        Me.Command1.AccessibleName = Nothing
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.BackgroundImage = Nothing
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Name = "Command1"
        Me.ToolTip1.SetToolTip(Me.Command1, resources.GetString("Command1.ToolTip"))
        Me.Command1.UseVisualStyleBackColor = False
        '
        'MSFlexGrid1
        '
        Me.MSFlexGrid1.AccessibleDescription = Nothing
        Me.MSFlexGrid1.AccessibleName = Nothing
        resources.ApplyResources(Me.MSFlexGrid1, "MSFlexGrid1")
        Me.MSFlexGrid1.ContextMenuStrip = Me.PopCurosrMenu
        Me.MSFlexGrid1.Name = "MSFlexGrid1"
        Me.MSFlexGrid1.OcxState = CType(resources.GetObject("MSFlexGrid1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ToolTip1.SetToolTip(Me.MSFlexGrid1, resources.GetString("MSFlexGrid1.ToolTip"))
        '
        'PopCurosrMenu
        '
        Me.PopCurosrMenu.AccessibleDescription = Nothing
        Me.PopCurosrMenu.AccessibleName = Nothing
        resources.ApplyResources(Me.PopCurosrMenu, "PopCurosrMenu")
        Me.PopCurosrMenu.BackgroundImage = Nothing
        Me.PopCurosrMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopDeleteLine, Me.PopSeparator1, Me.PopAllDelete})
        Me.PopCurosrMenu.Name = "ContextMenuStrip1"
        Me.ToolTip1.SetToolTip(Me.PopCurosrMenu, resources.GetString("PopCurosrMenu.ToolTip"))
        '
        'PopDeleteLine
        '
        Me.PopDeleteLine.AccessibleDescription = Nothing
        Me.PopDeleteLine.AccessibleName = Nothing
        resources.ApplyResources(Me.PopDeleteLine, "PopDeleteLine")
        Me.PopDeleteLine.BackgroundImage = Nothing
        Me.PopDeleteLine.Name = "PopDeleteLine"
        Me.PopDeleteLine.ShortcutKeyDisplayString = Nothing
        '
        'PopSeparator1
        '
        Me.PopSeparator1.AccessibleDescription = Nothing
        Me.PopSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.PopSeparator1, "PopSeparator1")
        Me.PopSeparator1.Name = "PopSeparator1"
        '
        'PopAllDelete
        '
        Me.PopAllDelete.AccessibleDescription = Nothing
        Me.PopAllDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.PopAllDelete, "PopAllDelete")
        Me.PopAllDelete.BackgroundImage = Nothing
        Me.PopAllDelete.Name = "PopAllDelete"
        Me.PopAllDelete.ShortcutKeyDisplayString = Nothing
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
        'frmPickupSetJob
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.ContextMenuStrip = Me.PopCurosrMenu
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MSFlexGrid1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPickupSetJob"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopCurosrMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmdSaveCSV As System.Windows.Forms.Button
    Friend WithEvents PopCurosrMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PopDeleteLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopAllDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pv As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
#End Region
End Class
