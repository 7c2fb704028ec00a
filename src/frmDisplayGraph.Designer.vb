<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayGraph
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents PicGraphWindow As System.Windows.Forms.PictureBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplayGraph))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicGraphWindow = New System.Windows.Forms.PictureBox
        Me.PopDisplayGraph = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopPrinter = New System.Windows.Forms.ToolStripMenuItem
        Me.PopPrintOut = New System.Windows.Forms.ToolStripMenuItem
        Me.PopSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PopGraphCopy = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.PicGraphWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopDisplayGraph.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicGraphWindow
        '
        Me.PicGraphWindow.AccessibleDescription = Nothing
        Me.PicGraphWindow.AccessibleName = Nothing
        resources.ApplyResources(Me.PicGraphWindow, "PicGraphWindow")
        Me.PicGraphWindow.BackColor = System.Drawing.Color.White
        Me.PicGraphWindow.BackgroundImage = Nothing
        Me.PicGraphWindow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicGraphWindow.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicGraphWindow.Font = Nothing
        Me.PicGraphWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicGraphWindow.ImageLocation = Nothing
        Me.PicGraphWindow.Name = "PicGraphWindow"
        Me.PicGraphWindow.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGraphWindow, resources.GetString("PicGraphWindow.ToolTip"))
        '
        'PopDisplayGraph
        '
        Me.PopDisplayGraph.AccessibleDescription = Nothing
        Me.PopDisplayGraph.AccessibleName = Nothing
        resources.ApplyResources(Me.PopDisplayGraph, "PopDisplayGraph")
        Me.PopDisplayGraph.BackgroundImage = Nothing
        Me.PopDisplayGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopPrinter, Me.PopPrintOut, Me.PopSeparator1, Me.PopGraphCopy})
        Me.PopDisplayGraph.Name = "PopDisplayGraph"
        Me.ToolTip1.SetToolTip(Me.PopDisplayGraph, resources.GetString("PopDisplayGraph.ToolTip"))
        '
        'PopPrinter
        '
        Me.PopPrinter.AccessibleDescription = Nothing
        Me.PopPrinter.AccessibleName = Nothing
        resources.ApplyResources(Me.PopPrinter, "PopPrinter")
        Me.PopPrinter.BackgroundImage = Nothing
        Me.PopPrinter.Name = "PopPrinter"
        Me.PopPrinter.ShortcutKeyDisplayString = Nothing
        '
        'PopPrintOut
        '
        Me.PopPrintOut.AccessibleDescription = Nothing
        Me.PopPrintOut.AccessibleName = Nothing
        resources.ApplyResources(Me.PopPrintOut, "PopPrintOut")
        Me.PopPrintOut.BackgroundImage = Nothing
        Me.PopPrintOut.Name = "PopPrintOut"
        Me.PopPrintOut.ShortcutKeyDisplayString = Nothing
        '
        'PopSeparator1
        '
        Me.PopSeparator1.AccessibleDescription = Nothing
        Me.PopSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.PopSeparator1, "PopSeparator1")
        Me.PopSeparator1.Name = "PopSeparator1"
        '
        'PopGraphCopy
        '
        Me.PopGraphCopy.AccessibleDescription = Nothing
        Me.PopGraphCopy.AccessibleName = Nothing
        resources.ApplyResources(Me.PopGraphCopy, "PopGraphCopy")
        Me.PopGraphCopy.BackgroundImage = Nothing
        Me.PopGraphCopy.Name = "PopGraphCopy"
        Me.PopGraphCopy.ShortcutKeyDisplayString = Nothing
        '
        'frmDisplayGraph
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundImage = Nothing
        Me.ContextMenuStrip = Me.PopDisplayGraph
        Me.Controls.Add(Me.PicGraphWindow)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = Nothing
        Me.KeyPreview = True
        Me.Name = "frmDisplayGraph"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.PicGraphWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopDisplayGraph.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PopDisplayGraph As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PopPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopPrintOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopGraphCopy As System.Windows.Forms.ToolStripMenuItem
End Class
