<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Mgr
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitMainArea = New System.Windows.Forms.SplitContainer()
        Me.SplitTitle = New System.Windows.Forms.SplitContainer()
        Me.DataTool = New System.Windows.Forms.ToolStrip()
        Me.DataToolAdd_Add = New System.Windows.Forms.ToolStripButton()
        Me.DataToolMidify = New System.Windows.Forms.ToolStripButton()
        Me.DataToolDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.DataToolViewWay = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DataToolViewWay_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolViewWay_Text = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolFirst = New System.Windows.Forms.ToolStripButton()
        Me.DataToolPreview = New System.Windows.Forms.ToolStripButton()
        Me.DataToolNext = New System.Windows.Forms.ToolStripButton()
        Me.DataToolLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolMagnify = New System.Windows.Forms.ToolStripButton()
        Me.DataToolShrink = New System.Windows.Forms.ToolStripButton()
        Me.DataToolRecover = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolOutData = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataToolCloseForm = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFamilyName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRelation = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGender = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUserGroup = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIsEnabled = New System.Windows.Forms.ComboBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.BtnUserCardEdit = New System.Windows.Forms.Button()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplitMainArea.Panel1.SuspendLayout()
        Me.SplitMainArea.Panel2.SuspendLayout()
        Me.SplitMainArea.SuspendLayout()
        Me.SplitTitle.Panel1.SuspendLayout()
        Me.SplitTitle.Panel2.SuspendLayout()
        Me.SplitTitle.SuspendLayout()
        Me.DataTool.SuspendLayout()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMainArea
        '
        Me.SplitMainArea.Panel1.Controls.Add(Me.SplitTitle)
        Me.SplitMainArea.Panel2.Controls.Add(Me.DataView)
        Me.SplitMainArea.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitMainArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainArea.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitMainArea.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMainArea.Size = New System.Drawing.Size(900, 560)
        Me.SplitMainArea.SplitterDistance = 120
        Me.SplitMainArea.TabIndex = 0
        Me.SplitMainArea.Name = "SplitMainArea"
        '
        'SplitTitle
        '
        Me.SplitTitle.Panel1.Controls.Add(Me.DataTool)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label1)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtUserName)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label2)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtFamilyName)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label5)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRelation)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label6)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtGender)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label3)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtUserGroup)
        Me.SplitTitle.Panel2.Controls.Add(Me.Label8)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtIsEnabled)
        Me.SplitTitle.Panel2.Controls.Add(Me.LabelRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.txtRemark)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdQuery)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdReset)
        Me.SplitTitle.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitTitle.Panel2.Controls.Add(Me.BtnUserCardEdit)
        Me.SplitTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitTitle.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitTitle.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitTitle.IsSplitterFixed = True
        Me.SplitTitle.Size = New System.Drawing.Size(900, 120)
        Me.SplitTitle.SplitterDistance = 25
        Me.SplitTitle.TabIndex = 0
        Me.SplitTitle.Name = "SplitTitle"
        '
        'DataTool
        '
        Me.DataTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolAdd_Add, Me.DataToolMidify, Me.DataToolDelete, Me.ToolStripSeparator1, Me.DataToolRefresh, Me.DataToolViewWay, Me.ToolStripSeparator2, Me.DataToolFirst, Me.DataToolPreview, Me.DataToolNext, Me.DataToolLast, Me.ToolStripSeparator3, Me.DataToolMagnify, Me.DataToolShrink, Me.DataToolRecover, Me.ToolStripSeparator4, Me.DataToolOutData, Me.ToolSep5, Me.DataToolCloseForm})
        Me.DataTool.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTool.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.DataTool.TabIndex = 0
        Me.DataTool.Name = "DataTool"
        '
        'DataToolAdd_Add
        '
        Me.DataToolAdd_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolAdd_Add.Name = "DataToolAdd_Add"
        Me.DataToolAdd_Add.Text = "增加"
        '
        'DataToolMidify
        '
        Me.DataToolMidify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolMidify.Name = "DataToolMidify"
        Me.DataToolMidify.Text = "修改"
        '
        'DataToolDelete
        '
        Me.DataToolDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolDelete.Name = "DataToolDelete"
        Me.DataToolDelete.Text = "删除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'DataToolRefresh
        '
        Me.DataToolRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolRefresh.Name = "DataToolRefresh"
        Me.DataToolRefresh.Text = "刷新"
        '
        'DataToolViewWay
        '
        Me.DataToolViewWay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataToolViewWay_Table, Me.DataToolViewWay_Text})
        Me.DataToolViewWay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolViewWay.Name = "DataToolViewWay"
        Me.DataToolViewWay.Text = "显示方式"
        '
        'DataToolViewWay_Table
        '
        Me.DataToolViewWay_Table.Name = "DataToolViewWay_Table"
        Me.DataToolViewWay_Table.Text = "表格"
        '
        'DataToolViewWay_Text
        '
        Me.DataToolViewWay_Text.Name = "DataToolViewWay_Text"
        Me.DataToolViewWay_Text.Text = "文本"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'DataToolFirst
        '
        Me.DataToolFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolFirst.Name = "DataToolFirst"
        Me.DataToolFirst.Text = "首条"
        '
        'DataToolPreview
        '
        Me.DataToolPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolPreview.Name = "DataToolPreview"
        Me.DataToolPreview.Text = "上一条"
        '
        'DataToolNext
        '
        Me.DataToolNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolNext.Name = "DataToolNext"
        Me.DataToolNext.Text = "下一条"
        '
        'DataToolLast
        '
        Me.DataToolLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolLast.Name = "DataToolLast"
        Me.DataToolLast.Text = "末条"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'DataToolMagnify
        '
        Me.DataToolMagnify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolMagnify.Name = "DataToolMagnify"
        Me.DataToolMagnify.Text = "放大"
        '
        'DataToolShrink
        '
        Me.DataToolShrink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolShrink.Name = "DataToolShrink"
        Me.DataToolShrink.Text = "缩小"
        '
        'DataToolRecover
        '
        Me.DataToolRecover.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolRecover.Name = "DataToolRecover"
        Me.DataToolRecover.Text = "恢复"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'DataToolOutData
        '
        Me.DataToolOutData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolOutData.Name = "DataToolOutData"
        Me.DataToolOutData.Text = "导出"
        '
        'ToolSep5
        '
        Me.ToolSep5.Name = "ToolSep5"
        '
        'DataToolCloseForm
        '
        Me.DataToolCloseForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DataToolCloseForm.Name = "DataToolCloseForm"
        Me.DataToolCloseForm.Text = "关闭"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "账号："
        '
        'txtUserName
        '
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.Location = New System.Drawing.Point(76, 10)
        Me.txtUserName.Size = New System.Drawing.Size(120, 21)
        Me.txtUserName.Name = "txtUserName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 14)
        Me.Label2.Size = New System.Drawing.Size(60, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "家庭成员："
        '
        'txtFamilyName
        '
        Me.txtFamilyName.TabIndex = 1
        Me.txtFamilyName.Location = New System.Drawing.Point(274, 10)
        Me.txtFamilyName.Size = New System.Drawing.Size(120, 21)
        Me.txtFamilyName.Name = "txtFamilyName"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(408, 14)
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "成员编号："
        '
        'txtRelation
        '
        Me.txtRelation.TabIndex = 2
        Me.txtRelation.Location = New System.Drawing.Point(472, 10)
        Me.txtRelation.Size = New System.Drawing.Size(120, 21)
        Me.txtRelation.Name = "txtRelation"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 44)
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "用户类型："
        '
        'txtGender
        '
        Me.txtGender.FormattingEnabled = True
        Me.txtGender.TabIndex = 3
        Me.txtGender.Location = New System.Drawing.Point(76, 40)
        Me.txtGender.Size = New System.Drawing.Size(120, 20)
        Me.txtGender.Name = "txtGender"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(210, 44)
        Me.Label3.Size = New System.Drawing.Size(60, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "用户组："
        '
        'txtUserGroup
        '
        Me.txtUserGroup.FormattingEnabled = True
        Me.txtUserGroup.TabIndex = 4
        Me.txtUserGroup.Location = New System.Drawing.Point(274, 40)
        Me.txtUserGroup.Size = New System.Drawing.Size(120, 20)
        Me.txtUserGroup.Name = "txtUserGroup"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(408, 44)
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "是否可用："
        '
        'txtIsEnabled
        '
        Me.txtIsEnabled.FormattingEnabled = True
        Me.txtIsEnabled.TabIndex = 5
        Me.txtIsEnabled.Location = New System.Drawing.Point(472, 40)
        Me.txtIsEnabled.Size = New System.Drawing.Size(120, 20)
        Me.txtIsEnabled.Name = "txtIsEnabled"
        '
        'LabelRemark
        '
        Me.LabelRemark.AutoSize = True
        Me.LabelRemark.Location = New System.Drawing.Point(12, 74)
        Me.LabelRemark.Size = New System.Drawing.Size(60, 12)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Text = "备注："
        '
        'txtRemark
        '
        Me.txtRemark.TabIndex = 6
        Me.txtRemark.Location = New System.Drawing.Point(76, 70)
        Me.txtRemark.Size = New System.Drawing.Size(318, 21)
        Me.txtRemark.Name = "txtRemark"
        '
        'CmdQuery
        '
        Me.CmdQuery.TabIndex = 7
        Me.CmdQuery.UseVisualStyleBackColor = True
        Me.CmdQuery.Location = New System.Drawing.Point(616, 9)
        Me.CmdQuery.Size = New System.Drawing.Size(75, 23)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Text = "查询(&Q)"
        '
        'CmdReset
        '
        Me.CmdReset.TabIndex = 8
        Me.CmdReset.UseVisualStyleBackColor = True
        Me.CmdReset.Location = New System.Drawing.Point(616, 39)
        Me.CmdReset.Size = New System.Drawing.Size(75, 23)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Text = "重置(&R)"
        '
        'CmdClear
        '
        Me.CmdClear.TabIndex = 9
        Me.CmdClear.UseVisualStyleBackColor = True
        Me.CmdClear.Location = New System.Drawing.Point(616, 69)
        Me.CmdClear.Size = New System.Drawing.Size(75, 23)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Text = "清空(&C)"
        '
        'BtnUserCardEdit
        '
        Me.BtnUserCardEdit.TabIndex = 10
        Me.BtnUserCardEdit.UseVisualStyleBackColor = True
        Me.BtnUserCardEdit.Visible = False
        Me.BtnUserCardEdit.Location = New System.Drawing.Point(700, 69)
        Me.BtnUserCardEdit.Size = New System.Drawing.Size(75, 23)
        Me.BtnUserCardEdit.Name = "BtnUserCardEdit"
        Me.BtnUserCardEdit.Text = "用户卡"
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.MultiSelect = False
        Me.DataView.ReadOnly = True
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.TabIndex = 0
        Me.DataView.Name = "DataView"
        '
        'rtbDataView
        '
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.TabIndex = 1
        Me.rtbDataView.Visible = False
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.Text = ""
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Text = "表格方式显示"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Text = "文本方式显示"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Text = "放大字体"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Text = "缩小字体"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Text = "恢复缺省"
        '
        'Out_Dg
        '
        '
        'Frm_User_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Text = "用户管理"
        Me.Controls.Add(Me.SplitMainArea)
        Me.Name = "Frm_User_Mgr"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.DataContextMenu.ResumeLayout(False)
        Me.DataTool.ResumeLayout(False)
        Me.DataTool.PerformLayout()
        Me.SplitTitle.Panel1.ResumeLayout(False)
        Me.SplitTitle.Panel2.ResumeLayout(False)
        Me.SplitTitle.ResumeLayout(False)
        Me.SplitMainArea.Panel1.ResumeLayout(False)
        Me.SplitMainArea.Panel2.ResumeLayout(False)
        Me.SplitMainArea.ResumeLayout(False)
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemRemarkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortHeightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarnedFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnableFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitTitle As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRelation As System.Windows.Forms.TextBox
    Friend WithEvents txtGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUserGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataTool As System.Windows.Forms.ToolStrip
    Friend WithEvents DataToolMidify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolViewWay As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DataToolViewWay_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolViewWay_Text As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolMagnify As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolRecover As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolOutData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolCloseForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnUserCardEdit As System.Windows.Forms.Button
End Class
