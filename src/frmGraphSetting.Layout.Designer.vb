Partial Class frmGraphSetting
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    '注意: 以下のプロシージャは Windows フォーム デザイナで必須です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraphSetting))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.TxtStandardDispl4 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce4 = New System.Windows.Forms.TextBox
        Me.chkStandard4 = New System.Windows.Forms.CheckBox
        Me.TxtStandardDispl5 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce5 = New System.Windows.Forms.TextBox
        Me.chkStandard5 = New System.Windows.Forms.CheckBox
        Me.TxtStandardDispl6 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce6 = New System.Windows.Forms.TextBox
        Me.chkStandard6 = New System.Windows.Forms.CheckBox
        Me.TxtStandardDispl3 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce3 = New System.Windows.Forms.TextBox
        Me.chkStandard3 = New System.Windows.Forms.CheckBox
        Me.TxtStandardDispl2 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce2 = New System.Windows.Forms.TextBox
        Me.chkStandard2 = New System.Windows.Forms.CheckBox
        Me.TxtStandardDispl1 = New System.Windows.Forms.TextBox
        Me.TxtStandardForce1 = New System.Windows.Forms.TextBox
        Me.chkStandard1 = New System.Windows.Forms.CheckBox
        Me.LblDisplUnit5 = New System.Windows.Forms.Label
        Me.LblForceUnit5 = New System.Windows.Forms.Label
        Me.LblUpLimit = New System.Windows.Forms.Label
        Me.LblDisplUnit4 = New System.Windows.Forms.Label
        Me.LblForceUnit4 = New System.Windows.Forms.Label
        Me.LblDownLimit = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.ChkDispSpecNo = New System.Windows.Forms.CheckBox
        Me.ChkDispCursor = New System.Windows.Forms.CheckBox
        Me.ChkDispCompalate = New System.Windows.Forms.CheckBox
        Me.ChkDispTriggerLevel = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ChkOverDraw = New System.Windows.Forms.CheckBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.PopOverDraw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopChangeColor = New System.Windows.Forms.ToolStripMenuItem
        Me.PopSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PopDeleteLine = New System.Windows.Forms.ToolStripMenuItem
        Me.PopSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PopAllDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.CmdLoadOverDraw = New System.Windows.Forms.Button
        Me.CmdSaveOverDraw = New System.Windows.Forms.Button
        Me.CmdSetOverDraw = New System.Windows.Forms.Button
        Me.MSFlexGrid1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.CmbLineStyl = New System.Windows.Forms.ComboBox
        Me.LblLineType = New System.Windows.Forms.Label
        Me.ChkReDrawGraph = New System.Windows.Forms.CheckBox
        Me.CmdBackColor = New System.Windows.Forms.Button
        Me.CmbLineWidth = New System.Windows.Forms.ComboBox
        Me.CmdLineColor = New System.Windows.Forms.Button
        Me.LblBackColor = New System.Windows.Forms.Label
        Me.LblWidth = New System.Windows.Forms.Label
        Me.LblPreview = New System.Windows.Forms.Label
        Me.LblColor = New System.Windows.Forms.Label
        Me.Frm_Scale = New System.Windows.Forms.GroupBox
        Me.ChkXAMarkRev = New System.Windows.Forms.CheckBox
        Me.ChkYAMarkRev = New System.Windows.Forms.CheckBox
        Me.CmbXAxisSelect = New System.Windows.Forms.ComboBox
        Me.CmbYAxisSelect = New System.Windows.Forms.ComboBox
        Me.Frm_Disp = New System.Windows.Forms.GroupBox
        Me.lblSeprator3 = New System.Windows.Forms.Label
        Me.lblSeprator4 = New System.Windows.Forms.Label
        Me.OptAutoScaleDisplFlg2 = New System.Windows.Forms.RadioButton
        Me.TxtXAScaleMin1 = New System.Windows.Forms.TextBox
        Me.TxtXAScaleMax1 = New System.Windows.Forms.TextBox
        Me.OptAutoScaleDisplFlg1 = New System.Windows.Forms.RadioButton
        Me.TxtXAScaleMin2 = New System.Windows.Forms.TextBox
        Me.TxtXAScaleMax2 = New System.Windows.Forms.TextBox
        Me.LblDisplUnit3 = New System.Windows.Forms.Label
        Me.LblMin2 = New System.Windows.Forms.Label
        Me.LblMax2 = New System.Windows.Forms.Label
        Me.LblDisplUnit1 = New System.Windows.Forms.Label
        Me.Frm_Force = New System.Windows.Forms.GroupBox
        Me.lblSeprator2 = New System.Windows.Forms.Label
        Me.lblSeprator1 = New System.Windows.Forms.Label
        Me.OptAutoScaleForceFlg2 = New System.Windows.Forms.RadioButton
        Me.TxtYAScaleMin1 = New System.Windows.Forms.TextBox
        Me.TxtYAScaleMax1 = New System.Windows.Forms.TextBox
        Me.OptAutoScaleForceFlg1 = New System.Windows.Forms.RadioButton
        Me.TxtYAScaleMax2 = New System.Windows.Forms.TextBox
        Me.TxtYAScaleMin2 = New System.Windows.Forms.TextBox
        Me.LblForceUnit3 = New System.Windows.Forms.Label
        Me.LblMax1 = New System.Windows.Forms.Label
        Me.LblMin1 = New System.Windows.Forms.Label
        Me.LblForceUnit1 = New System.Windows.Forms.Label
        Me.Frm_Graduation = New System.Windows.Forms.GroupBox
        Me.TxtYAGradMain = New System.Windows.Forms.TextBox
        Me.TxtYAGradSub = New System.Windows.Forms.TextBox
        Me.TxtXAGradMain = New System.Windows.Forms.TextBox
        Me.TxtXAGradSub = New System.Windows.Forms.TextBox
        Me.Lbl_Disp = New System.Windows.Forms.Label
        Me.Lbl_Force = New System.Windows.Forms.Label
        Me.LblDisplUnit2 = New System.Windows.Forms.Label
        Me.LblForceUnit2 = New System.Windows.Forms.Label
        Me.Lbl_GradMain = New System.Windows.Forms.Label
        Me.Lbl_GradSub = New System.Windows.Forms.Label
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.PopOverDraw.SuspendLayout()
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.Frm_Scale.SuspendLayout()
        Me.Frm_Disp.SuspendLayout()
        Me.Frm_Force.SuspendLayout()
        Me.Frm_Graduation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Check2
        '
        Me.Check2.AccessibleDescription = Nothing
        Me.Check2.AccessibleName = Nothing
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.BackgroundImage = Nothing
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Name = "Check2"
        Me.Check2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Check2, resources.GetString("Check2.ToolTip"))
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.AccessibleDescription = Nothing
        Me.Frame4.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.BackgroundImage = Nothing
        Me.Frame4.Controls.Add(Me.TxtStandardDispl4)
        Me.Frame4.Controls.Add(Me.TxtStandardForce4)
        Me.Frame4.Controls.Add(Me.chkStandard4)
        Me.Frame4.Controls.Add(Me.TxtStandardDispl5)
        Me.Frame4.Controls.Add(Me.TxtStandardForce5)
        Me.Frame4.Controls.Add(Me.chkStandard5)
        Me.Frame4.Controls.Add(Me.TxtStandardDispl6)
        Me.Frame4.Controls.Add(Me.TxtStandardForce6)
        Me.Frame4.Controls.Add(Me.chkStandard6)
        Me.Frame4.Controls.Add(Me.TxtStandardDispl3)
        Me.Frame4.Controls.Add(Me.TxtStandardForce3)
        Me.Frame4.Controls.Add(Me.chkStandard3)
        Me.Frame4.Controls.Add(Me.TxtStandardDispl2)
        Me.Frame4.Controls.Add(Me.TxtStandardForce2)
        Me.Frame4.Controls.Add(Me.chkStandard2)
        Me.Frame4.Controls.Add(Me.TxtStandardDispl1)
        Me.Frame4.Controls.Add(Me.TxtStandardForce1)
        Me.Frame4.Controls.Add(Me.chkStandard1)
        Me.Frame4.Controls.Add(Me.LblDisplUnit5)
        Me.Frame4.Controls.Add(Me.LblForceUnit5)
        Me.Frame4.Controls.Add(Me.LblUpLimit)
        Me.Frame4.Controls.Add(Me.LblDisplUnit4)
        Me.Frame4.Controls.Add(Me.LblForceUnit4)
        Me.Frame4.Controls.Add(Me.LblDownLimit)
        Me.Frame4.ForeColor = System.Drawing.Color.Blue
        Me.Frame4.Name = "Frame4"
        Me.Frame4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame4, resources.GetString("Frame4.ToolTip"))
        '
        'TxtStandardDispl4
        '
        Me.TxtStandardDispl4.AcceptsReturn = True
        Me.TxtStandardDispl4.AccessibleDescription = Nothing
        Me.TxtStandardDispl4.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl4, "TxtStandardDispl4")
        Me.TxtStandardDispl4.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl4.BackgroundImage = Nothing
        Me.TxtStandardDispl4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl4.Name = "TxtStandardDispl4"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl4, resources.GetString("TxtStandardDispl4.ToolTip"))
        '
        'TxtStandardForce4
        '
        Me.TxtStandardForce4.AcceptsReturn = True
        Me.TxtStandardForce4.AccessibleDescription = Nothing
        Me.TxtStandardForce4.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce4, "TxtStandardForce4")
        Me.TxtStandardForce4.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce4.BackgroundImage = Nothing
        Me.TxtStandardForce4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce4.Name = "TxtStandardForce4"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce4, resources.GetString("TxtStandardForce4.ToolTip"))
        '
        'chkStandard4
        '
        Me.chkStandard4.AccessibleDescription = Nothing
        Me.chkStandard4.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard4, "chkStandard4")
        Me.chkStandard4.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard4.BackgroundImage = Nothing
        Me.chkStandard4.Checked = True
        Me.chkStandard4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard4.Name = "chkStandard4"
        Me.chkStandard4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard4, resources.GetString("chkStandard4.ToolTip"))
        Me.chkStandard4.UseVisualStyleBackColor = False
        '
        'TxtStandardDispl5
        '
        Me.TxtStandardDispl5.AcceptsReturn = True
        Me.TxtStandardDispl5.AccessibleDescription = Nothing
        Me.TxtStandardDispl5.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl5, "TxtStandardDispl5")
        Me.TxtStandardDispl5.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl5.BackgroundImage = Nothing
        Me.TxtStandardDispl5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl5.Name = "TxtStandardDispl5"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl5, resources.GetString("TxtStandardDispl5.ToolTip"))
        '
        'TxtStandardForce5
        '
        Me.TxtStandardForce5.AcceptsReturn = True
        Me.TxtStandardForce5.AccessibleDescription = Nothing
        Me.TxtStandardForce5.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce5, "TxtStandardForce5")
        Me.TxtStandardForce5.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce5.BackgroundImage = Nothing
        Me.TxtStandardForce5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce5.Name = "TxtStandardForce5"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce5, resources.GetString("TxtStandardForce5.ToolTip"))
        '
        'chkStandard5
        '
        Me.chkStandard5.AccessibleDescription = Nothing
        Me.chkStandard5.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard5, "chkStandard5")
        Me.chkStandard5.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard5.BackgroundImage = Nothing
        Me.chkStandard5.Checked = True
        Me.chkStandard5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard5.Name = "chkStandard5"
        Me.chkStandard5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard5, resources.GetString("chkStandard5.ToolTip"))
        Me.chkStandard5.UseVisualStyleBackColor = False
        '
        'TxtStandardDispl6
        '
        Me.TxtStandardDispl6.AcceptsReturn = True
        Me.TxtStandardDispl6.AccessibleDescription = Nothing
        Me.TxtStandardDispl6.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl6, "TxtStandardDispl6")
        Me.TxtStandardDispl6.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl6.BackgroundImage = Nothing
        Me.TxtStandardDispl6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl6.Name = "TxtStandardDispl6"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl6, resources.GetString("TxtStandardDispl6.ToolTip"))
        '
        'TxtStandardForce6
        '
        Me.TxtStandardForce6.AcceptsReturn = True
        Me.TxtStandardForce6.AccessibleDescription = Nothing
        Me.TxtStandardForce6.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce6, "TxtStandardForce6")
        Me.TxtStandardForce6.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce6.BackgroundImage = Nothing
        Me.TxtStandardForce6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce6.Name = "TxtStandardForce6"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce6, resources.GetString("TxtStandardForce6.ToolTip"))
        '
        'chkStandard6
        '
        Me.chkStandard6.AccessibleDescription = Nothing
        Me.chkStandard6.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard6, "chkStandard6")
        Me.chkStandard6.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard6.BackgroundImage = Nothing
        Me.chkStandard6.Checked = True
        Me.chkStandard6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard6.Name = "chkStandard6"
        Me.chkStandard6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard6, resources.GetString("chkStandard6.ToolTip"))
        Me.chkStandard6.UseVisualStyleBackColor = False
        '
        'TxtStandardDispl3
        '
        Me.TxtStandardDispl3.AcceptsReturn = True
        Me.TxtStandardDispl3.AccessibleDescription = Nothing
        Me.TxtStandardDispl3.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl3, "TxtStandardDispl3")
        Me.TxtStandardDispl3.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl3.BackgroundImage = Nothing
        Me.TxtStandardDispl3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl3.Name = "TxtStandardDispl3"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl3, resources.GetString("TxtStandardDispl3.ToolTip"))
        '
        'TxtStandardForce3
        '
        Me.TxtStandardForce3.AcceptsReturn = True
        Me.TxtStandardForce3.AccessibleDescription = Nothing
        Me.TxtStandardForce3.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce3, "TxtStandardForce3")
        Me.TxtStandardForce3.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce3.BackgroundImage = Nothing
        Me.TxtStandardForce3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce3.Name = "TxtStandardForce3"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce3, resources.GetString("TxtStandardForce3.ToolTip"))
        '
        'chkStandard3
        '
        Me.chkStandard3.AccessibleDescription = Nothing
        Me.chkStandard3.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard3, "chkStandard3")
        Me.chkStandard3.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard3.BackgroundImage = Nothing
        Me.chkStandard3.Checked = True
        Me.chkStandard3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard3.Name = "chkStandard3"
        Me.chkStandard3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard3, resources.GetString("chkStandard3.ToolTip"))
        Me.chkStandard3.UseVisualStyleBackColor = False
        '
        'TxtStandardDispl2
        '
        Me.TxtStandardDispl2.AcceptsReturn = True
        Me.TxtStandardDispl2.AccessibleDescription = Nothing
        Me.TxtStandardDispl2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl2, "TxtStandardDispl2")
        Me.TxtStandardDispl2.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl2.BackgroundImage = Nothing
        Me.TxtStandardDispl2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl2.Name = "TxtStandardDispl2"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl2, resources.GetString("TxtStandardDispl2.ToolTip"))
        '
        'TxtStandardForce2
        '
        Me.TxtStandardForce2.AcceptsReturn = True
        Me.TxtStandardForce2.AccessibleDescription = Nothing
        Me.TxtStandardForce2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce2, "TxtStandardForce2")
        Me.TxtStandardForce2.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce2.BackgroundImage = Nothing
        Me.TxtStandardForce2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce2.Name = "TxtStandardForce2"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce2, resources.GetString("TxtStandardForce2.ToolTip"))
        '
        'chkStandard2
        '
        Me.chkStandard2.AccessibleDescription = Nothing
        Me.chkStandard2.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard2, "chkStandard2")
        Me.chkStandard2.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard2.BackgroundImage = Nothing
        Me.chkStandard2.Checked = True
        Me.chkStandard2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard2.Name = "chkStandard2"
        Me.chkStandard2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard2, resources.GetString("chkStandard2.ToolTip"))
        Me.chkStandard2.UseVisualStyleBackColor = False
        '
        'TxtStandardDispl1
        '
        Me.TxtStandardDispl1.AcceptsReturn = True
        Me.TxtStandardDispl1.AccessibleDescription = Nothing
        Me.TxtStandardDispl1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardDispl1, "TxtStandardDispl1")
        Me.TxtStandardDispl1.BackColor = System.Drawing.Color.White
        Me.TxtStandardDispl1.BackgroundImage = Nothing
        Me.TxtStandardDispl1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardDispl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardDispl1.Name = "TxtStandardDispl1"
        Me.ToolTip1.SetToolTip(Me.TxtStandardDispl1, resources.GetString("TxtStandardDispl1.ToolTip"))
        '
        'TxtStandardForce1
        '
        Me.TxtStandardForce1.AcceptsReturn = True
        Me.TxtStandardForce1.AccessibleDescription = Nothing
        Me.TxtStandardForce1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStandardForce1, "TxtStandardForce1")
        Me.TxtStandardForce1.BackColor = System.Drawing.Color.White
        Me.TxtStandardForce1.BackgroundImage = Nothing
        Me.TxtStandardForce1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtStandardForce1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtStandardForce1.Name = "TxtStandardForce1"
        Me.ToolTip1.SetToolTip(Me.TxtStandardForce1, resources.GetString("TxtStandardForce1.ToolTip"))
        '
        'chkStandard1
        '
        Me.chkStandard1.AccessibleDescription = Nothing
        Me.chkStandard1.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStandard1, "chkStandard1")
        Me.chkStandard1.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard1.BackgroundImage = Nothing
        Me.chkStandard1.Checked = True
        Me.chkStandard1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard1.Name = "chkStandard1"
        Me.chkStandard1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkStandard1, resources.GetString("chkStandard1.ToolTip"))
        Me.chkStandard1.UseVisualStyleBackColor = False
        '
        'LblDisplUnit5
        '
        Me.LblDisplUnit5.AccessibleDescription = Nothing
        Me.LblDisplUnit5.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit5, "LblDisplUnit5")
        Me.LblDisplUnit5.BackColor = System.Drawing.Color.Transparent
        Me.LblDisplUnit5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit5.ForeColor = System.Drawing.Color.Black
        Me.LblDisplUnit5.Name = "LblDisplUnit5"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit5, resources.GetString("LblDisplUnit5.ToolTip"))
        '
        'LblForceUnit5
        '
        Me.LblForceUnit5.AccessibleDescription = Nothing
        Me.LblForceUnit5.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit5, "LblForceUnit5")
        Me.LblForceUnit5.BackColor = System.Drawing.Color.Transparent
        Me.LblForceUnit5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit5.ForeColor = System.Drawing.Color.Black
        Me.LblForceUnit5.Name = "LblForceUnit5"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit5, resources.GetString("LblForceUnit5.ToolTip"))
        '
        'LblUpLimit
        '
        Me.LblUpLimit.AccessibleDescription = Nothing
        Me.LblUpLimit.AccessibleName = Nothing
        resources.ApplyResources(Me.LblUpLimit, "LblUpLimit")
        Me.LblUpLimit.BackColor = System.Drawing.SystemColors.Control
        Me.LblUpLimit.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUpLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblUpLimit.Name = "LblUpLimit"
        Me.ToolTip1.SetToolTip(Me.LblUpLimit, resources.GetString("LblUpLimit.ToolTip"))
        '
        'LblDisplUnit4
        '
        Me.LblDisplUnit4.AccessibleDescription = Nothing
        Me.LblDisplUnit4.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit4, "LblDisplUnit4")
        Me.LblDisplUnit4.BackColor = System.Drawing.Color.Transparent
        Me.LblDisplUnit4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit4.ForeColor = System.Drawing.Color.Black
        Me.LblDisplUnit4.Name = "LblDisplUnit4"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit4, resources.GetString("LblDisplUnit4.ToolTip"))
        '
        'LblForceUnit4
        '
        Me.LblForceUnit4.AccessibleDescription = Nothing
        Me.LblForceUnit4.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit4, "LblForceUnit4")
        Me.LblForceUnit4.BackColor = System.Drawing.Color.Transparent
        Me.LblForceUnit4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit4.ForeColor = System.Drawing.Color.Black
        Me.LblForceUnit4.Name = "LblForceUnit4"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit4, resources.GetString("LblForceUnit4.ToolTip"))
        '
        'LblDownLimit
        '
        Me.LblDownLimit.AccessibleDescription = Nothing
        Me.LblDownLimit.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDownLimit, "LblDownLimit")
        Me.LblDownLimit.BackColor = System.Drawing.SystemColors.Control
        Me.LblDownLimit.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDownLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDownLimit.Name = "LblDownLimit"
        Me.ToolTip1.SetToolTip(Me.LblDownLimit, resources.GetString("LblDownLimit.ToolTip"))
        '
        'Frame3
        '
        Me.Frame3.AccessibleDescription = Nothing
        Me.Frame3.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame3, "Frame3")
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.BackgroundImage = Nothing
        Me.Frame3.Controls.Add(Me.ChkDispSpecNo)
        Me.Frame3.Controls.Add(Me.ChkDispCursor)
        Me.Frame3.Controls.Add(Me.ChkDispCompalate)
        Me.Frame3.Controls.Add(Me.ChkDispTriggerLevel)
        Me.Frame3.ForeColor = System.Drawing.Color.Blue
        Me.Frame3.Name = "Frame3"
        Me.Frame3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame3, resources.GetString("Frame3.ToolTip"))
        '
        'ChkDispSpecNo
        '
        Me.ChkDispSpecNo.AccessibleDescription = Nothing
        Me.ChkDispSpecNo.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkDispSpecNo, "ChkDispSpecNo")
        Me.ChkDispSpecNo.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDispSpecNo.BackgroundImage = Nothing
        Me.ChkDispSpecNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDispSpecNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDispSpecNo.Name = "ChkDispSpecNo"
        Me.ChkDispSpecNo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkDispSpecNo, resources.GetString("ChkDispSpecNo.ToolTip"))
        Me.ChkDispSpecNo.UseVisualStyleBackColor = False
        '
        'ChkDispCursor
        '
        Me.ChkDispCursor.AccessibleDescription = Nothing
        Me.ChkDispCursor.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkDispCursor, "ChkDispCursor")
        Me.ChkDispCursor.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDispCursor.BackgroundImage = Nothing
        Me.ChkDispCursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDispCursor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDispCursor.Name = "ChkDispCursor"
        Me.ChkDispCursor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkDispCursor, resources.GetString("ChkDispCursor.ToolTip"))
        Me.ChkDispCursor.UseVisualStyleBackColor = False
        '
        'ChkDispCompalate
        '
        Me.ChkDispCompalate.AccessibleDescription = Nothing
        Me.ChkDispCompalate.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkDispCompalate, "ChkDispCompalate")
        Me.ChkDispCompalate.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDispCompalate.BackgroundImage = Nothing
        Me.ChkDispCompalate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDispCompalate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDispCompalate.Name = "ChkDispCompalate"
        Me.ChkDispCompalate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkDispCompalate, resources.GetString("ChkDispCompalate.ToolTip"))
        Me.ChkDispCompalate.UseVisualStyleBackColor = False
        '
        'ChkDispTriggerLevel
        '
        Me.ChkDispTriggerLevel.AccessibleDescription = Nothing
        Me.ChkDispTriggerLevel.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkDispTriggerLevel, "ChkDispTriggerLevel")
        Me.ChkDispTriggerLevel.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDispTriggerLevel.BackgroundImage = Nothing
        Me.ChkDispTriggerLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDispTriggerLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDispTriggerLevel.Name = "ChkDispTriggerLevel"
        Me.ChkDispTriggerLevel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkDispTriggerLevel, resources.GetString("ChkDispTriggerLevel.ToolTip"))
        Me.ChkDispTriggerLevel.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'ChkOverDraw
        '
        Me.ChkOverDraw.AccessibleDescription = Nothing
        Me.ChkOverDraw.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkOverDraw, "ChkOverDraw")
        Me.ChkOverDraw.BackColor = System.Drawing.SystemColors.Control
        Me.ChkOverDraw.BackgroundImage = Nothing
        Me.ChkOverDraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkOverDraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkOverDraw.Name = "ChkOverDraw"
        Me.ChkOverDraw.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkOverDraw, resources.GetString("ChkOverDraw.ToolTip"))
        Me.ChkOverDraw.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.AccessibleDescription = Nothing
        Me.Frame2.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.BackgroundImage = Nothing
        Me.Frame2.ContextMenuStrip = Me.PopOverDraw
        Me.Frame2.Controls.Add(Me.CmdLoadOverDraw)
        Me.Frame2.Controls.Add(Me.CmdSaveOverDraw)
        Me.Frame2.Controls.Add(Me.CmdSetOverDraw)
        Me.Frame2.Controls.Add(Me.MSFlexGrid1)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, resources.GetString("Frame2.ToolTip"))
        '
        'PopOverDraw
        '
        Me.PopOverDraw.AccessibleDescription = Nothing
        Me.PopOverDraw.AccessibleName = Nothing
        resources.ApplyResources(Me.PopOverDraw, "PopOverDraw")
        Me.PopOverDraw.BackgroundImage = Nothing
        Me.PopOverDraw.Font = Nothing
        Me.PopOverDraw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopChangeColor, Me.PopSeparator1, Me.PopDeleteLine, Me.PopSeparator2, Me.PopAllDelete})
        Me.PopOverDraw.Name = "PopOverDraw"
        Me.ToolTip1.SetToolTip(Me.PopOverDraw, resources.GetString("PopOverDraw.ToolTip"))
        '
        'PopChangeColor
        '
        Me.PopChangeColor.AccessibleDescription = Nothing
        Me.PopChangeColor.AccessibleName = Nothing
        resources.ApplyResources(Me.PopChangeColor, "PopChangeColor")
        Me.PopChangeColor.BackgroundImage = Nothing
        Me.PopChangeColor.Name = "PopChangeColor"
        Me.PopChangeColor.ShortcutKeyDisplayString = Nothing
        '
        'PopSeparator1
        '
        Me.PopSeparator1.AccessibleDescription = Nothing
        Me.PopSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.PopSeparator1, "PopSeparator1")
        Me.PopSeparator1.Name = "PopSeparator1"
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
        'PopSeparator2
        '
        Me.PopSeparator2.AccessibleDescription = Nothing
        Me.PopSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.PopSeparator2, "PopSeparator2")
        Me.PopSeparator2.Name = "PopSeparator2"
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
        'CmdLoadOverDraw
        '
        Me.CmdLoadOverDraw.AccessibleDescription = Nothing
        Me.CmdLoadOverDraw.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdLoadOverDraw, "CmdLoadOverDraw")
        Me.CmdLoadOverDraw.BackColor = System.Drawing.SystemColors.Control
        Me.CmdLoadOverDraw.BackgroundImage = Nothing
        Me.CmdLoadOverDraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLoadOverDraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLoadOverDraw.Name = "CmdLoadOverDraw"
        Me.CmdLoadOverDraw.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdLoadOverDraw, resources.GetString("CmdLoadOverDraw.ToolTip"))
        Me.CmdLoadOverDraw.UseVisualStyleBackColor = False
        '
        'CmdSaveOverDraw
        '
        Me.CmdSaveOverDraw.AccessibleDescription = Nothing
        Me.CmdSaveOverDraw.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSaveOverDraw, "CmdSaveOverDraw")
        Me.CmdSaveOverDraw.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSaveOverDraw.BackgroundImage = Nothing
        Me.CmdSaveOverDraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSaveOverDraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSaveOverDraw.Name = "CmdSaveOverDraw"
        Me.CmdSaveOverDraw.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdSaveOverDraw, resources.GetString("CmdSaveOverDraw.ToolTip"))
        Me.CmdSaveOverDraw.UseVisualStyleBackColor = False
        '
        'CmdSetOverDraw
        '
        Me.CmdSetOverDraw.AccessibleDescription = Nothing
        Me.CmdSetOverDraw.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdSetOverDraw, "CmdSetOverDraw")
        Me.CmdSetOverDraw.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetOverDraw.BackgroundImage = Nothing
        Me.CmdSetOverDraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSetOverDraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSetOverDraw.Name = "CmdSetOverDraw"
        Me.CmdSetOverDraw.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdSetOverDraw, resources.GetString("CmdSetOverDraw.ToolTip"))
        Me.CmdSetOverDraw.UseVisualStyleBackColor = False
        '
        'MSFlexGrid1
        '
        Me.MSFlexGrid1.AccessibleDescription = Nothing
        Me.MSFlexGrid1.AccessibleName = Nothing
        resources.ApplyResources(Me.MSFlexGrid1, "MSFlexGrid1")
        Me.MSFlexGrid1.ContextMenuStrip = Me.PopOverDraw
        Me.MSFlexGrid1.Name = "MSFlexGrid1"
        Me.MSFlexGrid1.OcxState = CType(resources.GetObject("MSFlexGrid1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ToolTip1.SetToolTip(Me.MSFlexGrid1, resources.GetString("MSFlexGrid1.ToolTip"))
        '
        'Frame5
        '
        Me.Frame5.AccessibleDescription = Nothing
        Me.Frame5.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame5, "Frame5")
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.BackgroundImage = Nothing
        Me.Frame5.Controls.Add(Me.CmbLineStyl)
        Me.Frame5.Controls.Add(Me.LblLineType)
        Me.Frame5.Controls.Add(Me.PictureBox1)
        Me.Frame5.Controls.Add(Me.ChkReDrawGraph)
        Me.Frame5.Controls.Add(Me.CmdBackColor)
        Me.Frame5.Controls.Add(Me.CmbLineWidth)
        Me.Frame5.Controls.Add(Me.CmdLineColor)
        Me.Frame5.Controls.Add(Me.LblBackColor)
        Me.Frame5.Controls.Add(Me.LblWidth)
        Me.Frame5.Controls.Add(Me.LblPreview)
        Me.Frame5.Controls.Add(Me.LblColor)
        Me.Frame5.ForeColor = System.Drawing.Color.Blue
        Me.Frame5.Name = "Frame5"
        Me.Frame5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame5, resources.GetString("Frame5.ToolTip"))
        '
        'CmbLineStyl
        '
        Me.CmbLineStyl.AccessibleDescription = Nothing
        Me.CmbLineStyl.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbLineStyl, "CmbLineStyl")
        Me.CmbLineStyl.BackColor = System.Drawing.SystemColors.Window
        Me.CmbLineStyl.BackgroundImage = Nothing
        Me.CmbLineStyl.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbLineStyl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLineStyl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbLineStyl.Items.AddRange(New Object() {resources.GetString("CmbLineStyl.Items"), resources.GetString("CmbLineStyl.Items1"), resources.GetString("CmbLineStyl.Items2")})
        Me.CmbLineStyl.Name = "CmbLineStyl"
        Me.CmbLineStyl.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbLineStyl, resources.GetString("CmbLineStyl.ToolTip"))
        '
        'LblLineType
        '
        Me.LblLineType.AccessibleDescription = Nothing
        Me.LblLineType.AccessibleName = Nothing
        resources.ApplyResources(Me.LblLineType, "LblLineType")
        Me.LblLineType.BackColor = System.Drawing.SystemColors.Control
        Me.LblLineType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLineType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLineType.Name = "LblLineType"
        Me.ToolTip1.SetToolTip(Me.LblLineType, resources.GetString("LblLineType.ToolTip"))
        '
        'ChkReDrawGraph
        '
        Me.ChkReDrawGraph.AccessibleDescription = Nothing
        Me.ChkReDrawGraph.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkReDrawGraph, "ChkReDrawGraph")
        Me.ChkReDrawGraph.BackColor = System.Drawing.SystemColors.Control
        Me.ChkReDrawGraph.BackgroundImage = Nothing
        Me.ChkReDrawGraph.Checked = True
        Me.ChkReDrawGraph.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReDrawGraph.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkReDrawGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkReDrawGraph.Name = "ChkReDrawGraph"
        Me.ChkReDrawGraph.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkReDrawGraph, resources.GetString("ChkReDrawGraph.ToolTip"))
        Me.ChkReDrawGraph.UseVisualStyleBackColor = False
        '
        'CmdBackColor
        '
        Me.CmdBackColor.AccessibleDescription = Nothing
        Me.CmdBackColor.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdBackColor, "CmdBackColor")
        Me.CmdBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBackColor.BackgroundImage = Nothing
        Me.CmdBackColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBackColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBackColor.Name = "CmdBackColor"
        Me.CmdBackColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdBackColor, resources.GetString("CmdBackColor.ToolTip"))
        Me.CmdBackColor.UseVisualStyleBackColor = False
        '
        'CmbLineWidth
        '
        Me.CmbLineWidth.AccessibleDescription = Nothing
        Me.CmbLineWidth.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbLineWidth, "CmbLineWidth")
        Me.CmbLineWidth.BackColor = System.Drawing.SystemColors.Window
        Me.CmbLineWidth.BackgroundImage = Nothing
        Me.CmbLineWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbLineWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLineWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbLineWidth.Name = "CmbLineWidth"
        Me.CmbLineWidth.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbLineWidth, resources.GetString("CmbLineWidth.ToolTip"))
        '
        'CmdLineColor
        '
        Me.CmdLineColor.AccessibleDescription = Nothing
        Me.CmdLineColor.AccessibleName = Nothing
        resources.ApplyResources(Me.CmdLineColor, "CmdLineColor")
        Me.CmdLineColor.BackColor = System.Drawing.SystemColors.Control
        Me.CmdLineColor.BackgroundImage = Nothing
        Me.CmdLineColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLineColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLineColor.Name = "CmdLineColor"
        Me.CmdLineColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmdLineColor, resources.GetString("CmdLineColor.ToolTip"))
        Me.CmdLineColor.UseVisualStyleBackColor = False
        '
        'LblBackColor
        '
        Me.LblBackColor.AccessibleDescription = Nothing
        Me.LblBackColor.AccessibleName = Nothing
        resources.ApplyResources(Me.LblBackColor, "LblBackColor")
        Me.LblBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.LblBackColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblBackColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblBackColor.Name = "LblBackColor"
        Me.ToolTip1.SetToolTip(Me.LblBackColor, resources.GetString("LblBackColor.ToolTip"))
        '
        'LblWidth
        '
        Me.LblWidth.AccessibleDescription = Nothing
        Me.LblWidth.AccessibleName = Nothing
        resources.ApplyResources(Me.LblWidth, "LblWidth")
        Me.LblWidth.BackColor = System.Drawing.SystemColors.Control
        Me.LblWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblWidth.Name = "LblWidth"
        Me.ToolTip1.SetToolTip(Me.LblWidth, resources.GetString("LblWidth.ToolTip"))
        '
        'LblPreview
        '
        Me.LblPreview.AccessibleDescription = Nothing
        Me.LblPreview.AccessibleName = Nothing
        resources.ApplyResources(Me.LblPreview, "LblPreview")
        Me.LblPreview.BackColor = System.Drawing.SystemColors.Control
        Me.LblPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPreview.Name = "LblPreview"
        Me.ToolTip1.SetToolTip(Me.LblPreview, resources.GetString("LblPreview.ToolTip"))
        '
        'LblColor
        '
        Me.LblColor.AccessibleDescription = Nothing
        Me.LblColor.AccessibleName = Nothing
        resources.ApplyResources(Me.LblColor, "LblColor")
        Me.LblColor.BackColor = System.Drawing.SystemColors.Control
        Me.LblColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblColor.Name = "LblColor"
        Me.ToolTip1.SetToolTip(Me.LblColor, resources.GetString("LblColor.ToolTip"))
        '
        'Frm_Scale
        '
        Me.Frm_Scale.AccessibleDescription = Nothing
        Me.Frm_Scale.AccessibleName = Nothing
        resources.ApplyResources(Me.Frm_Scale, "Frm_Scale")
        Me.Frm_Scale.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Scale.BackgroundImage = Nothing
        Me.Frm_Scale.Controls.Add(Me.ChkXAMarkRev)
        Me.Frm_Scale.Controls.Add(Me.ChkYAMarkRev)
        Me.Frm_Scale.Controls.Add(Me.CmbXAxisSelect)
        Me.Frm_Scale.Controls.Add(Me.CmbYAxisSelect)
        Me.Frm_Scale.Controls.Add(Me.Frm_Disp)
        Me.Frm_Scale.Controls.Add(Me.Frm_Force)
        Me.Frm_Scale.ForeColor = System.Drawing.Color.Blue
        Me.Frm_Scale.Name = "Frm_Scale"
        Me.Frm_Scale.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frm_Scale, resources.GetString("Frm_Scale.ToolTip"))
        '
        'ChkXAMarkRev
        '
        Me.ChkXAMarkRev.AccessibleDescription = Nothing
        Me.ChkXAMarkRev.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkXAMarkRev, "ChkXAMarkRev")
        Me.ChkXAMarkRev.BackColor = System.Drawing.SystemColors.Control
        Me.ChkXAMarkRev.BackgroundImage = Nothing
        Me.ChkXAMarkRev.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkXAMarkRev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkXAMarkRev.Name = "ChkXAMarkRev"
        Me.ChkXAMarkRev.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkXAMarkRev, resources.GetString("ChkXAMarkRev.ToolTip"))
        Me.ChkXAMarkRev.UseVisualStyleBackColor = False
        '
        'ChkYAMarkRev
        '
        Me.ChkYAMarkRev.AccessibleDescription = Nothing
        Me.ChkYAMarkRev.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkYAMarkRev, "ChkYAMarkRev")
        Me.ChkYAMarkRev.BackColor = System.Drawing.SystemColors.Control
        Me.ChkYAMarkRev.BackgroundImage = Nothing
        Me.ChkYAMarkRev.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkYAMarkRev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkYAMarkRev.Name = "ChkYAMarkRev"
        Me.ChkYAMarkRev.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ChkYAMarkRev, resources.GetString("ChkYAMarkRev.ToolTip"))
        Me.ChkYAMarkRev.UseVisualStyleBackColor = False
        '
        'CmbXAxisSelect
        '
        Me.CmbXAxisSelect.AccessibleDescription = Nothing
        Me.CmbXAxisSelect.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbXAxisSelect, "CmbXAxisSelect")
        Me.CmbXAxisSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbXAxisSelect.BackgroundImage = Nothing
        Me.CmbXAxisSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbXAxisSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbXAxisSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbXAxisSelect.Name = "CmbXAxisSelect"
        Me.CmbXAxisSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbXAxisSelect, resources.GetString("CmbXAxisSelect.ToolTip"))
        '
        'CmbYAxisSelect
        '
        Me.CmbYAxisSelect.AccessibleDescription = Nothing
        Me.CmbYAxisSelect.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbYAxisSelect, "CmbYAxisSelect")
        Me.CmbYAxisSelect.BackColor = System.Drawing.SystemColors.Window
        Me.CmbYAxisSelect.BackgroundImage = Nothing
        Me.CmbYAxisSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbYAxisSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbYAxisSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbYAxisSelect.Name = "CmbYAxisSelect"
        Me.CmbYAxisSelect.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbYAxisSelect, resources.GetString("CmbYAxisSelect.ToolTip"))
        '
        'Frm_Disp
        '
        Me.Frm_Disp.AccessibleDescription = Nothing
        Me.Frm_Disp.AccessibleName = Nothing
        resources.ApplyResources(Me.Frm_Disp, "Frm_Disp")
        Me.Frm_Disp.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Disp.BackgroundImage = Nothing
        Me.Frm_Disp.Controls.Add(Me.lblSeprator3)
        Me.Frm_Disp.Controls.Add(Me.lblSeprator4)
        Me.Frm_Disp.Controls.Add(Me.OptAutoScaleDisplFlg2)
        Me.Frm_Disp.Controls.Add(Me.TxtXAScaleMin1)
        Me.Frm_Disp.Controls.Add(Me.TxtXAScaleMax1)
        Me.Frm_Disp.Controls.Add(Me.OptAutoScaleDisplFlg1)
        Me.Frm_Disp.Controls.Add(Me.TxtXAScaleMin2)
        Me.Frm_Disp.Controls.Add(Me.TxtXAScaleMax2)
        Me.Frm_Disp.Controls.Add(Me.LblDisplUnit3)
        Me.Frm_Disp.Controls.Add(Me.LblMin2)
        Me.Frm_Disp.Controls.Add(Me.LblMax2)
        Me.Frm_Disp.Controls.Add(Me.LblDisplUnit1)
        Me.Frm_Disp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frm_Disp.Name = "Frm_Disp"
        Me.Frm_Disp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frm_Disp, resources.GetString("Frm_Disp.ToolTip"))
        '
        'lblSeprator3
        '
        Me.lblSeprator3.AccessibleDescription = Nothing
        Me.lblSeprator3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSeprator3, "lblSeprator3")
        Me.lblSeprator3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeprator3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeprator3.Name = "lblSeprator3"
        Me.ToolTip1.SetToolTip(Me.lblSeprator3, resources.GetString("lblSeprator3.ToolTip"))
        '
        'lblSeprator4
        '
        Me.lblSeprator4.AccessibleDescription = Nothing
        Me.lblSeprator4.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSeprator4, "lblSeprator4")
        Me.lblSeprator4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeprator4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeprator4.Name = "lblSeprator4"
        Me.ToolTip1.SetToolTip(Me.lblSeprator4, resources.GetString("lblSeprator4.ToolTip"))
        '
        'OptAutoScaleDisplFlg2
        '
        Me.OptAutoScaleDisplFlg2.AccessibleDescription = Nothing
        Me.OptAutoScaleDisplFlg2.AccessibleName = Nothing
        resources.ApplyResources(Me.OptAutoScaleDisplFlg2, "OptAutoScaleDisplFlg2")
        Me.OptAutoScaleDisplFlg2.BackColor = System.Drawing.SystemColors.Control
        Me.OptAutoScaleDisplFlg2.BackgroundImage = Nothing
        Me.OptAutoScaleDisplFlg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAutoScaleDisplFlg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAutoScaleDisplFlg2.Name = "OptAutoScaleDisplFlg2"
        Me.ToolTip1.SetToolTip(Me.OptAutoScaleDisplFlg2, resources.GetString("OptAutoScaleDisplFlg2.ToolTip"))
        Me.OptAutoScaleDisplFlg2.UseVisualStyleBackColor = False
        '
        'TxtXAScaleMin1
        '
        Me.TxtXAScaleMin1.AcceptsReturn = True
        Me.TxtXAScaleMin1.AccessibleDescription = Nothing
        Me.TxtXAScaleMin1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAScaleMin1, "TxtXAScaleMin1")
        Me.TxtXAScaleMin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtXAScaleMin1.BackgroundImage = Nothing
        Me.TxtXAScaleMin1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAScaleMin1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAScaleMin1.Name = "TxtXAScaleMin1"
        Me.TxtXAScaleMin1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtXAScaleMin1, resources.GetString("TxtXAScaleMin1.ToolTip"))
        '
        'TxtXAScaleMax1
        '
        Me.TxtXAScaleMax1.AcceptsReturn = True
        Me.TxtXAScaleMax1.AccessibleDescription = Nothing
        Me.TxtXAScaleMax1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAScaleMax1, "TxtXAScaleMax1")
        Me.TxtXAScaleMax1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtXAScaleMax1.BackgroundImage = Nothing
        Me.TxtXAScaleMax1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAScaleMax1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAScaleMax1.Name = "TxtXAScaleMax1"
        Me.TxtXAScaleMax1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtXAScaleMax1, resources.GetString("TxtXAScaleMax1.ToolTip"))
        '
        'OptAutoScaleDisplFlg1
        '
        Me.OptAutoScaleDisplFlg1.AccessibleDescription = Nothing
        Me.OptAutoScaleDisplFlg1.AccessibleName = Nothing
        resources.ApplyResources(Me.OptAutoScaleDisplFlg1, "OptAutoScaleDisplFlg1")
        Me.OptAutoScaleDisplFlg1.BackColor = System.Drawing.SystemColors.Control
        Me.OptAutoScaleDisplFlg1.BackgroundImage = Nothing
        Me.OptAutoScaleDisplFlg1.Checked = True
        Me.OptAutoScaleDisplFlg1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAutoScaleDisplFlg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAutoScaleDisplFlg1.Name = "OptAutoScaleDisplFlg1"
        Me.OptAutoScaleDisplFlg1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.OptAutoScaleDisplFlg1, resources.GetString("OptAutoScaleDisplFlg1.ToolTip"))
        Me.OptAutoScaleDisplFlg1.UseVisualStyleBackColor = False
        '
        'TxtXAScaleMin2
        '
        Me.TxtXAScaleMin2.AcceptsReturn = True
        Me.TxtXAScaleMin2.AccessibleDescription = Nothing
        Me.TxtXAScaleMin2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAScaleMin2, "TxtXAScaleMin2")
        Me.TxtXAScaleMin2.BackColor = System.Drawing.Color.White
        Me.TxtXAScaleMin2.BackgroundImage = Nothing
        Me.TxtXAScaleMin2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAScaleMin2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAScaleMin2.Name = "TxtXAScaleMin2"
        Me.ToolTip1.SetToolTip(Me.TxtXAScaleMin2, resources.GetString("TxtXAScaleMin2.ToolTip"))
        '
        'TxtXAScaleMax2
        '
        Me.TxtXAScaleMax2.AcceptsReturn = True
        Me.TxtXAScaleMax2.AccessibleDescription = Nothing
        Me.TxtXAScaleMax2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAScaleMax2, "TxtXAScaleMax2")
        Me.TxtXAScaleMax2.BackColor = System.Drawing.Color.White
        Me.TxtXAScaleMax2.BackgroundImage = Nothing
        Me.TxtXAScaleMax2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAScaleMax2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAScaleMax2.Name = "TxtXAScaleMax2"
        Me.ToolTip1.SetToolTip(Me.TxtXAScaleMax2, resources.GetString("TxtXAScaleMax2.ToolTip"))
        '
        'LblDisplUnit3
        '
        Me.LblDisplUnit3.AccessibleDescription = Nothing
        Me.LblDisplUnit3.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit3, "LblDisplUnit3")
        Me.LblDisplUnit3.BackColor = System.Drawing.Color.Transparent
        Me.LblDisplUnit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit3.ForeColor = System.Drawing.Color.Black
        Me.LblDisplUnit3.Name = "LblDisplUnit3"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit3, resources.GetString("LblDisplUnit3.ToolTip"))
        '
        'LblMin2
        '
        Me.LblMin2.AccessibleDescription = Nothing
        Me.LblMin2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblMin2, "LblMin2")
        Me.LblMin2.BackColor = System.Drawing.SystemColors.Control
        Me.LblMin2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMin2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMin2.Name = "LblMin2"
        Me.ToolTip1.SetToolTip(Me.LblMin2, resources.GetString("LblMin2.ToolTip"))
        '
        'LblMax2
        '
        Me.LblMax2.AccessibleDescription = Nothing
        Me.LblMax2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblMax2, "LblMax2")
        Me.LblMax2.BackColor = System.Drawing.SystemColors.Control
        Me.LblMax2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMax2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMax2.Name = "LblMax2"
        Me.ToolTip1.SetToolTip(Me.LblMax2, resources.GetString("LblMax2.ToolTip"))
        '
        'LblDisplUnit1
        '
        Me.LblDisplUnit1.AccessibleDescription = Nothing
        Me.LblDisplUnit1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit1, "LblDisplUnit1")
        Me.LblDisplUnit1.BackColor = System.Drawing.Color.Transparent
        Me.LblDisplUnit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit1.ForeColor = System.Drawing.Color.Black
        Me.LblDisplUnit1.Name = "LblDisplUnit1"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit1, resources.GetString("LblDisplUnit1.ToolTip"))
        '
        'Frm_Force
        '
        Me.Frm_Force.AccessibleDescription = Nothing
        Me.Frm_Force.AccessibleName = Nothing
        resources.ApplyResources(Me.Frm_Force, "Frm_Force")
        Me.Frm_Force.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Force.BackgroundImage = Nothing
        Me.Frm_Force.Controls.Add(Me.lblSeprator2)
        Me.Frm_Force.Controls.Add(Me.lblSeprator1)
        Me.Frm_Force.Controls.Add(Me.OptAutoScaleForceFlg2)
        Me.Frm_Force.Controls.Add(Me.TxtYAScaleMin1)
        Me.Frm_Force.Controls.Add(Me.TxtYAScaleMax1)
        Me.Frm_Force.Controls.Add(Me.OptAutoScaleForceFlg1)
        Me.Frm_Force.Controls.Add(Me.TxtYAScaleMax2)
        Me.Frm_Force.Controls.Add(Me.TxtYAScaleMin2)
        Me.Frm_Force.Controls.Add(Me.LblForceUnit3)
        Me.Frm_Force.Controls.Add(Me.LblMax1)
        Me.Frm_Force.Controls.Add(Me.LblMin1)
        Me.Frm_Force.Controls.Add(Me.LblForceUnit1)
        Me.Frm_Force.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frm_Force.Name = "Frm_Force"
        Me.Frm_Force.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frm_Force, resources.GetString("Frm_Force.ToolTip"))
        '
        'lblSeprator2
        '
        Me.lblSeprator2.AccessibleDescription = Nothing
        Me.lblSeprator2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSeprator2, "lblSeprator2")
        Me.lblSeprator2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeprator2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeprator2.Name = "lblSeprator2"
        Me.ToolTip1.SetToolTip(Me.lblSeprator2, resources.GetString("lblSeprator2.ToolTip"))
        '
        'lblSeprator1
        '
        Me.lblSeprator1.AccessibleDescription = Nothing
        Me.lblSeprator1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSeprator1, "lblSeprator1")
        Me.lblSeprator1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeprator1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeprator1.Name = "lblSeprator1"
        Me.ToolTip1.SetToolTip(Me.lblSeprator1, resources.GetString("lblSeprator1.ToolTip"))
        '
        'OptAutoScaleForceFlg2
        '
        Me.OptAutoScaleForceFlg2.AccessibleDescription = Nothing
        Me.OptAutoScaleForceFlg2.AccessibleName = Nothing
        resources.ApplyResources(Me.OptAutoScaleForceFlg2, "OptAutoScaleForceFlg2")
        Me.OptAutoScaleForceFlg2.BackColor = System.Drawing.SystemColors.Control
        Me.OptAutoScaleForceFlg2.BackgroundImage = Nothing
        Me.OptAutoScaleForceFlg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAutoScaleForceFlg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAutoScaleForceFlg2.Name = "OptAutoScaleForceFlg2"
        Me.ToolTip1.SetToolTip(Me.OptAutoScaleForceFlg2, resources.GetString("OptAutoScaleForceFlg2.ToolTip"))
        Me.OptAutoScaleForceFlg2.UseVisualStyleBackColor = False
        '
        'TxtYAScaleMin1
        '
        Me.TxtYAScaleMin1.AcceptsReturn = True
        Me.TxtYAScaleMin1.AccessibleDescription = Nothing
        Me.TxtYAScaleMin1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAScaleMin1, "TxtYAScaleMin1")
        Me.TxtYAScaleMin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtYAScaleMin1.BackgroundImage = Nothing
        Me.TxtYAScaleMin1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAScaleMin1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAScaleMin1.Name = "TxtYAScaleMin1"
        Me.TxtYAScaleMin1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtYAScaleMin1, resources.GetString("TxtYAScaleMin1.ToolTip"))
        '
        'TxtYAScaleMax1
        '
        Me.TxtYAScaleMax1.AcceptsReturn = True
        Me.TxtYAScaleMax1.AccessibleDescription = Nothing
        Me.TxtYAScaleMax1.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAScaleMax1, "TxtYAScaleMax1")
        Me.TxtYAScaleMax1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtYAScaleMax1.BackgroundImage = Nothing
        Me.TxtYAScaleMax1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAScaleMax1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAScaleMax1.Name = "TxtYAScaleMax1"
        Me.TxtYAScaleMax1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtYAScaleMax1, resources.GetString("TxtYAScaleMax1.ToolTip"))
        '
        'OptAutoScaleForceFlg1
        '
        Me.OptAutoScaleForceFlg1.AccessibleDescription = Nothing
        Me.OptAutoScaleForceFlg1.AccessibleName = Nothing
        resources.ApplyResources(Me.OptAutoScaleForceFlg1, "OptAutoScaleForceFlg1")
        Me.OptAutoScaleForceFlg1.BackColor = System.Drawing.SystemColors.Control
        Me.OptAutoScaleForceFlg1.BackgroundImage = Nothing
        Me.OptAutoScaleForceFlg1.Checked = True
        Me.OptAutoScaleForceFlg1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAutoScaleForceFlg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAutoScaleForceFlg1.Name = "OptAutoScaleForceFlg1"
        Me.OptAutoScaleForceFlg1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.OptAutoScaleForceFlg1, resources.GetString("OptAutoScaleForceFlg1.ToolTip"))
        Me.OptAutoScaleForceFlg1.UseVisualStyleBackColor = False
        '
        'TxtYAScaleMax2
        '
        Me.TxtYAScaleMax2.AcceptsReturn = True
        Me.TxtYAScaleMax2.AccessibleDescription = Nothing
        Me.TxtYAScaleMax2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAScaleMax2, "TxtYAScaleMax2")
        Me.TxtYAScaleMax2.BackColor = System.Drawing.Color.White
        Me.TxtYAScaleMax2.BackgroundImage = Nothing
        Me.TxtYAScaleMax2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAScaleMax2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAScaleMax2.Name = "TxtYAScaleMax2"
        Me.ToolTip1.SetToolTip(Me.TxtYAScaleMax2, resources.GetString("TxtYAScaleMax2.ToolTip"))
        '
        'TxtYAScaleMin2
        '
        Me.TxtYAScaleMin2.AcceptsReturn = True
        Me.TxtYAScaleMin2.AccessibleDescription = Nothing
        Me.TxtYAScaleMin2.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAScaleMin2, "TxtYAScaleMin2")
        Me.TxtYAScaleMin2.BackColor = System.Drawing.Color.White
        Me.TxtYAScaleMin2.BackgroundImage = Nothing
        Me.TxtYAScaleMin2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAScaleMin2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAScaleMin2.Name = "TxtYAScaleMin2"
        Me.ToolTip1.SetToolTip(Me.TxtYAScaleMin2, resources.GetString("TxtYAScaleMin2.ToolTip"))
        '
        'LblForceUnit3
        '
        Me.LblForceUnit3.AccessibleDescription = Nothing
        Me.LblForceUnit3.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit3, "LblForceUnit3")
        Me.LblForceUnit3.BackColor = System.Drawing.Color.Transparent
        Me.LblForceUnit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit3.ForeColor = System.Drawing.Color.Black
        Me.LblForceUnit3.Name = "LblForceUnit3"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit3, resources.GetString("LblForceUnit3.ToolTip"))
        '
        'LblMax1
        '
        Me.LblMax1.AccessibleDescription = Nothing
        Me.LblMax1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblMax1, "LblMax1")
        Me.LblMax1.BackColor = System.Drawing.SystemColors.Control
        Me.LblMax1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMax1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMax1.Name = "LblMax1"
        Me.ToolTip1.SetToolTip(Me.LblMax1, resources.GetString("LblMax1.ToolTip"))
        '
        'LblMin1
        '
        Me.LblMin1.AccessibleDescription = Nothing
        Me.LblMin1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblMin1, "LblMin1")
        Me.LblMin1.BackColor = System.Drawing.SystemColors.Control
        Me.LblMin1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMin1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMin1.Name = "LblMin1"
        Me.ToolTip1.SetToolTip(Me.LblMin1, resources.GetString("LblMin1.ToolTip"))
        '
        'LblForceUnit1
        '
        Me.LblForceUnit1.AccessibleDescription = Nothing
        Me.LblForceUnit1.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit1, "LblForceUnit1")
        Me.LblForceUnit1.BackColor = System.Drawing.Color.Transparent
        Me.LblForceUnit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit1.ForeColor = System.Drawing.Color.Black
        Me.LblForceUnit1.Name = "LblForceUnit1"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit1, resources.GetString("LblForceUnit1.ToolTip"))
        '
        'Frm_Graduation
        '
        Me.Frm_Graduation.AccessibleDescription = Nothing
        Me.Frm_Graduation.AccessibleName = Nothing
        resources.ApplyResources(Me.Frm_Graduation, "Frm_Graduation")
        Me.Frm_Graduation.BackColor = System.Drawing.SystemColors.Control
        Me.Frm_Graduation.BackgroundImage = Nothing
        Me.Frm_Graduation.Controls.Add(Me.TxtYAGradMain)
        Me.Frm_Graduation.Controls.Add(Me.TxtYAGradSub)
        Me.Frm_Graduation.Controls.Add(Me.TxtXAGradMain)
        Me.Frm_Graduation.Controls.Add(Me.TxtXAGradSub)
        Me.Frm_Graduation.Controls.Add(Me.Lbl_Disp)
        Me.Frm_Graduation.Controls.Add(Me.Lbl_Force)
        Me.Frm_Graduation.Controls.Add(Me.LblDisplUnit2)
        Me.Frm_Graduation.Controls.Add(Me.LblForceUnit2)
        Me.Frm_Graduation.Controls.Add(Me.Lbl_GradMain)
        Me.Frm_Graduation.Controls.Add(Me.Lbl_GradSub)
        Me.Frm_Graduation.ForeColor = System.Drawing.Color.Blue
        Me.Frm_Graduation.Name = "Frm_Graduation"
        Me.Frm_Graduation.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frm_Graduation, resources.GetString("Frm_Graduation.ToolTip"))
        '
        'TxtYAGradMain
        '
        Me.TxtYAGradMain.AcceptsReturn = True
        Me.TxtYAGradMain.AccessibleDescription = Nothing
        Me.TxtYAGradMain.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAGradMain, "TxtYAGradMain")
        Me.TxtYAGradMain.BackColor = System.Drawing.Color.White
        Me.TxtYAGradMain.BackgroundImage = Nothing
        Me.TxtYAGradMain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAGradMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAGradMain.Name = "TxtYAGradMain"
        Me.ToolTip1.SetToolTip(Me.TxtYAGradMain, resources.GetString("TxtYAGradMain.ToolTip"))
        '
        'TxtYAGradSub
        '
        Me.TxtYAGradSub.AcceptsReturn = True
        Me.TxtYAGradSub.AccessibleDescription = Nothing
        Me.TxtYAGradSub.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtYAGradSub, "TxtYAGradSub")
        Me.TxtYAGradSub.BackColor = System.Drawing.Color.White
        Me.TxtYAGradSub.BackgroundImage = Nothing
        Me.TxtYAGradSub.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYAGradSub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYAGradSub.Name = "TxtYAGradSub"
        Me.ToolTip1.SetToolTip(Me.TxtYAGradSub, resources.GetString("TxtYAGradSub.ToolTip"))
        '
        'TxtXAGradMain
        '
        Me.TxtXAGradMain.AcceptsReturn = True
        Me.TxtXAGradMain.AccessibleDescription = Nothing
        Me.TxtXAGradMain.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAGradMain, "TxtXAGradMain")
        Me.TxtXAGradMain.BackColor = System.Drawing.Color.White
        Me.TxtXAGradMain.BackgroundImage = Nothing
        Me.TxtXAGradMain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAGradMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAGradMain.Name = "TxtXAGradMain"
        Me.ToolTip1.SetToolTip(Me.TxtXAGradMain, resources.GetString("TxtXAGradMain.ToolTip"))
        '
        'TxtXAGradSub
        '
        Me.TxtXAGradSub.AcceptsReturn = True
        Me.TxtXAGradSub.AccessibleDescription = Nothing
        Me.TxtXAGradSub.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtXAGradSub, "TxtXAGradSub")
        Me.TxtXAGradSub.BackColor = System.Drawing.Color.White
        Me.TxtXAGradSub.BackgroundImage = Nothing
        Me.TxtXAGradSub.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtXAGradSub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXAGradSub.Name = "TxtXAGradSub"
        Me.ToolTip1.SetToolTip(Me.TxtXAGradSub, resources.GetString("TxtXAGradSub.ToolTip"))
        '
        'Lbl_Disp
        '
        Me.Lbl_Disp.AccessibleDescription = Nothing
        Me.Lbl_Disp.AccessibleName = Nothing
        resources.ApplyResources(Me.Lbl_Disp, "Lbl_Disp")
        Me.Lbl_Disp.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Disp.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_Disp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Disp.Name = "Lbl_Disp"
        Me.ToolTip1.SetToolTip(Me.Lbl_Disp, resources.GetString("Lbl_Disp.ToolTip"))
        '
        'Lbl_Force
        '
        Me.Lbl_Force.AccessibleDescription = Nothing
        Me.Lbl_Force.AccessibleName = Nothing
        resources.ApplyResources(Me.Lbl_Force, "Lbl_Force")
        Me.Lbl_Force.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_Force.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_Force.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Force.Name = "Lbl_Force"
        Me.ToolTip1.SetToolTip(Me.Lbl_Force, resources.GetString("Lbl_Force.ToolTip"))
        '
        'LblDisplUnit2
        '
        Me.LblDisplUnit2.AccessibleDescription = Nothing
        Me.LblDisplUnit2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblDisplUnit2, "LblDisplUnit2")
        Me.LblDisplUnit2.BackColor = System.Drawing.Color.Transparent
        Me.LblDisplUnit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDisplUnit2.ForeColor = System.Drawing.Color.Black
        Me.LblDisplUnit2.Name = "LblDisplUnit2"
        Me.ToolTip1.SetToolTip(Me.LblDisplUnit2, resources.GetString("LblDisplUnit2.ToolTip"))
        '
        'LblForceUnit2
        '
        Me.LblForceUnit2.AccessibleDescription = Nothing
        Me.LblForceUnit2.AccessibleName = Nothing
        resources.ApplyResources(Me.LblForceUnit2, "LblForceUnit2")
        Me.LblForceUnit2.BackColor = System.Drawing.Color.Transparent
        Me.LblForceUnit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblForceUnit2.ForeColor = System.Drawing.Color.Black
        Me.LblForceUnit2.Name = "LblForceUnit2"
        Me.ToolTip1.SetToolTip(Me.LblForceUnit2, resources.GetString("LblForceUnit2.ToolTip"))
        '
        'Lbl_GradMain
        '
        Me.Lbl_GradMain.AccessibleDescription = Nothing
        Me.Lbl_GradMain.AccessibleName = Nothing
        resources.ApplyResources(Me.Lbl_GradMain, "Lbl_GradMain")
        Me.Lbl_GradMain.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_GradMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_GradMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_GradMain.Name = "Lbl_GradMain"
        Me.ToolTip1.SetToolTip(Me.Lbl_GradMain, resources.GetString("Lbl_GradMain.ToolTip"))
        '
        'Lbl_GradSub
        '
        Me.Lbl_GradSub.AccessibleDescription = Nothing
        Me.Lbl_GradSub.AccessibleName = Nothing
        resources.ApplyResources(Me.Lbl_GradSub, "Lbl_GradSub")
        Me.Lbl_GradSub.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_GradSub.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_GradSub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_GradSub.Name = "Lbl_GradSub"
        Me.ToolTip1.SetToolTip(Me.Lbl_GradSub, resources.GetString("Lbl_GradSub.ToolTip"))
        '
        'frmGraphSetting
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Check2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.ChkOverDraw)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frm_Scale)
        Me.Controls.Add(Me.Frm_Graduation)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.Name = "frmGraphSetting"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.PopOverDraw.ResumeLayout(False)
        CType(Me.MSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frm_Scale.ResumeLayout(False)
        Me.Frm_Disp.ResumeLayout(False)
        Me.Frm_Disp.PerformLayout()
        Me.Frm_Force.ResumeLayout(False)
        Me.Frm_Force.PerformLayout()
        Me.Frm_Graduation.ResumeLayout(False)
        Me.Frm_Graduation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
