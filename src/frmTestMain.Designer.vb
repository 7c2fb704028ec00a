<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestMain
#Region "Windows フォーム デザイナで生成されたコード "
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

    Public WithEvents picGraphWindow As System.Windows.Forms.PictureBox
    Public WithEvents CmdStopKey As System.Windows.Forms.Button
    Public WithEvents CmdStartKey As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTestCount As System.Windows.Forms.TextBox
    Public WithEvents TxtNowTestCount As System.Windows.Forms.TextBox
    Public WithEvents TxtDataNowCount As System.Windows.Forms.TextBox
    Public WithEvents TxtCursorForce As System.Windows.Forms.TextBox
    Public WithEvents TxtCursorDispl As System.Windows.Forms.TextBox
    Public WithEvents TxtCursorTime As System.Windows.Forms.TextBox
    Public WithEvents TxtDataCount As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Lblaaa As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LelForceUnit As System.Windows.Forms.Label
    Public WithEvents LelDisplUnit As System.Windows.Forms.Label
    Public WithEvents LelTimeUnit As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picGraphWindow = New System.Windows.Forms.PictureBox
        Me.PopGraphMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopDisplayGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.PopPrintOut = New System.Windows.Forms.ToolStripMenuItem
        Me.PopSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PopGraphCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.PopSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PopSetCursorData = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.CmdStopKey = New System.Windows.Forms.Button
        Me.CmdStartKey = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.TxtTestCount = New System.Windows.Forms.TextBox
        Me.TxtNowTestCount = New System.Windows.Forms.TextBox
        Me.TxtDataNowCount = New System.Windows.Forms.TextBox
        Me.TxtCursorForce = New System.Windows.Forms.TextBox
        Me.TxtCursorDispl = New System.Windows.Forms.TextBox
        Me.TxtCursorTime = New System.Windows.Forms.TextBox
        Me.TxtDataCount = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Lblaaa = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LelForceUnit = New System.Windows.Forms.Label
        Me.LelDisplUnit = New System.Windows.Forms.Label
        Me.LelTimeUnit = New System.Windows.Forms.Label
        Me.picCursorWindow = New System.Windows.Forms.PictureBox
        Me.pv = New System.Windows.Forms.PrintPreviewDialog
        Me.pd = New System.Drawing.Printing.PrintDocument
        CType(Me.picGraphWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopGraphMenu.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.picCursorWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picGraphWindow
        '
        Me.picGraphWindow.BackColor = System.Drawing.Color.White
        Me.picGraphWindow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGraphWindow.CausesValidation = False
        Me.picGraphWindow.ContextMenuStrip = Me.PopGraphMenu
        Me.picGraphWindow.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picGraphWindow, "picGraphWindow")
        Me.picGraphWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picGraphWindow.Name = "picGraphWindow"
        Me.picGraphWindow.TabStop = False
        '
        'PopGraphMenu
        '
        Me.PopGraphMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopDisplayGraph, Me.PopPrintOut, Me.PopSeparator1, Me.PopGraphCopy, Me.PopSeparator2, Me.PopSetCursorData})
        Me.PopGraphMenu.Name = "PopGraphMenu"
        resources.ApplyResources(Me.PopGraphMenu, "PopGraphMenu")
        '
        'PopDisplayGraph
        '
        Me.PopDisplayGraph.Name = "PopDisplayGraph"
        resources.ApplyResources(Me.PopDisplayGraph, "PopDisplayGraph")
        '
        'PopPrintOut
        '
        Me.PopPrintOut.Name = "PopPrintOut"
        resources.ApplyResources(Me.PopPrintOut, "PopPrintOut")
        '
        'PopSeparator1
        '
        Me.PopSeparator1.Name = "PopSeparator1"
        resources.ApplyResources(Me.PopSeparator1, "PopSeparator1")
        '
        'PopGraphCopy
        '
        Me.PopGraphCopy.Name = "PopGraphCopy"
        resources.ApplyResources(Me.PopGraphCopy, "PopGraphCopy")
        '
        'PopSeparator2
        '
        Me.PopSeparator2.Name = "PopSeparator2"
        resources.ApplyResources(Me.PopSeparator2, "PopSeparator2")
        '
        'PopSetCursorData
        '
        Me.PopSetCursorData.Name = "PopSetCursorData"
        resources.ApplyResources(Me.PopSetCursorData, "PopSetCursorData")
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.CmdStopKey)
        Me.Frame2.Controls.Add(Me.CmdStartKey)
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        '
        'CmdStopKey
        '
        Me.CmdStopKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdStopKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdStopKey, "CmdStopKey")
        Me.CmdStopKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdStopKey.Name = "CmdStopKey"
        Me.CmdStopKey.TabStop = False
        Me.CmdStopKey.UseVisualStyleBackColor = False
        '
        'CmdStartKey
        '
        Me.CmdStartKey.BackColor = System.Drawing.SystemColors.Control
        Me.CmdStartKey.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CmdStartKey, "CmdStartKey")
        Me.CmdStartKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdStartKey.Name = "CmdStartKey"
        Me.CmdStartKey.TabStop = False
        Me.CmdStartKey.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.ForeColor = System.Drawing.Color.Black
        Me.Frame4.Name = "Frame4"
        Me.Frame4.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DataGridView1.RowTemplate.Height = 21
        '
        'DataGridViewTextBoxColumn1
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TxtTestCount)
        Me.Frame1.Controls.Add(Me.TxtNowTestCount)
        Me.Frame1.Controls.Add(Me.TxtDataNowCount)
        Me.Frame1.Controls.Add(Me.TxtCursorForce)
        Me.Frame1.Controls.Add(Me.TxtCursorDispl)
        Me.Frame1.Controls.Add(Me.TxtCursorTime)
        Me.Frame1.Controls.Add(Me.TxtDataCount)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Lblaaa)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.LelForceUnit)
        Me.Frame1.Controls.Add(Me.LelDisplUnit)
        Me.Frame1.Controls.Add(Me.LelTimeUnit)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'TxtTestCount
        '
        Me.TxtTestCount.AcceptsReturn = True
        Me.TxtTestCount.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTestCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTestCount.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtTestCount, "TxtTestCount")
        Me.TxtTestCount.ForeColor = System.Drawing.Color.Black
        Me.TxtTestCount.Name = "TxtTestCount"
        Me.TxtTestCount.ReadOnly = True
        Me.TxtTestCount.TabStop = False
        '
        'TxtNowTestCount
        '
        Me.TxtNowTestCount.AcceptsReturn = True
        Me.TxtNowTestCount.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNowTestCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNowTestCount.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtNowTestCount, "TxtNowTestCount")
        Me.TxtNowTestCount.ForeColor = System.Drawing.Color.Black
        Me.TxtNowTestCount.Name = "TxtNowTestCount"
        Me.TxtNowTestCount.ReadOnly = True
        Me.TxtNowTestCount.TabStop = False
        '
        'TxtDataNowCount
        '
        Me.TxtDataNowCount.AcceptsReturn = True
        Me.TxtDataNowCount.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDataNowCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDataNowCount.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtDataNowCount, "TxtDataNowCount")
        Me.TxtDataNowCount.ForeColor = System.Drawing.Color.Black
        Me.TxtDataNowCount.Name = "TxtDataNowCount"
        Me.TxtDataNowCount.ReadOnly = True
        Me.TxtDataNowCount.TabStop = False
        '
        'TxtCursorForce
        '
        Me.TxtCursorForce.AcceptsReturn = True
        Me.TxtCursorForce.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCursorForce.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCursorForce.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtCursorForce, "TxtCursorForce")
        Me.TxtCursorForce.ForeColor = System.Drawing.Color.Black
        Me.TxtCursorForce.Name = "TxtCursorForce"
        Me.TxtCursorForce.ReadOnly = True
        Me.TxtCursorForce.TabStop = False
        '
        'TxtCursorDispl
        '
        Me.TxtCursorDispl.AcceptsReturn = True
        Me.TxtCursorDispl.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCursorDispl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCursorDispl.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtCursorDispl, "TxtCursorDispl")
        Me.TxtCursorDispl.ForeColor = System.Drawing.Color.Black
        Me.TxtCursorDispl.Name = "TxtCursorDispl"
        Me.TxtCursorDispl.ReadOnly = True
        Me.TxtCursorDispl.TabStop = False
        '
        'TxtCursorTime
        '
        Me.TxtCursorTime.AcceptsReturn = True
        Me.TxtCursorTime.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCursorTime.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCursorTime.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtCursorTime, "TxtCursorTime")
        Me.TxtCursorTime.ForeColor = System.Drawing.Color.Black
        Me.TxtCursorTime.Name = "TxtCursorTime"
        Me.TxtCursorTime.ReadOnly = True
        Me.TxtCursorTime.TabStop = False
        '
        'TxtDataCount
        '
        Me.TxtDataCount.AcceptsReturn = True
        Me.TxtDataCount.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDataCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDataCount.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TxtDataCount, "TxtDataCount")
        Me.TxtDataCount.ForeColor = System.Drawing.Color.Black
        Me.TxtDataCount.Name = "TxtDataCount"
        Me.TxtDataCount.ReadOnly = True
        Me.TxtDataCount.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Lblaaa
        '
        Me.Lblaaa.BackColor = System.Drawing.SystemColors.Control
        Me.Lblaaa.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Lblaaa, "Lblaaa")
        Me.Lblaaa.ForeColor = System.Drawing.Color.Black
        Me.Lblaaa.Name = "Lblaaa"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'LelForceUnit
        '
        Me.LelForceUnit.BackColor = System.Drawing.SystemColors.Control
        Me.LelForceUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LelForceUnit, "LelForceUnit")
        Me.LelForceUnit.ForeColor = System.Drawing.Color.Black
        Me.LelForceUnit.Name = "LelForceUnit"
        '
        'LelDisplUnit
        '
        Me.LelDisplUnit.BackColor = System.Drawing.SystemColors.Control
        Me.LelDisplUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LelDisplUnit, "LelDisplUnit")
        Me.LelDisplUnit.ForeColor = System.Drawing.Color.Black
        Me.LelDisplUnit.Name = "LelDisplUnit"
        '
        'LelTimeUnit
        '
        Me.LelTimeUnit.BackColor = System.Drawing.SystemColors.Control
        Me.LelTimeUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LelTimeUnit, "LelTimeUnit")
        Me.LelTimeUnit.ForeColor = System.Drawing.Color.Black
        Me.LelTimeUnit.Name = "LelTimeUnit"
        '
        'picCursorWindow
        '
        Me.picCursorWindow.BackColor = System.Drawing.Color.Transparent
        Me.picCursorWindow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCursorWindow.CausesValidation = False
        Me.picCursorWindow.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picCursorWindow, "picCursorWindow")
        Me.picCursorWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCursorWindow.Name = "picCursorWindow"
        Me.picCursorWindow.TabStop = False
        '
        'pv
        '
        resources.ApplyResources(Me.pv, "pv")
        Me.pv.Name = "pv"
        '
        'frmTestMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picCursorWindow)
        Me.Controls.Add(Me.picGraphWindow)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTestMain"
        Me.ShowInTaskbar = False
        CType(Me.picGraphWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopGraphMenu.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picCursorWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents picCursorWindow As System.Windows.Forms.PictureBox
    Friend WithEvents PopGraphMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PopDisplayGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopPrintOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopGraphCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopSetCursorData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
    Friend WithEvents pv As System.Windows.Forms.PrintPreviewDialog
#End Region
End Class
