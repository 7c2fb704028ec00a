<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppMain
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Windows フォーム デザイナでは、この呼び出しが必要です。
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
    Public WithEvents MnuNewTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuLoadTestData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSaveTestData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuLoadCondFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSaveCondFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuLoadWaveGraph As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSaveWaveGraph As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuSelectPrinter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSystem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuCalibration As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuMaintenance As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSetting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuOnline As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuOffLine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuLineConnect As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuCursorDisp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuOperation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuCommandCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuPrintTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuDebug As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuDispStandInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuVersion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuDisplayGraph As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnuprintout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuGraphCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator9 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuSetCursorData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuGraphMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuChangeColor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuDeleteLine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSeprator11 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuAllDelete As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuOverDraw As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuDeleteLineTotal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuTotalData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuNewTest = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuLoadTestData = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSaveTestData = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuLoadCondFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSaveCondFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator12 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuLoadWaveGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSaveWaveGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuSelectPrinter = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSystem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuCalibration = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuMaintenance = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuLineConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOnline = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOffLine = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuCursorDisp = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDebug = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuCommandCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuPrintTest = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuGraphMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDisplayGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnuprintout = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuGraphCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator9 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuSetCursorData = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDispStandInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOverDraw = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuChangeColor = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuDeleteLine = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSeprator11 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuAllDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTotalData = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDeleteLineTotal = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.dspTestDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.dspTester = New System.Windows.Forms.ToolStripStatusLabel
		Me.dspTestItem = New System.Windows.Forms.ToolStripStatusLabel
		Me.dspMemo = New System.Windows.Forms.ToolStripStatusLabel
        Me.MainMenu1.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.SuspendLayout()
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuSetting, Me.MnuOperation, Me.MnuDebug, Me.MnuGraphMenu, Me.MnuAbout, Me.MnuOverDraw, Me.MnuTotalData})
		resources.ApplyResources(Me.MainMenu1, "MainMenu1")
		Me.MainMenu1.Name = "MainMenu1"
		Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNewTest, Me.MnuSeprator1, Me.MnuLoadTestData, Me.MnuSaveTestData, Me.MnuSeprator2, Me.MnuLoadCondFile, Me.MnuSaveCondFile, Me.MnuSeprator12, Me.MnuLoadWaveGraph, Me.MnuSaveWaveGraph, Me.MnuSeprator3, Me.MnuSelectPrinter, Me.MnuSeprator4, Me.MnuExit})
		Me.MnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuFile.Name = "MnuFile"
		resources.ApplyResources(Me.MnuFile, "MnuFile")
		Me.MnuNewTest.Name = "MnuNewTest"
		resources.ApplyResources(Me.MnuNewTest, "MnuNewTest")
		Me.MnuSeprator1.Name = "MnuSeprator1"
		resources.ApplyResources(Me.MnuSeprator1, "MnuSeprator1")
		Me.MnuLoadTestData.Name = "MnuLoadTestData"
		resources.ApplyResources(Me.MnuLoadTestData, "MnuLoadTestData")
		Me.MnuSaveTestData.Name = "MnuSaveTestData"
		resources.ApplyResources(Me.MnuSaveTestData, "MnuSaveTestData")
		Me.MnuSeprator2.Name = "MnuSeprator2"
		resources.ApplyResources(Me.MnuSeprator2, "MnuSeprator2")
		Me.MnuLoadCondFile.Name = "MnuLoadCondFile"
		resources.ApplyResources(Me.MnuLoadCondFile, "MnuLoadCondFile")
		Me.MnuSaveCondFile.Name = "MnuSaveCondFile"
		resources.ApplyResources(Me.MnuSaveCondFile, "MnuSaveCondFile")
		Me.MnuSeprator12.Name = "MnuSeprator12"
		resources.ApplyResources(Me.MnuSeprator12, "MnuSeprator12")
		Me.MnuLoadWaveGraph.Name = "MnuLoadWaveGraph"
		resources.ApplyResources(Me.MnuLoadWaveGraph, "MnuLoadWaveGraph")
		Me.MnuSaveWaveGraph.Name = "MnuSaveWaveGraph"
		resources.ApplyResources(Me.MnuSaveWaveGraph, "MnuSaveWaveGraph")
		Me.MnuSeprator3.Name = "MnuSeprator3"
		resources.ApplyResources(Me.MnuSeprator3, "MnuSeprator3")
		Me.MnuSelectPrinter.Name = "MnuSelectPrinter"
		resources.ApplyResources(Me.MnuSelectPrinter, "MnuSelectPrinter")
		Me.MnuSeprator4.Name = "MnuSeprator4"
		resources.ApplyResources(Me.MnuSeprator4, "MnuSeprator4")
		Me.MnuExit.Name = "MnuExit"
		resources.ApplyResources(Me.MnuExit, "MnuExit")
		Me.MnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSystem, Me.MnuSeprator5, Me.MnuCalibration, Me.MnuSeprator6, Me.MnuMaintenance})
		Me.MnuSetting.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuSetting.Name = "MnuSetting"
		resources.ApplyResources(Me.MnuSetting, "MnuSetting")
		Me.MnuSystem.Name = "MnuSystem"
		resources.ApplyResources(Me.MnuSystem, "MnuSystem")
		Me.MnuSeprator5.Name = "MnuSeprator5"
		resources.ApplyResources(Me.MnuSeprator5, "MnuSeprator5")
		Me.MnuCalibration.Name = "MnuCalibration"
		resources.ApplyResources(Me.MnuCalibration, "MnuCalibration")
		Me.MnuSeprator6.Name = "MnuSeprator6"
		resources.ApplyResources(Me.MnuSeprator6, "MnuSeprator6")
		Me.MnuMaintenance.Name = "MnuMaintenance"
		resources.ApplyResources(Me.MnuMaintenance, "MnuMaintenance")
		Me.MnuOperation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuLineConnect, Me.MnuCursorDisp})
		Me.MnuOperation.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuOperation.Name = "MnuOperation"
		resources.ApplyResources(Me.MnuOperation, "MnuOperation")
		Me.MnuLineConnect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuOnline, Me.MnuOffLine})
		Me.MnuLineConnect.Name = "MnuLineConnect"
		resources.ApplyResources(Me.MnuLineConnect, "MnuLineConnect")
		Me.MnuOnline.Checked = True
		Me.MnuOnline.CheckState = System.Windows.Forms.CheckState.Checked
		Me.MnuOnline.Name = "MnuOnline"
		resources.ApplyResources(Me.MnuOnline, "MnuOnline")
		Me.MnuOffLine.Name = "MnuOffLine"
		resources.ApplyResources(Me.MnuOffLine, "MnuOffLine")
		Me.MnuCursorDisp.Name = "MnuCursorDisp"
		resources.ApplyResources(Me.MnuCursorDisp, "MnuCursorDisp")
		Me.MnuDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCommandCheck, Me.MnuPrintTest})
		Me.MnuDebug.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuDebug.Name = "MnuDebug"
		resources.ApplyResources(Me.MnuDebug, "MnuDebug")
		Me.MnuCommandCheck.Name = "MnuCommandCheck"
		resources.ApplyResources(Me.MnuCommandCheck, "MnuCommandCheck")
		Me.MnuPrintTest.Name = "MnuPrintTest"
		resources.ApplyResources(Me.MnuPrintTest, "MnuPrintTest")
		Me.MnuGraphMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDisplayGraph, Me.Mnuprintout, Me.MnuSeprator8, Me.MnuGraphCopy, Me.MnuSeprator9, Me.MnuSetCursorData})
		Me.MnuGraphMenu.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuGraphMenu.Name = "MnuGraphMenu"
		resources.ApplyResources(Me.MnuGraphMenu, "MnuGraphMenu")
		Me.MnuDisplayGraph.Name = "MnuDisplayGraph"
		resources.ApplyResources(Me.MnuDisplayGraph, "MnuDisplayGraph")
		Me.Mnuprintout.Name = "Mnuprintout"
		resources.ApplyResources(Me.Mnuprintout, "Mnuprintout")
		Me.MnuSeprator8.Name = "MnuSeprator8"
		resources.ApplyResources(Me.MnuSeprator8, "MnuSeprator8")
		Me.MnuGraphCopy.Name = "MnuGraphCopy"
		resources.ApplyResources(Me.MnuGraphCopy, "MnuGraphCopy")
		Me.MnuSeprator9.Name = "MnuSeprator9"
		resources.ApplyResources(Me.MnuSeprator9, "MnuSeprator9")
		Me.MnuSetCursorData.Name = "MnuSetCursorData"
		resources.ApplyResources(Me.MnuSetCursorData, "MnuSetCursorData")
		Me.MnuAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDispStandInfo, Me.MnuSeprator7, Me.MnuVersion})
		Me.MnuAbout.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuAbout.Name = "MnuAbout"
		resources.ApplyResources(Me.MnuAbout, "MnuAbout")
		Me.MnuDispStandInfo.Name = "MnuDispStandInfo"
		resources.ApplyResources(Me.MnuDispStandInfo, "MnuDispStandInfo")
		Me.MnuSeprator7.Name = "MnuSeprator7"
		resources.ApplyResources(Me.MnuSeprator7, "MnuSeprator7")
		Me.MnuVersion.Name = "MnuVersion"
		resources.ApplyResources(Me.MnuVersion, "MnuVersion")
		Me.MnuOverDraw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuChangeColor, Me.MnuSeprator10, Me.MnuDeleteLine, Me.MnuSeprator11, Me.MnuAllDelete})
		Me.MnuOverDraw.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuOverDraw.Name = "MnuOverDraw"
		resources.ApplyResources(Me.MnuOverDraw, "MnuOverDraw")
		Me.MnuChangeColor.Name = "MnuChangeColor"
		resources.ApplyResources(Me.MnuChangeColor, "MnuChangeColor")
		Me.MnuSeprator10.Name = "MnuSeprator10"
		resources.ApplyResources(Me.MnuSeprator10, "MnuSeprator10")
		Me.MnuDeleteLine.Name = "MnuDeleteLine"
		resources.ApplyResources(Me.MnuDeleteLine, "MnuDeleteLine")
		Me.MnuSeprator11.Name = "MnuSeprator11"
		resources.ApplyResources(Me.MnuSeprator11, "MnuSeprator11")
		Me.MnuAllDelete.Name = "MnuAllDelete"
		resources.ApplyResources(Me.MnuAllDelete, "MnuAllDelete")
		Me.MnuTotalData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDeleteLineTotal})
		Me.MnuTotalData.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.MnuTotalData.Name = "MnuTotalData"
		resources.ApplyResources(Me.MnuTotalData, "MnuTotalData")
		Me.MnuDeleteLineTotal.Name = "MnuDeleteLineTotal"
		resources.ApplyResources(Me.MnuDeleteLineTotal, "MnuDeleteLineTotal")
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dspTestDate, Me.dspTester, Me.dspTestItem, Me.dspMemo})
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.SizingGrip = False
        resources.ApplyResources(Me.dspTestDate, "dspTestDate")
        Me.dspTestDate.BackColor = System.Drawing.SystemColors.Control
        Me.dspTestDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
		Me.dspTestDate.Name = "dspTestDate"
        resources.ApplyResources(Me.dspTester, "dspTester")
        Me.dspTester.BackColor = System.Drawing.SystemColors.Control
        Me.dspTester.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
		Me.dspTester.Name = "dspTester"
        resources.ApplyResources(Me.dspTestItem, "dspTestItem")
        Me.dspTestItem.BackColor = System.Drawing.SystemColors.Control
        Me.dspTestItem.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
		Me.dspTestItem.Name = "dspTestItem"
        resources.ApplyResources(Me.dspMemo, "dspMemo")
        Me.dspMemo.BackColor = System.Drawing.SystemColors.Control
        Me.dspMemo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
		Me.dspMemo.Name = "dspMemo"
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        resources.ApplyResources(Me, "$this")
		Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.IsMdiContainer = True
		Me.MaximizeBox = False
		Me.Name = "frmAppMain"
		Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
		Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents dspTestDate As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents dspTester As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents dspTestItem As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents dspMemo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MnuSeprator12 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
