<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Holiday_View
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Holiday_View))
        Me.SplitContainerTax = New System.Windows.Forms.SplitContainer()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.Cmd_Reset = New System.Windows.Forms.Button()
        Me.gbDatePeriod = New System.Windows.Forms.GroupBox()
        Me.rbWeek = New System.Windows.Forms.RadioButton()
        Me.rbMonth = New System.Windows.Forms.RadioButton()
        Me.rbQuarter = New System.Windows.Forms.RadioButton()
        Me.rbYear = New System.Windows.Forms.RadioButton()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbAllType = New System.Windows.Forms.RadioButton()
        Me.rbGeneral = New System.Windows.Forms.RadioButton()
        Me.rbImportant = New System.Windows.Forms.RadioButton()
        Me.gbCalender = New System.Windows.Forms.GroupBox()
        Me.rbAllCalender = New System.Windows.Forms.RadioButton()
        Me.rbNongLi = New System.Windows.Forms.RadioButton()
        Me.rbGongLi = New System.Windows.Forms.RadioButton()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdOutExcel = New System.Windows.Forms.Button()
        Me.txtMonthInYear = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplitContainerTax.Panel1.SuspendLayout()
        Me.SplitContainerTax.Panel2.SuspendLayout()
        Me.SplitContainerTax.SuspendLayout()
        Me.gbDatePeriod.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbCalender.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerTax
        '
        Me.SplitContainerTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTax.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerTax.IsSplitterFixed = True
        Me.SplitContainerTax.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTax.Name = "SplitContainerTax"
        Me.SplitContainerTax.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerTax.Panel1
        '
        Me.SplitContainerTax.Panel1.Controls.Add(Me.CmdQuery)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.Cmd_Reset)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.gbDatePeriod)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.gbType)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.gbCalender)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.CmdClose)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.CmdOutExcel)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.txtMonthInYear)
        Me.SplitContainerTax.Panel1.Controls.Add(Me.Label24)
        '
        'SplitContainerTax.Panel2
        '
        Me.SplitContainerTax.Panel2.Controls.Add(Me.DataView)
        Me.SplitContainerTax.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitContainerTax.Size = New System.Drawing.Size(762, 364)
        Me.SplitContainerTax.SplitterDistance = 101
        Me.SplitContainerTax.TabIndex = 0
        '
        'CmdQuery
        '
        Me.CmdQuery.Image = My.Resources.Resources.AppIcon_68
        Me.CmdQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdQuery.Location = New System.Drawing.Point(475, 16)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(70, 24)
        Me.CmdQuery.TabIndex = 12
        Me.CmdQuery.Text = "查询(&Q)"
        Me.CmdQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'Cmd_Reset
        '
        Me.Cmd_Reset.Location = New System.Drawing.Point(551, 40)
        Me.Cmd_Reset.Name = "Cmd_Reset"
        Me.Cmd_Reset.Size = New System.Drawing.Size(64, 24)
        Me.Cmd_Reset.TabIndex = 46
        Me.Cmd_Reset.Text = "恢复(&R)<<"
        Me.Cmd_Reset.UseVisualStyleBackColor = True
        '
        'gbDatePeriod
        '
        Me.gbDatePeriod.Controls.Add(Me.rbWeek)
        Me.gbDatePeriod.Controls.Add(Me.rbMonth)
        Me.gbDatePeriod.Controls.Add(Me.rbQuarter)
        Me.gbDatePeriod.Controls.Add(Me.rbYear)
        Me.gbDatePeriod.Location = New System.Drawing.Point(44, 50)
        Me.gbDatePeriod.Name = "gbDatePeriod"
        Me.gbDatePeriod.Size = New System.Drawing.Size(209, 39)
        Me.gbDatePeriod.TabIndex = 9
        Me.gbDatePeriod.TabStop = False
        '
        'rbWeek
        '
        Me.rbWeek.AutoSize = True
        Me.rbWeek.Location = New System.Drawing.Point(156, 14)
        Me.rbWeek.Name = "rbWeek"
        Me.rbWeek.Size = New System.Drawing.Size(47, 16)
        Me.rbWeek.TabIndex = 10
        Me.rbWeek.Text = "本周"
        Me.rbWeek.UseVisualStyleBackColor = True
        '
        'rbMonth
        '
        Me.rbMonth.AutoSize = True
        Me.rbMonth.Location = New System.Drawing.Point(105, 14)
        Me.rbMonth.Name = "rbMonth"
        Me.rbMonth.Size = New System.Drawing.Size(47, 16)
        Me.rbMonth.TabIndex = 9
        Me.rbMonth.Text = "本月"
        Me.rbMonth.UseVisualStyleBackColor = True
        '
        'rbQuarter
        '
        Me.rbQuarter.AutoSize = True
        Me.rbQuarter.Location = New System.Drawing.Point(56, 14)
        Me.rbQuarter.Name = "rbQuarter"
        Me.rbQuarter.Size = New System.Drawing.Size(47, 16)
        Me.rbQuarter.TabIndex = 8
        Me.rbQuarter.Text = "本季"
        Me.rbQuarter.UseVisualStyleBackColor = True
        '
        'rbYear
        '
        Me.rbYear.AutoSize = True
        Me.rbYear.Checked = True
        Me.rbYear.Location = New System.Drawing.Point(8, 14)
        Me.rbYear.Name = "rbYear"
        Me.rbYear.Size = New System.Drawing.Size(47, 16)
        Me.rbYear.TabIndex = 7
        Me.rbYear.TabStop = True
        Me.rbYear.Text = "今年"
        Me.rbYear.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbAllType)
        Me.gbType.Controls.Add(Me.rbGeneral)
        Me.gbType.Controls.Add(Me.rbImportant)
        Me.gbType.Location = New System.Drawing.Point(228, 7)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(158, 39)
        Me.gbType.TabIndex = 9
        Me.gbType.TabStop = False
        '
        'rbAllType
        '
        Me.rbAllType.AutoSize = True
        Me.rbAllType.Location = New System.Drawing.Point(105, 14)
        Me.rbAllType.Name = "rbAllType"
        Me.rbAllType.Size = New System.Drawing.Size(47, 16)
        Me.rbAllType.TabIndex = 6
        Me.rbAllType.Text = "全部"
        Me.rbAllType.UseVisualStyleBackColor = True
        '
        'rbGeneral
        '
        Me.rbGeneral.AutoSize = True
        Me.rbGeneral.Location = New System.Drawing.Point(56, 14)
        Me.rbGeneral.Name = "rbGeneral"
        Me.rbGeneral.Size = New System.Drawing.Size(47, 16)
        Me.rbGeneral.TabIndex = 5
        Me.rbGeneral.Text = "一般"
        Me.rbGeneral.UseVisualStyleBackColor = True
        '
        'rbImportant
        '
        Me.rbImportant.AutoSize = True
        Me.rbImportant.Checked = True
        Me.rbImportant.Location = New System.Drawing.Point(8, 14)
        Me.rbImportant.Name = "rbImportant"
        Me.rbImportant.Size = New System.Drawing.Size(47, 16)
        Me.rbImportant.TabIndex = 4
        Me.rbImportant.TabStop = True
        Me.rbImportant.Text = "重要"
        Me.rbImportant.UseVisualStyleBackColor = True
        '
        'gbCalender
        '
        Me.gbCalender.Controls.Add(Me.rbAllCalender)
        Me.gbCalender.Controls.Add(Me.rbNongLi)
        Me.gbCalender.Controls.Add(Me.rbGongLi)
        Me.gbCalender.Location = New System.Drawing.Point(44, 7)
        Me.gbCalender.Name = "gbCalender"
        Me.gbCalender.Size = New System.Drawing.Size(158, 39)
        Me.gbCalender.TabIndex = 8
        Me.gbCalender.TabStop = False
        '
        'rbAllCalender
        '
        Me.rbAllCalender.AutoSize = True
        Me.rbAllCalender.Location = New System.Drawing.Point(105, 14)
        Me.rbAllCalender.Name = "rbAllCalender"
        Me.rbAllCalender.Size = New System.Drawing.Size(47, 16)
        Me.rbAllCalender.TabIndex = 3
        Me.rbAllCalender.Text = "全部"
        Me.rbAllCalender.UseVisualStyleBackColor = True
        '
        'rbNongLi
        '
        Me.rbNongLi.AutoSize = True
        Me.rbNongLi.Location = New System.Drawing.Point(56, 14)
        Me.rbNongLi.Name = "rbNongLi"
        Me.rbNongLi.Size = New System.Drawing.Size(47, 16)
        Me.rbNongLi.TabIndex = 2
        Me.rbNongLi.Text = "农历"
        Me.rbNongLi.UseVisualStyleBackColor = True
        '
        'rbGongLi
        '
        Me.rbGongLi.AutoSize = True
        Me.rbGongLi.Checked = True
        Me.rbGongLi.Location = New System.Drawing.Point(8, 14)
        Me.rbGongLi.Name = "rbGongLi"
        Me.rbGongLi.Size = New System.Drawing.Size(47, 16)
        Me.rbGongLi.TabIndex = 1
        Me.rbGongLi.TabStop = True
        Me.rbGongLi.Text = "公历"
        Me.rbGongLi.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(551, 16)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "取消(&C)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdOutExcel
        '
        Me.CmdOutExcel.Location = New System.Drawing.Point(521, 64)
        Me.CmdOutExcel.Name = "CmdOutExcel"
        Me.CmdOutExcel.Size = New System.Drawing.Size(96, 24)
        Me.CmdOutExcel.TabIndex = 12
        Me.CmdOutExcel.Text = "导出(&X)"
        Me.CmdOutExcel.UseVisualStyleBackColor = True
        '
        'txtMonthInYear
        '
        Me.txtMonthInYear.DisplayMember = ""
        Me.txtMonthInYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtMonthInYear.FormattingEnabled = True
        Me.txtMonthInYear.Location = New System.Drawing.Point(337, 63)
        Me.txtMonthInYear.Name = "txtMonthInYear"
        Me.txtMonthInYear.Size = New System.Drawing.Size(74, 20)
        Me.txtMonthInYear.TabIndex = 11
        Me.txtMonthInYear.ValueMember = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(259, 63)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 20)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "选择月份:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DataView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.DataView.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.MultiSelect = False
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DataView.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.Size = New System.Drawing.Size(762, 259)
        Me.DataView.StandardTab = True
        Me.DataView.TabIndex = 19
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        Me.DataContextMenu.Size = New System.Drawing.Size(125, 48)
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTableView.Text = "表格视图"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文本视图"
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(762, 259)
        Me.rtbDataView.TabIndex = 18
        Me.rtbDataView.Text = ""
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuSelectAll.Text = "全选(&A)"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "复制(&C)"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "放大(&M)"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "缩小(&S)"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "恢复(&R)"
        '
        'Frm_Holiday_View
        '
        Me.AcceptButton = Me.CmdQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 364)
        Me.ContextMenuStrip = Me.DataContextMenu
        Me.Controls.Add(Me.SplitContainerTax)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Holiday_View"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "节假日查询"
        Me.SplitContainerTax.Panel1.ResumeLayout(False)
        Me.SplitContainerTax.Panel2.ResumeLayout(False)
        Me.SplitContainerTax.ResumeLayout(False)
        Me.gbDatePeriod.ResumeLayout(False)
        Me.gbDatePeriod.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbCalender.ResumeLayout(False)
        Me.gbCalender.PerformLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataContextMenu.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerTax As System.Windows.Forms.SplitContainer
    Friend WithEvents txtMonthInYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdOutExcel As System.Windows.Forms.Button
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    Friend WithEvents rbNongLi As System.Windows.Forms.RadioButton
    Friend WithEvents rbGongLi As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllCalender As System.Windows.Forms.RadioButton
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents rbAllType As System.Windows.Forms.RadioButton
    Friend WithEvents rbGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents rbImportant As System.Windows.Forms.RadioButton
    Friend WithEvents gbDatePeriod As System.Windows.Forms.GroupBox
    Friend WithEvents rbWeek As System.Windows.Forms.RadioButton
    Friend WithEvents rbMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents rbYear As System.Windows.Forms.RadioButton
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cmd_Reset As System.Windows.Forms.Button
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
End Class
