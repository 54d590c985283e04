<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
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
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtFamilyName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRelation = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCertificateId = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGender = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIsEnabled = New System.Windows.Forms.ComboBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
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
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.DataTool.SuspendLayout()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMainArea
        '
        Me.SplitMainArea.Panel1.Controls.Add(Me.SplitContainer1)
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
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataTool)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(900, 120)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.Name = "SplitContainer1"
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
        'LabelSubject
        '
        Me.LabelSubject.AutoSize = True
        Me.LabelSubject.Location = New System.Drawing.Point(12, 14)
        Me.LabelSubject.Size = New System.Drawing.Size(60, 12)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Text = "姓名："
        '
        'txtFamilyName
        '
        Me.txtFamilyName.TabIndex = 0
        Me.txtFamilyName.Location = New System.Drawing.Point(76, 10)
        Me.txtFamilyName.Size = New System.Drawing.Size(120, 21)
        Me.txtFamilyName.Name = "txtFamilyName"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(210, 14)
        Me.Label3.Size = New System.Drawing.Size(60, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "关系："
        '
        'txtRelation
        '
        Me.txtRelation.TabIndex = 1
        Me.txtRelation.Location = New System.Drawing.Point(274, 10)
        Me.txtRelation.Size = New System.Drawing.Size(120, 21)
        Me.txtRelation.Name = "txtRelation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(408, 14)
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "身份证号："
        '
        'txtCertificateId
        '
        Me.txtCertificateId.TabIndex = 2
        Me.txtCertificateId.Location = New System.Drawing.Point(472, 10)
        Me.txtCertificateId.Size = New System.Drawing.Size(140, 21)
        Me.txtCertificateId.Name = "txtCertificateId"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 44)
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "性别："
        '
        'txtGender
        '
        Me.txtGender.FormattingEnabled = True
        Me.txtGender.TabIndex = 3
        Me.txtGender.Location = New System.Drawing.Point(76, 40)
        Me.txtGender.Size = New System.Drawing.Size(120, 20)
        Me.txtGender.Name = "txtGender"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(210, 44)
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "是否可用："
        '
        'txtIsEnabled
        '
        Me.txtIsEnabled.FormattingEnabled = True
        Me.txtIsEnabled.TabIndex = 4
        Me.txtIsEnabled.Location = New System.Drawing.Point(274, 40)
        Me.txtIsEnabled.Size = New System.Drawing.Size(120, 20)
        Me.txtIsEnabled.Name = "txtIsEnabled"
        '
        'LabelRemark
        '
        Me.LabelRemark.AutoSize = True
        Me.LabelRemark.Location = New System.Drawing.Point(408, 44)
        Me.LabelRemark.Size = New System.Drawing.Size(60, 12)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Text = "备注："
        '
        'txtRemark
        '
        Me.txtRemark.TabIndex = 5
        Me.txtRemark.Location = New System.Drawing.Point(472, 40)
        Me.txtRemark.Size = New System.Drawing.Size(140, 21)
        Me.txtRemark.Name = "txtRemark"
        '
        'cbDateInclude
        '
        Me.cbDateInclude.AutoSize = True
        Me.cbDateInclude.TabIndex = 6
        Me.cbDateInclude.UseVisualStyleBackColor = True
        Me.cbDateInclude.Location = New System.Drawing.Point(12, 72)
        Me.cbDateInclude.Size = New System.Drawing.Size(84, 16)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Text = "出生日期从"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.TabIndex = 7
        Me.dtpStartDate.Location = New System.Drawing.Point(100, 68)
        Me.dtpStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(226, 72)
        Me.Label1.Size = New System.Drawing.Size(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "至"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.TabIndex = 8
        Me.dtpEndDate.Location = New System.Drawing.Point(250, 68)
        Me.dtpEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'CmdQuery
        '
        Me.CmdQuery.TabIndex = 9
        Me.CmdQuery.UseVisualStyleBackColor = True
        Me.CmdQuery.Location = New System.Drawing.Point(636, 9)
        Me.CmdQuery.Size = New System.Drawing.Size(75, 23)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Text = "查询(&Q)"
        '
        'CmdReset
        '
        Me.CmdReset.TabIndex = 10
        Me.CmdReset.UseVisualStyleBackColor = True
        Me.CmdReset.Location = New System.Drawing.Point(636, 39)
        Me.CmdReset.Size = New System.Drawing.Size(75, 23)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Text = "重置(&R)"
        '
        'CmdClear
        '
        Me.CmdClear.TabIndex = 11
        Me.CmdClear.UseVisualStyleBackColor = True
        Me.CmdClear.Location = New System.Drawing.Point(636, 69)
        Me.CmdClear.Size = New System.Drawing.Size(75, 23)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Text = "清空(&C)"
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
        'Frm_Family_Member_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Text = "家庭成员管理"
        Me.Controls.Add(Me.SplitMainArea)
        Me.Name = "Frm_Family_Member_Mgr"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.DataContextMenu.ResumeLayout(False)
        Me.DataTool.ResumeLayout(False)
        Me.DataTool.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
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
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtCertificateId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyName As System.Windows.Forms.TextBox
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRelation As System.Windows.Forms.TextBox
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
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton
End Class
