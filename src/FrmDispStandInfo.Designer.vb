<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDispStandInfo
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
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents OKButton2 As System.Windows.Forms.Button
    Public WithEvents OKButton1 As System.Windows.Forms.Button
    Public WithEvents OKButton As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDispStandInfo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.List1 = New System.Windows.Forms.ListBox
        Me.OKButton2 = New System.Windows.Forms.Button
        Me.OKButton1 = New System.Windows.Forms.Button
        Me.OKButton = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        CType(Me.OKButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.AccessibleDescription = Nothing
        Me.List1.AccessibleName = Nothing
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.BackgroundImage = Nothing
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Name = "List1"
        Me.ToolTip1.SetToolTip(Me.List1, resources.GetString("List1.ToolTip"))
        '
        'OKButton2
        '
        Me.OKButton2.AccessibleDescription = Nothing
        Me.OKButton2.AccessibleName = Nothing
        resources.ApplyResources(Me.OKButton2, "OKButton2")
        Me.OKButton2.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton2.BackgroundImage = Nothing
        Me.OKButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.SetIndex(Me.OKButton2, CType(1, Short))
        Me.OKButton2.Name = "OKButton2"
        Me.ToolTip1.SetToolTip(Me.OKButton2, resources.GetString("OKButton2.ToolTip"))
        Me.OKButton2.UseVisualStyleBackColor = False
        '
        'OKButton1
        '
        Me.OKButton1.AccessibleDescription = Nothing
        Me.OKButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.OKButton1, "OKButton1")
        Me.OKButton1.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton1.BackgroundImage = Nothing
        Me.OKButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.SetIndex(Me.OKButton1, CType(0, Short))
        Me.OKButton1.Name = "OKButton1"
        Me.ToolTip1.SetToolTip(Me.OKButton1, resources.GetString("OKButton1.ToolTip"))
        Me.OKButton1.UseVisualStyleBackColor = False
        '
        'FrmDispStandInfo
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.OKButton2)
        Me.Controls.Add(Me.OKButton1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDispStandInfo"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.OKButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
