Partial Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DelayedDamagesCalc))
        Me.fra_Main = New System.Windows.Forms.Panel
        Me.stb = New System.Windows.Forms.TabControl
        Me._stb_TabPage0 = New System.Windows.Forms.TabPage
        Me._fra_0 = New System.Windows.Forms.GroupBox
        Me._grd_0 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me._cbo_2 = New System.Windows.Forms.ComboBox
        Me._cbo_1 = New System.Windows.Forms.ComboBox
        Me._cbo_0 = New System.Windows.Forms.ComboBox
        Me._txt_8 = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._subMenu_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._subMenu_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._subMenu_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._txt_11 = New System.Windows.Forms.TextBox
        Me._txt_10 = New System.Windows.Forms.TextBox
        Me._txt_9 = New System.Windows.Forms.TextBox
        Me._txt_4 = New System.Windows.Forms.TextBox
        Me._txt_7 = New System.Windows.Forms.TextBox
        Me._txt_6 = New System.Windows.Forms.TextBox
        Me._txt_5 = New System.Windows.Forms.TextBox
        Me._txt_0 = New System.Windows.Forms.TextBox
        Me._txt_3 = New System.Windows.Forms.TextBox
        Me._txt_2 = New System.Windows.Forms.TextBox
        Me._txt_1 = New System.Windows.Forms.TextBox
        Me._cmdLineBtn_1 = New System.Windows.Forms.Button
        Me._cmdLineBtn_0 = New System.Windows.Forms.Button
        Me._lbl_cnt_0 = New System.Windows.Forms.Label
        Me._lbl_10 = New System.Windows.Forms.Label
        Me._lbl_0 = New System.Windows.Forms.Label
        Me._lbl_11 = New System.Windows.Forms.Label
        Me._lbl_4 = New System.Windows.Forms.Label
        Me._lbl_1 = New System.Windows.Forms.Label
        Me._lbl_5 = New System.Windows.Forms.Label
        Me._lbl_2 = New System.Windows.Forms.Label
        Me._lbl_6 = New System.Windows.Forms.Label
        Me._lbl_3 = New System.Windows.Forms.Label
        Me._lbl_7 = New System.Windows.Forms.Label
        Me._lbl_12 = New System.Windows.Forms.Label
        Me._lbl_9 = New System.Windows.Forms.Label
        Me._lbl_8 = New System.Windows.Forms.Label
        Me._stb_TabPage1 = New System.Windows.Forms.TabPage
        Me._fra_1 = New System.Windows.Forms.GroupBox
        Me._cbo_5 = New System.Windows.Forms.ComboBox
        Me._txt_21 = New System.Windows.Forms.TextBox
        Me._txt_24 = New System.Windows.Forms.TextBox
        Me._txt_23 = New System.Windows.Forms.TextBox
        Me._txt_22 = New System.Windows.Forms.TextBox
        Me._cbo_4 = New System.Windows.Forms.ComboBox
        Me._cbo_3 = New System.Windows.Forms.ComboBox
        Me._cmdLineBtn_2 = New System.Windows.Forms.Button
        Me._txt_20 = New System.Windows.Forms.TextBox
        Me._txt_17 = New System.Windows.Forms.TextBox
        Me._txt_18 = New System.Windows.Forms.TextBox
        Me._txt_19 = New System.Windows.Forms.TextBox
        Me._txt_16 = New System.Windows.Forms.TextBox
        Me._txt_15 = New System.Windows.Forms.TextBox
        Me._txt_14 = New System.Windows.Forms.TextBox
        Me._txt_13 = New System.Windows.Forms.TextBox
        Me._txt_12 = New System.Windows.Forms.TextBox
        Me.lbl_zan = New System.Windows.Forms.Label
        Me._lbl_21 = New System.Windows.Forms.Label
        Me._lbl_23 = New System.Windows.Forms.Label
        Me._lbl_24 = New System.Windows.Forms.Label
        Me._lbl_22 = New System.Windows.Forms.Label
        Me._lbl_18 = New System.Windows.Forms.Label
        Me._lbl_26 = New System.Windows.Forms.Label
        Me._lbl_25 = New System.Windows.Forms.Label
        Me._lbl_20 = New System.Windows.Forms.Label
        Me._lbl_13 = New System.Windows.Forms.Label
        Me._lbl_16 = New System.Windows.Forms.Label
        Me._lbl_19 = New System.Windows.Forms.Label
        Me._lbl_15 = New System.Windows.Forms.Label
        Me._lbl_14 = New System.Windows.Forms.Label
        Me._lbl_17 = New System.Windows.Forms.Label
        Me._grd_1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me._fra_2 = New System.Windows.Forms.GroupBox
        Me._fra_4 = New System.Windows.Forms.GroupBox
        Me._opnBtn1_5 = New System.Windows.Forms.RadioButton
        Me._opnBtn1_4 = New System.Windows.Forms.RadioButton
        Me._opnBtn1_3 = New System.Windows.Forms.RadioButton
        Me._txt_28 = New System.Windows.Forms.TextBox
        Me._lbl_32 = New System.Windows.Forms.Label
        Me._lbl_31 = New System.Windows.Forms.Label
        Me._fra_3 = New System.Windows.Forms.GroupBox
        Me._opnBtn1_2 = New System.Windows.Forms.RadioButton
        Me._opnBtn1_1 = New System.Windows.Forms.RadioButton
        Me._opnBtn1_0 = New System.Windows.Forms.RadioButton
        Me._txt_27 = New System.Windows.Forms.TextBox
        Me._lbl_29 = New System.Windows.Forms.Label
        Me._lbl_30 = New System.Windows.Forms.Label
        Me._txt_25 = New System.Windows.Forms.TextBox
        Me._txt_26 = New System.Windows.Forms.TextBox
        Me._lbl_27 = New System.Windows.Forms.Label
        Me._lbl_28 = New System.Windows.Forms.Label
        Me._cmdLineBtn_3 = New System.Windows.Forms.Button
        Me._lbl_34 = New System.Windows.Forms.Label
        Me._lbl_37 = New System.Windows.Forms.Label
        Me._lbl_35 = New System.Windows.Forms.Label
        Me._lbl_38 = New System.Windows.Forms.Label
        Me._lbl_36 = New System.Windows.Forms.Label
        Me._lbl_33 = New System.Windows.Forms.Label
        Me._lbl_41 = New System.Windows.Forms.Label
        Me._lbl_39 = New System.Windows.Forms.Label
        Me._lbl_40 = New System.Windows.Forms.Label
        Me._lbl_42 = New System.Windows.Forms.Label
        Me._Lin_0 = New System.Windows.Forms.Label
        Me._Lin_1 = New System.Windows.Forms.Label
        Me._Lin_2 = New System.Windows.Forms.Label
        Me._lbl_out_0 = New System.Windows.Forms.Label
        Me._lbl_out_1 = New System.Windows.Forms.Label
        Me._lbl_out_2 = New System.Windows.Forms.Label
        Me._lbl_out_3 = New System.Windows.Forms.Label
        Me._lbl_out_4 = New System.Windows.Forms.Label
        Me._lbl_out_5 = New System.Windows.Forms.Label
        Me._lbl_out_6 = New System.Windows.Forms.Label
        Me._lbl_out_7 = New System.Windows.Forms.Label
        Me.lbl_Fra = New System.Windows.Forms.Label
        Me.Lin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cbo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdButton = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.cmdLineBtn = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fra = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_Tanto = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_cnt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_out = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.opnBtn1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.subMenu = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.txt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt_Tanto = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.fra_Main.SuspendLayout()
        Me.stb.SuspendLayout()
        Me._stb_TabPage0.SuspendLayout()
        Me._fra_0.SuspendLayout()
        CType(Me._grd_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me._stb_TabPage1.SuspendLayout()
        Me._fra_1.SuspendLayout()
        CType(Me._grd_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._fra_2.SuspendLayout()
        Me._fra_4.SuspendLayout()
        Me._fra_3.SuspendLayout()
        CType(Me.Lin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLineBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_Tanto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_cnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opnBtn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.subMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Tanto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fra_Main
        '
        Me.fra_Main.BackColor = System.Drawing.SystemColors.Control
        Me.fra_Main.Controls.Add(Me.stb)
        Me.fra_Main.Controls.Add(Me._grd_1)
        Me.fra_Main.Controls.Add(Me._fra_2)
        Me.fra_Main.Controls.Add(Me._cmdLineBtn_3)
        Me.fra_Main.Controls.Add(Me._lbl_34)
        Me.fra_Main.Controls.Add(Me._lbl_37)
        Me.fra_Main.Controls.Add(Me._lbl_35)
        Me.fra_Main.Controls.Add(Me._lbl_38)
        Me.fra_Main.Controls.Add(Me._lbl_36)
        Me.fra_Main.Controls.Add(Me._lbl_33)
        Me.fra_Main.Controls.Add(Me._lbl_41)
        Me.fra_Main.Controls.Add(Me._lbl_39)
        Me.fra_Main.Controls.Add(Me._lbl_40)
        Me.fra_Main.Controls.Add(Me._lbl_42)
        Me.fra_Main.Controls.Add(Me._Lin_0)
        Me.fra_Main.Controls.Add(Me._Lin_1)
        Me.fra_Main.Controls.Add(Me._Lin_2)
        Me.fra_Main.Controls.Add(Me._lbl_out_0)
        Me.fra_Main.Controls.Add(Me._lbl_out_1)
        Me.fra_Main.Controls.Add(Me._lbl_out_2)
        Me.fra_Main.Controls.Add(Me._lbl_out_3)
        Me.fra_Main.Controls.Add(Me._lbl_out_4)
        Me.fra_Main.Controls.Add(Me._lbl_out_5)
        Me.fra_Main.Controls.Add(Me._lbl_out_6)
        Me.fra_Main.Controls.Add(Me._lbl_out_7)
        Me.fra_Main.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra_Main.Location = New System.Drawing.Point(16, 33)
        Me.fra_Main.Name = "fra_Main"
        Me.fra_Main.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra_Main.Size = New System.Drawing.Size(993, 601)
        Me.fra_Main.TabIndex = 0
        '
        'stb
        '
        Me.stb.CausesValidation = False
        Me.stb.Controls.Add(Me._stb_TabPage0)
        Me.stb.Controls.Add(Me._stb_TabPage1)
        Me.stb.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.stb.ItemSize = New System.Drawing.Size(272, 25)
        Me.stb.Location = New System.Drawing.Point(0, 3)
        Me.stb.Name = "stb"
        Me.stb.SelectedIndex = 0
        Me.stb.Size = New System.Drawing.Size(547, 320)
        Me.stb.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.stb.TabIndex = 0
        Me.stb.TabStop = False
        '
        '_stb_TabPage0
        '
        Me._stb_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me._stb_TabPage0.Controls.Add(Me._fra_0)
        Me._stb_TabPage0.Location = New System.Drawing.Point(4, 29)
        Me._stb_TabPage0.Name = "_stb_TabPage0"
        Me._stb_TabPage0.Size = New System.Drawing.Size(539, 287)
        Me._stb_TabPage0.TabIndex = 0
        Me._stb_TabPage0.Text = "一律入力"
        '
        '_fra_0
        '
        Me._fra_0.BackColor = System.Drawing.SystemColors.Control
        Me._fra_0.Controls.Add(Me._grd_0)
        Me._fra_0.Controls.Add(Me._cbo_2)
        Me._fra_0.Controls.Add(Me._cbo_1)
        Me._fra_0.Controls.Add(Me._cbo_0)
        Me._fra_0.Controls.Add(Me._txt_8)
        Me._fra_0.Controls.Add(Me._txt_11)
        Me._fra_0.Controls.Add(Me._txt_10)
        Me._fra_0.Controls.Add(Me._txt_9)
        Me._fra_0.Controls.Add(Me._txt_4)
        Me._fra_0.Controls.Add(Me._txt_7)
        Me._fra_0.Controls.Add(Me._txt_6)
        Me._fra_0.Controls.Add(Me._txt_5)
        Me._fra_0.Controls.Add(Me._txt_0)
        Me._fra_0.Controls.Add(Me._txt_3)
        Me._fra_0.Controls.Add(Me._txt_2)
        Me._fra_0.Controls.Add(Me._txt_1)
        Me._fra_0.Controls.Add(Me._cmdLineBtn_1)
        Me._fra_0.Controls.Add(Me._cmdLineBtn_0)
        Me._fra_0.Controls.Add(Me._lbl_cnt_0)
        Me._fra_0.Controls.Add(Me._lbl_10)
        Me._fra_0.Controls.Add(Me._lbl_0)
        Me._fra_0.Controls.Add(Me._lbl_11)
        Me._fra_0.Controls.Add(Me._lbl_4)
        Me._fra_0.Controls.Add(Me._lbl_1)
        Me._fra_0.Controls.Add(Me._lbl_5)
        Me._fra_0.Controls.Add(Me._lbl_2)
        Me._fra_0.Controls.Add(Me._lbl_6)
        Me._fra_0.Controls.Add(Me._lbl_3)
        Me._fra_0.Controls.Add(Me._lbl_7)
        Me._fra_0.Controls.Add(Me._lbl_12)
        Me._fra_0.Controls.Add(Me._lbl_9)
        Me._fra_0.Controls.Add(Me._lbl_8)
        Me._fra_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._fra_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fra_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra.SetIndex(Me._fra_0, CType(0, Short))
        Me._fra_0.Location = New System.Drawing.Point(12, -3)
        Me._fra_0.Name = "_fra_0"
        Me._fra_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fra_0.Size = New System.Drawing.Size(523, 285)
        Me._fra_0.TabIndex = 95
        Me._fra_0.TabStop = False
        '
        '_grd_0
        '
        Me._grd_0.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me._grd_0.AllowEditing = False
        Me._grd_0.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me._grd_0.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me._grd_0.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me._grd_0.ColumnInfo = "10,1,0,0,0,-1,Columns:"
        Me._grd_0.ColumnPickerInfo.SearchMode = C1.Win.C1FlexGrid.ColumnPickerSearchMode.StartWith
        Me._grd_0.ColumnPickerInfo.ShowColumnMenuItem = False
        Me._grd_0.ColumnPickerInfo.ShowToolButton = False
        Me._grd_0.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me._grd_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me._grd_0.Location = New System.Drawing.Point(120, 80)
        Me._grd_0.Name = "_grd_0"
        Me._grd_0.Rows.Count = 2
        Me._grd_0.Rows.DefaultSize = 18
        Me._grd_0.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me._grd_0.Size = New System.Drawing.Size(227, 160)
        Me._grd_0.StyleInfo = resources.GetString("_grd_0.StyleInfo")
        Me._grd_0.TabIndex = 13
        Me._grd_0.TabStop = False
        Me._grd_0.UseCompatibleTextRendering = False
        '
        '_cbo_2
        '
        Me._cbo_2.BackColor = System.Drawing.SystemColors.Window
        Me._cbo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_2, CType(2, Short))
        Me._cbo_2.Location = New System.Drawing.Point(120, 252)
        Me._cbo_2.Name = "_cbo_2"
        Me._cbo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_2.Size = New System.Drawing.Size(65, 24)
        Me._cbo_2.TabIndex = 15
        '
        '_cbo_1
        '
        Me._cbo_1.BackColor = System.Drawing.SystemColors.Window
        Me._cbo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_1, CType(1, Short))
        Me._cbo_1.Location = New System.Drawing.Point(120, 53)
        Me._cbo_1.Name = "_cbo_1"
        Me._cbo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_1.Size = New System.Drawing.Size(65, 24)
        Me._cbo_1.TabIndex = 7
        '
        '_cbo_0
        '
        Me._cbo_0.BackColor = System.Drawing.SystemColors.Window
        Me._cbo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_0.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_0, CType(0, Short))
        Me._cbo_0.Location = New System.Drawing.Point(120, 20)
        Me._cbo_0.Name = "_cbo_0"
        Me._cbo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_0.Size = New System.Drawing.Size(65, 24)
        Me._cbo_0.TabIndex = 2
        '
        '_txt_8
        '
        Me._txt_8.AcceptsReturn = True
        Me._txt_8.BackColor = System.Drawing.SystemColors.Window
        Me._txt_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_8.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_8, CType(8, Short))
        Me._txt_8.Location = New System.Drawing.Point(88, 252)
        Me._txt_8.MaxLength = 0
        Me._txt_8.Name = "_txt_8"
        Me._txt_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_8.Size = New System.Drawing.Size(25, 23)
        Me._txt_8.TabIndex = 14
        Me._txt_8.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AutoSize = False
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._subMenu_0, Me._subMenu_1, Me._subMenu_2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(80, 65)
        '
        '_subMenu_0
        '
        Me.subMenu.SetIndex(Me._subMenu_0, CType(0, Short))
        Me._subMenu_0.Name = "_subMenu_0"
        Me._subMenu_0.Padding = New System.Windows.Forms.Padding(0)
        Me._subMenu_0.Size = New System.Drawing.Size(93, 20)
        Me._subMenu_0.Text = "切り取り"
        '
        '_subMenu_1
        '
        Me.subMenu.SetIndex(Me._subMenu_1, CType(1, Short))
        Me._subMenu_1.Name = "_subMenu_1"
        Me._subMenu_1.Padding = New System.Windows.Forms.Padding(0)
        Me._subMenu_1.Size = New System.Drawing.Size(93, 20)
        Me._subMenu_1.Text = "コピー"
        '
        '_subMenu_2
        '
        Me.subMenu.SetIndex(Me._subMenu_2, CType(2, Short))
        Me._subMenu_2.Name = "_subMenu_2"
        Me._subMenu_2.Padding = New System.Windows.Forms.Padding(0)
        Me._subMenu_2.Size = New System.Drawing.Size(93, 20)
        Me._subMenu_2.Text = "貼り付け"
        '
        '_txt_11
        '
        Me._txt_11.AcceptsReturn = True
        Me._txt_11.BackColor = System.Drawing.SystemColors.Window
        Me._txt_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_11.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_11, CType(11, Short))
        Me._txt_11.Location = New System.Drawing.Point(320, 252)
        Me._txt_11.MaxLength = 0
        Me._txt_11.Name = "_txt_11"
        Me._txt_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_11.Size = New System.Drawing.Size(33, 23)
        Me._txt_11.TabIndex = 18
        '
        '_txt_10
        '
        Me._txt_10.AcceptsReturn = True
        Me._txt_10.BackColor = System.Drawing.SystemColors.Window
        Me._txt_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_10.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_10, CType(10, Short))
        Me._txt_10.Location = New System.Drawing.Point(256, 252)
        Me._txt_10.MaxLength = 0
        Me._txt_10.Name = "_txt_10"
        Me._txt_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_10.Size = New System.Drawing.Size(33, 23)
        Me._txt_10.TabIndex = 17
        '
        '_txt_9
        '
        Me._txt_9.AcceptsReturn = True
        Me._txt_9.BackColor = System.Drawing.SystemColors.Window
        Me._txt_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_9.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_9, CType(9, Short))
        Me._txt_9.Location = New System.Drawing.Point(193, 252)
        Me._txt_9.MaxLength = 0
        Me._txt_9.Name = "_txt_9"
        Me._txt_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_9.Size = New System.Drawing.Size(33, 23)
        Me._txt_9.TabIndex = 16
        '
        '_txt_4
        '
        Me._txt_4.AcceptsReturn = True
        Me._txt_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_4.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_4, CType(4, Short))
        Me._txt_4.Location = New System.Drawing.Point(88, 53)
        Me._txt_4.MaxLength = 0
        Me._txt_4.Name = "_txt_4"
        Me._txt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_4.Size = New System.Drawing.Size(25, 23)
        Me._txt_4.TabIndex = 6
        Me._txt_4.Visible = False
        '
        '_txt_7
        '
        Me._txt_7.AcceptsReturn = True
        Me._txt_7.BackColor = System.Drawing.SystemColors.Window
        Me._txt_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_7.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_7, CType(7, Short))
        Me._txt_7.Location = New System.Drawing.Point(320, 53)
        Me._txt_7.MaxLength = 0
        Me._txt_7.Name = "_txt_7"
        Me._txt_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_7.Size = New System.Drawing.Size(33, 23)
        Me._txt_7.TabIndex = 10
        '
        '_txt_6
        '
        Me._txt_6.AcceptsReturn = True
        Me._txt_6.BackColor = System.Drawing.SystemColors.Window
        Me._txt_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_6.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_6, CType(6, Short))
        Me._txt_6.Location = New System.Drawing.Point(256, 53)
        Me._txt_6.MaxLength = 0
        Me._txt_6.Name = "_txt_6"
        Me._txt_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_6.Size = New System.Drawing.Size(33, 23)
        Me._txt_6.TabIndex = 9
        '
        '_txt_5
        '
        Me._txt_5.AcceptsReturn = True
        Me._txt_5.BackColor = System.Drawing.SystemColors.Window
        Me._txt_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_5.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_5, CType(5, Short))
        Me._txt_5.Location = New System.Drawing.Point(192, 53)
        Me._txt_5.MaxLength = 0
        Me._txt_5.Name = "_txt_5"
        Me._txt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_5.Size = New System.Drawing.Size(33, 23)
        Me._txt_5.TabIndex = 8
        '
        '_txt_0
        '
        Me._txt_0.AcceptsReturn = True
        Me._txt_0.BackColor = System.Drawing.SystemColors.Window
        Me._txt_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_0.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_0, CType(0, Short))
        Me._txt_0.Location = New System.Drawing.Point(88, 20)
        Me._txt_0.MaxLength = 0
        Me._txt_0.Name = "_txt_0"
        Me._txt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_0.Size = New System.Drawing.Size(25, 23)
        Me._txt_0.TabIndex = 1
        Me._txt_0.Visible = False
        '
        '_txt_3
        '
        Me._txt_3.AcceptsReturn = True
        Me._txt_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_3.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_3, CType(3, Short))
        Me._txt_3.Location = New System.Drawing.Point(320, 20)
        Me._txt_3.MaxLength = 0
        Me._txt_3.Name = "_txt_3"
        Me._txt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_3.Size = New System.Drawing.Size(33, 23)
        Me._txt_3.TabIndex = 5
        '
        '_txt_2
        '
        Me._txt_2.AcceptsReturn = True
        Me._txt_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_2.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_2, CType(2, Short))
        Me._txt_2.Location = New System.Drawing.Point(256, 20)
        Me._txt_2.MaxLength = 0
        Me._txt_2.Name = "_txt_2"
        Me._txt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_2.Size = New System.Drawing.Size(33, 23)
        Me._txt_2.TabIndex = 4
        '
        '_txt_1
        '
        Me._txt_1.AcceptsReturn = True
        Me._txt_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_1.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_1, CType(1, Short))
        Me._txt_1.Location = New System.Drawing.Point(192, 20)
        Me._txt_1.MaxLength = 0
        Me._txt_1.Name = "_txt_1"
        Me._txt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_1.Size = New System.Drawing.Size(33, 23)
        Me._txt_1.TabIndex = 3
        Me._txt_1.Text = "01"
        '
        '_cmdLineBtn_1
        '
        Me._cmdLineBtn_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdLineBtn_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdLineBtn_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cmdLineBtn_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdLineBtn_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLineBtn.SetIndex(Me._cmdLineBtn_1, CType(1, Short))
        Me._cmdLineBtn_1.Location = New System.Drawing.Point(416, 88)
        Me._cmdLineBtn_1.Name = "_cmdLineBtn_1"
        Me._cmdLineBtn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdLineBtn_1.Size = New System.Drawing.Size(77, 25)
        Me._cmdLineBtn_1.TabIndex = 12
        Me._cmdLineBtn_1.Text = "削除"
        Me._cmdLineBtn_1.UseVisualStyleBackColor = True
        '
        '_cmdLineBtn_0
        '
        Me._cmdLineBtn_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdLineBtn_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdLineBtn_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cmdLineBtn_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdLineBtn_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLineBtn.SetIndex(Me._cmdLineBtn_0, CType(0, Short))
        Me._cmdLineBtn_0.Location = New System.Drawing.Point(416, 54)
        Me._cmdLineBtn_0.Name = "_cmdLineBtn_0"
        Me._cmdLineBtn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdLineBtn_0.Size = New System.Drawing.Size(77, 25)
        Me._cmdLineBtn_0.TabIndex = 11
        Me._cmdLineBtn_0.Text = "追加"
        Me._cmdLineBtn_0.UseVisualStyleBackColor = True
        '
        '_lbl_cnt_0
        '
        Me._lbl_cnt_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_cnt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_cnt_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_cnt_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_cnt.SetIndex(Me._lbl_cnt_0, CType(0, Short))
        Me._lbl_cnt_0.Location = New System.Drawing.Point(384, 216)
        Me._lbl_cnt_0.Name = "_lbl_cnt_0"
        Me._lbl_cnt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_cnt_0.Size = New System.Drawing.Size(41, 17)
        Me._lbl_cnt_0.TabIndex = 109
        Me._lbl_cnt_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_10, CType(10, Short))
        Me._lbl_10.Location = New System.Drawing.Point(232, 256)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(20, 17)
        Me._lbl_10.TabIndex = 108
        Me._lbl_10.Text = "年"
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(16, 24)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(97, 17)
        Me._lbl_0.TabIndex = 107
        Me._lbl_0.Text = "借入年月日："
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_11, CType(11, Short))
        Me._lbl_11.Location = New System.Drawing.Point(296, 256)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(20, 17)
        Me._lbl_11.TabIndex = 106
        Me._lbl_11.Text = "月"
        '
        '_lbl_4
        '
        Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(16, 56)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(97, 17)
        Me._lbl_4.TabIndex = 105
        Me._lbl_4.Text = "弁済期："
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(232, 24)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(20, 17)
        Me._lbl_1.TabIndex = 104
        Me._lbl_1.Text = "年"
        '
        '_lbl_5
        '
        Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
        Me._lbl_5.Location = New System.Drawing.Point(232, 57)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(20, 17)
        Me._lbl_5.TabIndex = 103
        Me._lbl_5.Text = "年"
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(296, 24)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(20, 17)
        Me._lbl_2.TabIndex = 102
        Me._lbl_2.Text = "月"
        '
        '_lbl_6
        '
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_6, CType(6, Short))
        Me._lbl_6.Location = New System.Drawing.Point(296, 57)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(20, 17)
        Me._lbl_6.TabIndex = 101
        Me._lbl_6.Text = "月"
        '
        '_lbl_3
        '
        Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(360, 24)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(20, 17)
        Me._lbl_3.TabIndex = 100
        Me._lbl_3.Text = "日"
        '
        '_lbl_7
        '
        Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_7, CType(7, Short))
        Me._lbl_7.Location = New System.Drawing.Point(360, 57)
        Me._lbl_7.Name = "_lbl_7"
        Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_7.Size = New System.Drawing.Size(20, 17)
        Me._lbl_7.TabIndex = 99
        Me._lbl_7.Text = "日"
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_12, CType(12, Short))
        Me._lbl_12.Location = New System.Drawing.Point(360, 256)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(20, 17)
        Me._lbl_12.TabIndex = 97
        Me._lbl_12.Text = "日"
        '
        '_lbl_9
        '
        Me._lbl_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_9, CType(9, Short))
        Me._lbl_9.Location = New System.Drawing.Point(16, 256)
        Me._lbl_9.Name = "_lbl_9"
        Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_9.Size = New System.Drawing.Size(97, 25)
        Me._lbl_9.TabIndex = 96
        Me._lbl_9.Text = "提供年月日："
        '
        '_lbl_8
        '
        Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_8, CType(8, Short))
        Me._lbl_8.Location = New System.Drawing.Point(347, 216)
        Me._lbl_8.Name = "_lbl_8"
        Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_8.Size = New System.Drawing.Size(137, 17)
        Me._lbl_8.TabIndex = 98
        Me._lbl_8.Text = "年　　　　回払い"
        Me._lbl_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_stb_TabPage1
        '
        Me._stb_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me._stb_TabPage1.Controls.Add(Me._fra_1)
        Me._stb_TabPage1.Location = New System.Drawing.Point(4, 29)
        Me._stb_TabPage1.Name = "_stb_TabPage1"
        Me._stb_TabPage1.Size = New System.Drawing.Size(539, 287)
        Me._stb_TabPage1.TabIndex = 1
        Me._stb_TabPage1.Text = "累積入力"
        '
        '_fra_1
        '
        Me._fra_1.BackColor = System.Drawing.SystemColors.Control
        Me._fra_1.Controls.Add(Me._cbo_5)
        Me._fra_1.Controls.Add(Me._txt_21)
        Me._fra_1.Controls.Add(Me._txt_24)
        Me._fra_1.Controls.Add(Me._txt_23)
        Me._fra_1.Controls.Add(Me._txt_22)
        Me._fra_1.Controls.Add(Me._cbo_4)
        Me._fra_1.Controls.Add(Me._cbo_3)
        Me._fra_1.Controls.Add(Me._cmdLineBtn_2)
        Me._fra_1.Controls.Add(Me._txt_20)
        Me._fra_1.Controls.Add(Me._txt_17)
        Me._fra_1.Controls.Add(Me._txt_18)
        Me._fra_1.Controls.Add(Me._txt_19)
        Me._fra_1.Controls.Add(Me._txt_16)
        Me._fra_1.Controls.Add(Me._txt_15)
        Me._fra_1.Controls.Add(Me._txt_14)
        Me._fra_1.Controls.Add(Me._txt_13)
        Me._fra_1.Controls.Add(Me._txt_12)
        Me._fra_1.Controls.Add(Me.lbl_zan)
        Me._fra_1.Controls.Add(Me._lbl_21)
        Me._fra_1.Controls.Add(Me._lbl_23)
        Me._fra_1.Controls.Add(Me._lbl_24)
        Me._fra_1.Controls.Add(Me._lbl_22)
        Me._fra_1.Controls.Add(Me._lbl_18)
        Me._fra_1.Controls.Add(Me._lbl_26)
        Me._fra_1.Controls.Add(Me._lbl_25)
        Me._fra_1.Controls.Add(Me._lbl_20)
        Me._fra_1.Controls.Add(Me._lbl_13)
        Me._fra_1.Controls.Add(Me._lbl_16)
        Me._fra_1.Controls.Add(Me._lbl_19)
        Me._fra_1.Controls.Add(Me._lbl_15)
        Me._fra_1.Controls.Add(Me._lbl_14)
        Me._fra_1.Controls.Add(Me._lbl_17)
        Me._fra_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._fra_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fra_1.ForeColor = System.Drawing.Color.Black
        Me.fra.SetIndex(Me._fra_1, CType(1, Short))
        Me._fra_1.Location = New System.Drawing.Point(12, -3)
        Me._fra_1.Name = "_fra_1"
        Me._fra_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fra_1.Size = New System.Drawing.Size(523, 285)
        Me._fra_1.TabIndex = 79
        Me._fra_1.TabStop = False
        '
        '_cbo_5
        '
        Me._cbo_5.BackColor = System.Drawing.SystemColors.Window
        Me._cbo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_5, CType(5, Short))
        Me._cbo_5.Location = New System.Drawing.Point(120, 252)
        Me._cbo_5.Name = "_cbo_5"
        Me._cbo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_5.Size = New System.Drawing.Size(65, 24)
        Me._cbo_5.TabIndex = 10
        '
        '_txt_21
        '
        Me._txt_21.AcceptsReturn = True
        Me._txt_21.BackColor = System.Drawing.SystemColors.Window
        Me._txt_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_21.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_21, CType(21, Short))
        Me._txt_21.Location = New System.Drawing.Point(88, 252)
        Me._txt_21.MaxLength = 0
        Me._txt_21.Name = "_txt_21"
        Me._txt_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_21.Size = New System.Drawing.Size(25, 23)
        Me._txt_21.TabIndex = 31
        Me._txt_21.Visible = False
        '
        '_txt_24
        '
        Me._txt_24.AcceptsReturn = True
        Me._txt_24.BackColor = System.Drawing.SystemColors.Window
        Me._txt_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_24.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_24, CType(24, Short))
        Me._txt_24.Location = New System.Drawing.Point(320, 252)
        Me._txt_24.MaxLength = 0
        Me._txt_24.Name = "_txt_24"
        Me._txt_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_24.Size = New System.Drawing.Size(33, 23)
        Me._txt_24.TabIndex = 13
        '
        '_txt_23
        '
        Me._txt_23.AcceptsReturn = True
        Me._txt_23.BackColor = System.Drawing.SystemColors.Window
        Me._txt_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_23.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_23, CType(23, Short))
        Me._txt_23.Location = New System.Drawing.Point(256, 252)
        Me._txt_23.MaxLength = 0
        Me._txt_23.Name = "_txt_23"
        Me._txt_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_23.Size = New System.Drawing.Size(33, 23)
        Me._txt_23.TabIndex = 12
        '
        '_txt_22
        '
        Me._txt_22.AcceptsReturn = True
        Me._txt_22.BackColor = System.Drawing.SystemColors.Window
        Me._txt_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_22.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_22, CType(22, Short))
        Me._txt_22.Location = New System.Drawing.Point(192, 252)
        Me._txt_22.MaxLength = 0
        Me._txt_22.Name = "_txt_22"
        Me._txt_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_22.Size = New System.Drawing.Size(33, 23)
        Me._txt_22.TabIndex = 11
        '
        '_cbo_4
        '
        Me._cbo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_4, CType(4, Short))
        Me._cbo_4.Location = New System.Drawing.Point(120, 52)
        Me._cbo_4.Name = "_cbo_4"
        Me._cbo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_4.Size = New System.Drawing.Size(65, 24)
        Me._cbo_4.TabIndex = 4
        '
        '_cbo_3
        '
        Me._cbo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbo_3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me._cbo_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbo_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cbo_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cbo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo.SetIndex(Me._cbo_3, CType(3, Short))
        Me._cbo_3.Location = New System.Drawing.Point(120, 20)
        Me._cbo_3.Name = "_cbo_3"
        Me._cbo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cbo_3.Size = New System.Drawing.Size(65, 24)
        Me._cbo_3.TabIndex = 0
        '
        '_cmdLineBtn_2
        '
        Me._cmdLineBtn_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdLineBtn_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdLineBtn_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cmdLineBtn_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdLineBtn_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdLineBtn_2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLineBtn.SetIndex(Me._cmdLineBtn_2, CType(2, Short))
        Me._cmdLineBtn_2.Location = New System.Drawing.Point(416, 88)
        Me._cmdLineBtn_2.Name = "_cmdLineBtn_2"
        Me._cmdLineBtn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdLineBtn_2.Size = New System.Drawing.Size(77, 25)
        Me._cmdLineBtn_2.TabIndex = 9
        Me._cmdLineBtn_2.Text = "追加"
        Me._cmdLineBtn_2.UseVisualStyleBackColor = True
        '
        '_txt_20
        '
        Me._txt_20.AcceptsReturn = True
        Me._txt_20.BackColor = System.Drawing.SystemColors.Window
        Me._txt_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_20.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_20, CType(20, Short))
        Me._txt_20.Location = New System.Drawing.Point(120, 84)
        Me._txt_20.MaxLength = 0
        Me._txt_20.Name = "_txt_20"
        Me._txt_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_20.Size = New System.Drawing.Size(169, 23)
        Me._txt_20.TabIndex = 8
        '
        '_txt_17
        '
        Me._txt_17.AcceptsReturn = True
        Me._txt_17.BackColor = System.Drawing.SystemColors.Window
        Me._txt_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_17.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_17, CType(17, Short))
        Me._txt_17.Location = New System.Drawing.Point(192, 52)
        Me._txt_17.MaxLength = 0
        Me._txt_17.Name = "_txt_17"
        Me._txt_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_17.Size = New System.Drawing.Size(33, 23)
        Me._txt_17.TabIndex = 5
        '
        '_txt_18
        '
        Me._txt_18.AcceptsReturn = True
        Me._txt_18.BackColor = System.Drawing.SystemColors.Window
        Me._txt_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_18.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_18, CType(18, Short))
        Me._txt_18.Location = New System.Drawing.Point(256, 52)
        Me._txt_18.MaxLength = 0
        Me._txt_18.Name = "_txt_18"
        Me._txt_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_18.Size = New System.Drawing.Size(33, 23)
        Me._txt_18.TabIndex = 6
        '
        '_txt_19
        '
        Me._txt_19.AcceptsReturn = True
        Me._txt_19.BackColor = System.Drawing.SystemColors.Window
        Me._txt_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_19.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_19, CType(19, Short))
        Me._txt_19.Location = New System.Drawing.Point(320, 52)
        Me._txt_19.MaxLength = 0
        Me._txt_19.Name = "_txt_19"
        Me._txt_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_19.Size = New System.Drawing.Size(33, 23)
        Me._txt_19.TabIndex = 7
        '
        '_txt_16
        '
        Me._txt_16.AcceptsReturn = True
        Me._txt_16.BackColor = System.Drawing.SystemColors.Window
        Me._txt_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_16.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_16, CType(16, Short))
        Me._txt_16.Location = New System.Drawing.Point(88, 52)
        Me._txt_16.MaxLength = 0
        Me._txt_16.Name = "_txt_16"
        Me._txt_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_16.Size = New System.Drawing.Size(25, 23)
        Me._txt_16.TabIndex = 24
        Me._txt_16.TabStop = False
        Me._txt_16.Visible = False
        '
        '_txt_15
        '
        Me._txt_15.AcceptsReturn = True
        Me._txt_15.BackColor = System.Drawing.SystemColors.Window
        Me._txt_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_15.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_15, CType(15, Short))
        Me._txt_15.Location = New System.Drawing.Point(320, 20)
        Me._txt_15.MaxLength = 0
        Me._txt_15.Name = "_txt_15"
        Me._txt_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_15.Size = New System.Drawing.Size(33, 23)
        Me._txt_15.TabIndex = 3
        '
        '_txt_14
        '
        Me._txt_14.AcceptsReturn = True
        Me._txt_14.BackColor = System.Drawing.SystemColors.Window
        Me._txt_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_14.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_14, CType(14, Short))
        Me._txt_14.Location = New System.Drawing.Point(256, 20)
        Me._txt_14.MaxLength = 0
        Me._txt_14.Name = "_txt_14"
        Me._txt_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_14.Size = New System.Drawing.Size(33, 23)
        Me._txt_14.TabIndex = 2
        '
        '_txt_13
        '
        Me._txt_13.AcceptsReturn = True
        Me._txt_13.BackColor = System.Drawing.SystemColors.Window
        Me._txt_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_13.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_13, CType(13, Short))
        Me._txt_13.Location = New System.Drawing.Point(192, 20)
        Me._txt_13.MaxLength = 0
        Me._txt_13.Name = "_txt_13"
        Me._txt_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_13.Size = New System.Drawing.Size(33, 23)
        Me._txt_13.TabIndex = 1
        '
        '_txt_12
        '
        Me._txt_12.AcceptsReturn = True
        Me._txt_12.BackColor = System.Drawing.SystemColors.Window
        Me._txt_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_12.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_12, CType(12, Short))
        Me._txt_12.Location = New System.Drawing.Point(88, 20)
        Me._txt_12.MaxLength = 0
        Me._txt_12.Name = "_txt_12"
        Me._txt_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_12.Size = New System.Drawing.Size(25, 23)
        Me._txt_12.TabIndex = 19
        Me._txt_12.Visible = False
        '
        'lbl_zan
        '
        Me.lbl_zan.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_zan.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_zan.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_zan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_zan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_zan.Location = New System.Drawing.Point(120, 128)
        Me.lbl_zan.Name = "lbl_zan"
        Me.lbl_zan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zan.Size = New System.Drawing.Size(169, 17)
        Me.lbl_zan.TabIndex = 94
        Me.lbl_zan.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_21
        '
        Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_21, CType(21, Short))
        Me._lbl_21.Location = New System.Drawing.Point(16, 256)
        Me._lbl_21.Name = "_lbl_21"
        Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_21.Size = New System.Drawing.Size(97, 17)
        Me._lbl_21.TabIndex = 93
        Me._lbl_21.Text = "提供年月日："
        '
        '_lbl_23
        '
        Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_23, CType(23, Short))
        Me._lbl_23.Location = New System.Drawing.Point(296, 256)
        Me._lbl_23.Name = "_lbl_23"
        Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_23.Size = New System.Drawing.Size(20, 17)
        Me._lbl_23.TabIndex = 92
        Me._lbl_23.Text = "月"
        '
        '_lbl_24
        '
        Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_24, CType(24, Short))
        Me._lbl_24.Location = New System.Drawing.Point(360, 256)
        Me._lbl_24.Name = "_lbl_24"
        Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_24.Size = New System.Drawing.Size(20, 17)
        Me._lbl_24.TabIndex = 91
        Me._lbl_24.Text = "日"
        '
        '_lbl_22
        '
        Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_22, CType(22, Short))
        Me._lbl_22.Location = New System.Drawing.Point(232, 256)
        Me._lbl_22.Name = "_lbl_22"
        Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_22.Size = New System.Drawing.Size(20, 17)
        Me._lbl_22.TabIndex = 90
        Me._lbl_22.Text = "年"
        '
        '_lbl_18
        '
        Me._lbl_18.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_18, CType(18, Short))
        Me._lbl_18.Location = New System.Drawing.Point(232, 56)
        Me._lbl_18.Name = "_lbl_18"
        Me._lbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_18.Size = New System.Drawing.Size(20, 17)
        Me._lbl_18.TabIndex = 89
        Me._lbl_18.Text = "年"
        '
        '_lbl_26
        '
        Me._lbl_26.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_26, CType(26, Short))
        Me._lbl_26.Location = New System.Drawing.Point(16, 128)
        Me._lbl_26.Name = "_lbl_26"
        Me._lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_26.Size = New System.Drawing.Size(97, 17)
        Me._lbl_26.TabIndex = 88
        Me._lbl_26.Text = "残高："
        '
        '_lbl_25
        '
        Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_25, CType(25, Short))
        Me._lbl_25.Location = New System.Drawing.Point(16, 88)
        Me._lbl_25.Name = "_lbl_25"
        Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_25.Size = New System.Drawing.Size(97, 17)
        Me._lbl_25.TabIndex = 87
        Me._lbl_25.Text = "弁済額："
        '
        '_lbl_20
        '
        Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_20, CType(20, Short))
        Me._lbl_20.Location = New System.Drawing.Point(360, 56)
        Me._lbl_20.Name = "_lbl_20"
        Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_20.Size = New System.Drawing.Size(20, 17)
        Me._lbl_20.TabIndex = 86
        Me._lbl_20.Text = "日"
        '
        '_lbl_13
        '
        Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_13, CType(13, Short))
        Me._lbl_13.Location = New System.Drawing.Point(16, 24)
        Me._lbl_13.Name = "_lbl_13"
        Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_13.Size = New System.Drawing.Size(97, 17)
        Me._lbl_13.TabIndex = 85
        Me._lbl_13.Text = "期間開始："
        '
        '_lbl_16
        '
        Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_16, CType(16, Short))
        Me._lbl_16.Location = New System.Drawing.Point(360, 24)
        Me._lbl_16.Name = "_lbl_16"
        Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_16.Size = New System.Drawing.Size(20, 17)
        Me._lbl_16.TabIndex = 84
        Me._lbl_16.Text = "日"
        '
        '_lbl_19
        '
        Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_19, CType(19, Short))
        Me._lbl_19.Location = New System.Drawing.Point(296, 56)
        Me._lbl_19.Name = "_lbl_19"
        Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_19.Size = New System.Drawing.Size(20, 17)
        Me._lbl_19.TabIndex = 83
        Me._lbl_19.Text = "月"
        '
        '_lbl_15
        '
        Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_15, CType(15, Short))
        Me._lbl_15.Location = New System.Drawing.Point(296, 24)
        Me._lbl_15.Name = "_lbl_15"
        Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_15.Size = New System.Drawing.Size(20, 17)
        Me._lbl_15.TabIndex = 82
        Me._lbl_15.Text = "月"
        '
        '_lbl_14
        '
        Me._lbl_14.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_14, CType(14, Short))
        Me._lbl_14.Location = New System.Drawing.Point(232, 24)
        Me._lbl_14.Name = "_lbl_14"
        Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_14.Size = New System.Drawing.Size(20, 17)
        Me._lbl_14.TabIndex = 81
        Me._lbl_14.Text = "年"
        '
        '_lbl_17
        '
        Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl.SetIndex(Me._lbl_17, CType(17, Short))
        Me._lbl_17.Location = New System.Drawing.Point(16, 56)
        Me._lbl_17.Name = "_lbl_17"
        Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_17.Size = New System.Drawing.Size(97, 17)
        Me._lbl_17.TabIndex = 80
        Me._lbl_17.Text = "期間終了："
        '
        '_grd_1
        '
        Me._grd_1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me._grd_1.AllowEditing = False
        Me._grd_1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me._grd_1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me._grd_1.ColumnInfo = "10,0,0,0,0,80,Columns:"
        Me._grd_1.ColumnPickerInfo.SearchMode = C1.Win.C1FlexGrid.ColumnPickerSearchMode.StartWith
        Me._grd_1.ColumnPickerInfo.ShowColumnMenuItem = False
        Me._grd_1.ColumnPickerInfo.ShowToolButton = False
        Me._grd_1.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me._grd_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me._grd_1.Location = New System.Drawing.Point(0, 328)
        Me._grd_1.Name = "_grd_1"
        Me._grd_1.Rows.Count = 2
        Me._grd_1.Rows.DefaultSize = 18
        Me._grd_1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me._grd_1.Size = New System.Drawing.Size(985, 161)
        Me._grd_1.StyleInfo = resources.GetString("_grd_1.StyleInfo")
        Me._grd_1.TabIndex = 46
        Me._grd_1.TabStop = False
        Me._grd_1.UseCompatibleTextRendering = False
        '
        '_fra_2
        '
        Me._fra_2.BackColor = System.Drawing.SystemColors.Control
        Me._fra_2.Controls.Add(Me._fra_4)
        Me._fra_2.Controls.Add(Me._fra_3)
        Me._fra_2.Controls.Add(Me._txt_25)
        Me._fra_2.Controls.Add(Me._txt_26)
        Me._fra_2.Controls.Add(Me._lbl_27)
        Me._fra_2.Controls.Add(Me._lbl_28)
        Me._fra_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._fra_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra.SetIndex(Me._fra_2, CType(2, Short))
        Me._fra_2.Location = New System.Drawing.Point(608, 16)
        Me._fra_2.Name = "_fra_2"
        Me._fra_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fra_2.Size = New System.Drawing.Size(377, 297)
        Me._fra_2.TabIndex = 70
        Me._fra_2.TabStop = False
        '
        '_fra_4
        '
        Me._fra_4.BackColor = System.Drawing.SystemColors.Control
        Me._fra_4.Controls.Add(Me._opnBtn1_5)
        Me._fra_4.Controls.Add(Me._opnBtn1_4)
        Me._fra_4.Controls.Add(Me._opnBtn1_3)
        Me._fra_4.Controls.Add(Me._txt_28)
        Me._fra_4.Controls.Add(Me._lbl_32)
        Me._fra_4.Controls.Add(Me._lbl_31)
        Me._fra_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fra_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra.SetIndex(Me._fra_4, CType(4, Short))
        Me._fra_4.Location = New System.Drawing.Point(32, 184)
        Me._fra_4.Name = "_fra_4"
        Me._fra_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fra_4.Size = New System.Drawing.Size(321, 97)
        Me._fra_4.TabIndex = 46
        Me._fra_4.TabStop = False
        '
        '_opnBtn1_5
        '
        Me._opnBtn1_5.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_5, CType(5, Short))
        Me._opnBtn1_5.Location = New System.Drawing.Point(152, 66)
        Me._opnBtn1_5.Name = "_opnBtn1_5"
        Me._opnBtn1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_5.Size = New System.Drawing.Size(165, 22)
        Me._opnBtn1_5.TabIndex = 2
        Me._opnBtn1_5.TabStop = True
        Me._opnBtn1_5.Text = "日歩(100円あたり)"
        Me._opnBtn1_5.UseVisualStyleBackColor = False
        '
        '_opnBtn1_4
        '
        Me._opnBtn1_4.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_4, CType(4, Short))
        Me._opnBtn1_4.Location = New System.Drawing.Point(152, 41)
        Me._opnBtn1_4.Name = "_opnBtn1_4"
        Me._opnBtn1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_4.Size = New System.Drawing.Size(60, 22)
        Me._opnBtn1_4.TabIndex = 1
        Me._opnBtn1_4.TabStop = True
        Me._opnBtn1_4.Text = "月利"
        Me._opnBtn1_4.UseVisualStyleBackColor = False
        '
        '_opnBtn1_3
        '
        Me._opnBtn1_3.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_3.Checked = True
        Me._opnBtn1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_3, CType(3, Short))
        Me._opnBtn1_3.Location = New System.Drawing.Point(152, 16)
        Me._opnBtn1_3.Name = "_opnBtn1_3"
        Me._opnBtn1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_3.Size = New System.Drawing.Size(60, 22)
        Me._opnBtn1_3.TabIndex = 0
        Me._opnBtn1_3.TabStop = True
        Me._opnBtn1_3.Text = "年利"
        Me._opnBtn1_3.UseVisualStyleBackColor = False
        '
        '_txt_28
        '
        Me._txt_28.AcceptsReturn = True
        Me._txt_28.BackColor = System.Drawing.SystemColors.Window
        Me._txt_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_28.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_28.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_28, CType(28, Short))
        Me._txt_28.Location = New System.Drawing.Point(216, 12)
        Me._txt_28.MaxLength = 0
        Me._txt_28.Name = "_txt_28"
        Me._txt_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_28.Size = New System.Drawing.Size(73, 23)
        Me._txt_28.TabIndex = 3
        '
        '_lbl_32
        '
        Me._lbl_32.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_32.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_32, CType(32, Short))
        Me._lbl_32.Location = New System.Drawing.Point(296, 16)
        Me._lbl_32.Name = "_lbl_32"
        Me._lbl_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_32.Size = New System.Drawing.Size(20, 17)
        Me._lbl_32.TabIndex = 76
        Me._lbl_32.Text = "％"
        '
        '_lbl_31
        '
        Me._lbl_31.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_31.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_31, CType(31, Short))
        Me._lbl_31.Location = New System.Drawing.Point(40, 16)
        Me._lbl_31.Name = "_lbl_31"
        Me._lbl_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_31.Size = New System.Drawing.Size(97, 17)
        Me._lbl_31.TabIndex = 75
        Me._lbl_31.Text = "損害金利率："
        '
        '_fra_3
        '
        Me._fra_3.BackColor = System.Drawing.SystemColors.Control
        Me._fra_3.Controls.Add(Me._opnBtn1_2)
        Me._fra_3.Controls.Add(Me._opnBtn1_1)
        Me._fra_3.Controls.Add(Me._opnBtn1_0)
        Me._fra_3.Controls.Add(Me._txt_27)
        Me._fra_3.Controls.Add(Me._lbl_29)
        Me._fra_3.Controls.Add(Me._lbl_30)
        Me._fra_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fra_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra.SetIndex(Me._fra_3, CType(3, Short))
        Me._fra_3.Location = New System.Drawing.Point(32, 80)
        Me._fra_3.Name = "_fra_3"
        Me._fra_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fra_3.Size = New System.Drawing.Size(321, 105)
        Me._fra_3.TabIndex = 45
        Me._fra_3.TabStop = False
        '
        '_opnBtn1_2
        '
        Me._opnBtn1_2.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_2, CType(2, Short))
        Me._opnBtn1_2.Location = New System.Drawing.Point(152, 66)
        Me._opnBtn1_2.Name = "_opnBtn1_2"
        Me._opnBtn1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_2.Size = New System.Drawing.Size(165, 22)
        Me._opnBtn1_2.TabIndex = 2
        Me._opnBtn1_2.TabStop = True
        Me._opnBtn1_2.Text = "日歩(100円あたり)"
        Me._opnBtn1_2.UseVisualStyleBackColor = False
        '
        '_opnBtn1_1
        '
        Me._opnBtn1_1.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_1, CType(1, Short))
        Me._opnBtn1_1.Location = New System.Drawing.Point(152, 41)
        Me._opnBtn1_1.Name = "_opnBtn1_1"
        Me._opnBtn1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_1.Size = New System.Drawing.Size(60, 22)
        Me._opnBtn1_1.TabIndex = 1
        Me._opnBtn1_1.TabStop = True
        Me._opnBtn1_1.Text = "月利"
        Me._opnBtn1_1.UseVisualStyleBackColor = False
        '
        '_opnBtn1_0
        '
        Me._opnBtn1_0.BackColor = System.Drawing.SystemColors.Control
        Me._opnBtn1_0.Checked = True
        Me._opnBtn1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnBtn1_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._opnBtn1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._opnBtn1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnBtn1.SetIndex(Me._opnBtn1_0, CType(0, Short))
        Me._opnBtn1_0.Location = New System.Drawing.Point(152, 16)
        Me._opnBtn1_0.Name = "_opnBtn1_0"
        Me._opnBtn1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opnBtn1_0.Size = New System.Drawing.Size(60, 22)
        Me._opnBtn1_0.TabIndex = 0
        Me._opnBtn1_0.TabStop = True
        Me._opnBtn1_0.Text = "年利"
        Me._opnBtn1_0.UseVisualStyleBackColor = False
        '
        '_txt_27
        '
        Me._txt_27.AcceptsReturn = True
        Me._txt_27.BackColor = System.Drawing.SystemColors.Window
        Me._txt_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_27.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_27, CType(27, Short))
        Me._txt_27.Location = New System.Drawing.Point(216, 12)
        Me._txt_27.MaxLength = 0
        Me._txt_27.Name = "_txt_27"
        Me._txt_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_27.Size = New System.Drawing.Size(73, 23)
        Me._txt_27.TabIndex = 3
        '
        '_lbl_29
        '
        Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_29.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_29, CType(29, Short))
        Me._lbl_29.Location = New System.Drawing.Point(88, 16)
        Me._lbl_29.Name = "_lbl_29"
        Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_29.Size = New System.Drawing.Size(49, 17)
        Me._lbl_29.TabIndex = 73
        Me._lbl_29.Text = "利率："
        '
        '_lbl_30
        '
        Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_30.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_30, CType(30, Short))
        Me._lbl_30.Location = New System.Drawing.Point(296, 16)
        Me._lbl_30.Name = "_lbl_30"
        Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_30.Size = New System.Drawing.Size(20, 17)
        Me._lbl_30.TabIndex = 72
        Me._lbl_30.Text = "％"
        '
        '_txt_25
        '
        Me._txt_25.AcceptsReturn = True
        Me._txt_25.BackColor = System.Drawing.SystemColors.Window
        Me._txt_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_25.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_25, CType(25, Short))
        Me._txt_25.Location = New System.Drawing.Point(184, 20)
        Me._txt_25.MaxLength = 0
        Me._txt_25.Name = "_txt_25"
        Me._txt_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_25.Size = New System.Drawing.Size(169, 23)
        Me._txt_25.TabIndex = 0
        '
        '_txt_26
        '
        Me._txt_26.AcceptsReturn = True
        Me._txt_26.BackColor = System.Drawing.SystemColors.Window
        Me._txt_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txt_26.ContextMenuStrip = Me.ContextMenuStrip1
        Me._txt_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt.SetIndex(Me._txt_26, CType(26, Short))
        Me._txt_26.Location = New System.Drawing.Point(184, 56)
        Me._txt_26.MaxLength = 0
        Me._txt_26.Name = "_txt_26"
        Me._txt_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_26.Size = New System.Drawing.Size(169, 23)
        Me._txt_26.TabIndex = 1
        '
        '_lbl_27
        '
        Me._lbl_27.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_27, CType(27, Short))
        Me._lbl_27.Location = New System.Drawing.Point(24, 24)
        Me._lbl_27.Name = "_lbl_27"
        Me._lbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_27.Size = New System.Drawing.Size(145, 17)
        Me._lbl_27.TabIndex = 78
        Me._lbl_27.Text = "債券額："
        '
        '_lbl_28
        '
        Me._lbl_28.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_28.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_28, CType(28, Short))
        Me._lbl_28.Location = New System.Drawing.Point(24, 64)
        Me._lbl_28.Name = "_lbl_28"
        Me._lbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_28.Size = New System.Drawing.Size(145, 17)
        Me._lbl_28.TabIndex = 77
        Me._lbl_28.Text = "一回あたり弁済額："
        '
        '_cmdLineBtn_3
        '
        Me._cmdLineBtn_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdLineBtn_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdLineBtn_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me._cmdLineBtn_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLineBtn.SetIndex(Me._cmdLineBtn_3, CType(3, Short))
        Me._cmdLineBtn_3.Location = New System.Drawing.Point(896, 496)
        Me._cmdLineBtn_3.Name = "_cmdLineBtn_3"
        Me._cmdLineBtn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdLineBtn_3.Size = New System.Drawing.Size(75, 29)
        Me._cmdLineBtn_3.TabIndex = 0
        Me._cmdLineBtn_3.Text = "行削除"
        Me._cmdLineBtn_3.UseVisualStyleBackColor = True
        '
        '_lbl_34
        '
        Me._lbl_34.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_34.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_34, CType(34, Short))
        Me._lbl_34.Location = New System.Drawing.Point(168, 504)
        Me._lbl_34.Name = "_lbl_34"
        Me._lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_34.Size = New System.Drawing.Size(20, 17)
        Me._lbl_34.TabIndex = 127
        Me._lbl_34.Text = "年"
        '
        '_lbl_37
        '
        Me._lbl_37.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_37.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_37, CType(37, Short))
        Me._lbl_37.Location = New System.Drawing.Point(168, 536)
        Me._lbl_37.Name = "_lbl_37"
        Me._lbl_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_37.Size = New System.Drawing.Size(20, 17)
        Me._lbl_37.TabIndex = 126
        Me._lbl_37.Text = "年"
        '
        '_lbl_35
        '
        Me._lbl_35.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_35.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_35, CType(35, Short))
        Me._lbl_35.Location = New System.Drawing.Point(248, 504)
        Me._lbl_35.Name = "_lbl_35"
        Me._lbl_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_35.Size = New System.Drawing.Size(20, 17)
        Me._lbl_35.TabIndex = 125
        Me._lbl_35.Text = "日"
        '
        '_lbl_38
        '
        Me._lbl_38.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_38.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_38, CType(38, Short))
        Me._lbl_38.Location = New System.Drawing.Point(248, 536)
        Me._lbl_38.Name = "_lbl_38"
        Me._lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_38.Size = New System.Drawing.Size(20, 17)
        Me._lbl_38.TabIndex = 124
        Me._lbl_38.Text = "日"
        '
        '_lbl_36
        '
        Me._lbl_36.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_36.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_36, CType(36, Short))
        Me._lbl_36.Location = New System.Drawing.Point(0, 536)
        Me._lbl_36.Name = "_lbl_36"
        Me._lbl_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_36.Size = New System.Drawing.Size(110, 17)
        Me._lbl_36.TabIndex = 123
        Me._lbl_36.Text = "損害金期間："
        '
        '_lbl_33
        '
        Me._lbl_33.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_33.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_33, CType(33, Short))
        Me._lbl_33.Location = New System.Drawing.Point(16, 504)
        Me._lbl_33.Name = "_lbl_33"
        Me._lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_33.Size = New System.Drawing.Size(94, 17)
        Me._lbl_33.TabIndex = 122
        Me._lbl_33.Text = "利息期間："
        '
        '_lbl_41
        '
        Me._lbl_41.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_41.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_41, CType(41, Short))
        Me._lbl_41.Location = New System.Drawing.Point(288, 568)
        Me._lbl_41.Name = "_lbl_41"
        Me._lbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_41.Size = New System.Drawing.Size(73, 17)
        Me._lbl_41.TabIndex = 121
        Me._lbl_41.Text = "損害金："
        '
        '_lbl_39
        '
        Me._lbl_39.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_39.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_39, CType(39, Short))
        Me._lbl_39.Location = New System.Drawing.Point(288, 504)
        Me._lbl_39.Name = "_lbl_39"
        Me._lbl_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_39.Size = New System.Drawing.Size(73, 17)
        Me._lbl_39.TabIndex = 120
        Me._lbl_39.Text = "債券額："
        '
        '_lbl_40
        '
        Me._lbl_40.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_40.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_40, CType(40, Short))
        Me._lbl_40.Location = New System.Drawing.Point(304, 536)
        Me._lbl_40.Name = "_lbl_40"
        Me._lbl_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_40.Size = New System.Drawing.Size(57, 17)
        Me._lbl_40.TabIndex = 119
        Me._lbl_40.Text = "利息："
        '
        '_lbl_42
        '
        Me._lbl_42.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_42.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_42, CType(42, Short))
        Me._lbl_42.Location = New System.Drawing.Point(624, 568)
        Me._lbl_42.Name = "_lbl_42"
        Me._lbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_42.Size = New System.Drawing.Size(89, 17)
        Me._lbl_42.TabIndex = 118
        Me._lbl_42.Text = "供託金額："
        '
        '_Lin_0
        '
        Me._Lin_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.Lin.SetIndex(Me._Lin_0, CType(0, Short))
        Me._Lin_0.Location = New System.Drawing.Point(592, 504)
        Me._Lin_0.Name = "_Lin_0"
        Me._Lin_0.Size = New System.Drawing.Size(16, 1)
        Me._Lin_0.TabIndex = 128
        '
        '_Lin_1
        '
        Me._Lin_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Lin.SetIndex(Me._Lin_1, CType(1, Short))
        Me._Lin_1.Location = New System.Drawing.Point(592, 584)
        Me._Lin_1.Name = "_Lin_1"
        Me._Lin_1.Size = New System.Drawing.Size(16, 1)
        Me._Lin_1.TabIndex = 129
        '
        '_Lin_2
        '
        Me._Lin_2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Lin.SetIndex(Me._Lin_2, CType(2, Short))
        Me._Lin_2.Location = New System.Drawing.Point(608, 504)
        Me._Lin_2.Name = "_Lin_2"
        Me._Lin_2.Size = New System.Drawing.Size(1, 80)
        Me._Lin_2.TabIndex = 130
        '
        '_lbl_out_0
        '
        Me._lbl_out_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_0, CType(0, Short))
        Me._lbl_out_0.Location = New System.Drawing.Point(112, 504)
        Me._lbl_out_0.Name = "_lbl_out_0"
        Me._lbl_out_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_0.Size = New System.Drawing.Size(49, 17)
        Me._lbl_out_0.TabIndex = 117
        Me._lbl_out_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_1
        '
        Me._lbl_out_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_1, CType(1, Short))
        Me._lbl_out_1.Location = New System.Drawing.Point(192, 504)
        Me._lbl_out_1.Name = "_lbl_out_1"
        Me._lbl_out_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_1.Size = New System.Drawing.Size(49, 17)
        Me._lbl_out_1.TabIndex = 116
        Me._lbl_out_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_2
        '
        Me._lbl_out_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_2, CType(2, Short))
        Me._lbl_out_2.Location = New System.Drawing.Point(112, 536)
        Me._lbl_out_2.Name = "_lbl_out_2"
        Me._lbl_out_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_2.Size = New System.Drawing.Size(49, 17)
        Me._lbl_out_2.TabIndex = 115
        Me._lbl_out_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_3
        '
        Me._lbl_out_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_3, CType(3, Short))
        Me._lbl_out_3.Location = New System.Drawing.Point(192, 536)
        Me._lbl_out_3.Name = "_lbl_out_3"
        Me._lbl_out_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_3.Size = New System.Drawing.Size(49, 17)
        Me._lbl_out_3.TabIndex = 114
        Me._lbl_out_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_4
        '
        Me._lbl_out_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_4, CType(4, Short))
        Me._lbl_out_4.Location = New System.Drawing.Point(376, 504)
        Me._lbl_out_4.Name = "_lbl_out_4"
        Me._lbl_out_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_4.Size = New System.Drawing.Size(209, 17)
        Me._lbl_out_4.TabIndex = 113
        Me._lbl_out_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_5
        '
        Me._lbl_out_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_5, CType(5, Short))
        Me._lbl_out_5.Location = New System.Drawing.Point(376, 536)
        Me._lbl_out_5.Name = "_lbl_out_5"
        Me._lbl_out_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_5.Size = New System.Drawing.Size(209, 17)
        Me._lbl_out_5.TabIndex = 112
        Me._lbl_out_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_6
        '
        Me._lbl_out_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_6, CType(6, Short))
        Me._lbl_out_6.Location = New System.Drawing.Point(376, 568)
        Me._lbl_out_6.Name = "_lbl_out_6"
        Me._lbl_out_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_6.Size = New System.Drawing.Size(209, 17)
        Me._lbl_out_6.TabIndex = 111
        Me._lbl_out_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_7
        '
        Me._lbl_out_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lbl_out_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_out.SetIndex(Me._lbl_out_7, CType(7, Short))
        Me._lbl_out_7.Location = New System.Drawing.Point(720, 568)
        Me._lbl_out_7.Name = "_lbl_out_7"
        Me._lbl_out_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_7.Size = New System.Drawing.Size(209, 17)
        Me._lbl_out_7.TabIndex = 110
        Me._lbl_out_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_Fra
        '
        Me.lbl_Fra.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fra.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Fra.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Fra.Name = "lbl_Fra"
        Me.lbl_Fra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fra.Size = New System.Drawing.Size(1015, 663)
        Me.lbl_Fra.TabIndex = 128
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1015, 25)
        Me.ToolStrip1.TabIndex = 130
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripButton1.Text = "HTML出力"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButton2.Text = "計算"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripButton3.Text = "入力取消"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripButton4.Text = "閉じる"
        '
        'DelayedDamagesCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1015, 662)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.fra_Main)
        Me.Controls.Add(Me.lbl_Fra)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-245, 58)
        Me.MaximizeBox = False
        Me.Name = "DelayedDamagesCalc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "損害金等計算"
        Me.fra_Main.ResumeLayout(False)
        Me.stb.ResumeLayout(False)
        Me._stb_TabPage0.ResumeLayout(False)
        Me._fra_0.ResumeLayout(False)
        Me._fra_0.PerformLayout()
        CType(Me._grd_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me._stb_TabPage1.ResumeLayout(False)
        Me._fra_1.ResumeLayout(False)
        Me._fra_1.PerformLayout()
        CType(Me._grd_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._fra_2.ResumeLayout(False)
        Me._fra_2.PerformLayout()
        Me._fra_4.ResumeLayout(False)
        Me._fra_4.PerformLayout()
        Me._fra_3.ResumeLayout(False)
        Me._fra_3.PerformLayout()
        CType(Me.Lin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLineBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_Tanto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_cnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnBtn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.subMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Tanto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
