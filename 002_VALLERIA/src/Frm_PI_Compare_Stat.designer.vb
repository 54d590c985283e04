<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PI_Compare_Stat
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
            Me.gbCondition = New System.Windows.Forms.GroupBox()
            Me.rbDayReport = New System.Windows.Forms.RadioButton()
            Me.rbMonthReport = New System.Windows.Forms.RadioButton()
            Me.rbQuarterReport = New System.Windows.Forms.RadioButton()
            Me.rbYearReport = New System.Windows.Forms.RadioButton()
            Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
            Me.LabelPwd2 = New System.Windows.Forms.Label()
            Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
            Me.CmdQuery = New System.Windows.Forms.Button()
            Me.CmdOutFile = New System.Windows.Forms.Button()
            Me.CmdClose = New System.Windows.Forms.Button()
            Me.DataView = New System.Windows.Forms.DataGridView()
            Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
            Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
            Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
            Me.rtbDataView = New System.Windows.Forms.RichTextBox()
            Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
            Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
            Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
            Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
            Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
            Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
            CType(Me.SplitMainArea, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SplitMainArea.Panel1.SuspendLayout()
            Me.SplitMainArea.Panel2.SuspendLayout()
            Me.SplitMainArea.SuspendLayout()
            Me.gbCondition.SuspendLayout()
            CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.DataContextMenu.SuspendLayout()
            Me.CopyContextMenu.SuspendLayout()
            Me.SuspendLayout()
            '
            'SplitMainArea
            '
            Me.SplitMainArea.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SplitMainArea.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
            Me.SplitMainArea.IsSplitterFixed = True
            Me.SplitMainArea.Location = New System.Drawing.Point(0, 0)
            Me.SplitMainArea.Name = "SplitMainArea"
            Me.SplitMainArea.Orientation = System.Windows.Forms.Orientation.Horizontal
            '
            'SplitMainArea.Panel1
            '
            Me.SplitMainArea.Panel1.Controls.Add(Me.gbCondition)
            Me.SplitMainArea.Panel1.Controls.Add(Me.dtpStartDate)
            Me.SplitMainArea.Panel1.Controls.Add(Me.LabelPwd2)
            Me.SplitMainArea.Panel1.Controls.Add(Me.dtpEndDate)
            Me.SplitMainArea.Panel1.Controls.Add(Me.CmdQuery)
            Me.SplitMainArea.Panel1.Controls.Add(Me.CmdOutFile)
            Me.SplitMainArea.Panel1.Controls.Add(Me.CmdClose)
            '
            'SplitMainArea.Panel2
            '
            Me.SplitMainArea.Panel2.ContextMenuStrip = Me.DataContextMenu
            Me.SplitMainArea.Panel2.Controls.Add(Me.DataView)
            Me.SplitMainArea.Panel2.Controls.Add(Me.rtbDataView)
            Me.SplitMainArea.Size = New System.Drawing.Size(988, 357)
            Me.SplitMainArea.SplitterDistance = 56
            Me.SplitMainArea.TabIndex = 0
            '
            'gbCondition
            '
            Me.gbCondition.Controls.Add(Me.rbDayReport)
            Me.gbCondition.Controls.Add(Me.rbMonthReport)
            Me.gbCondition.Controls.Add(Me.rbQuarterReport)
            Me.gbCondition.Controls.Add(Me.rbYearReport)
            Me.gbCondition.Location = New System.Drawing.Point(12, 6)
            Me.gbCondition.Name = "gbCondition"
            Me.gbCondition.Size = New System.Drawing.Size(232, 40)
            Me.gbCondition.TabIndex = 0
            Me.gbCondition.TabStop = False
            '
            'rbDayReport
            '
            Me.rbDayReport.Location = New System.Drawing.Point(8, 15)
            Me.rbDayReport.Name = "rbDayReport"
            Me.rbDayReport.Size = New System.Drawing.Size(50, 18)
            Me.rbDayReport.TabIndex = 0
            Me.rbDayReport.Text = "日"
            Me.rbDayReport.UseVisualStyleBackColor = True
            '
            'rbMonthReport
            '
            Me.rbMonthReport.Location = New System.Drawing.Point(62, 15)
            Me.rbMonthReport.Name = "rbMonthReport"
            Me.rbMonthReport.Size = New System.Drawing.Size(50, 18)
            Me.rbMonthReport.TabIndex = 1
            Me.rbMonthReport.Text = "月"
            Me.rbMonthReport.UseVisualStyleBackColor = True
            '
            'rbQuarterReport
            '
            Me.rbQuarterReport.Location = New System.Drawing.Point(116, 15)
            Me.rbQuarterReport.Name = "rbQuarterReport"
            Me.rbQuarterReport.Size = New System.Drawing.Size(50, 18)
            Me.rbQuarterReport.TabIndex = 2
            Me.rbQuarterReport.Text = "季"
            Me.rbQuarterReport.UseVisualStyleBackColor = True
            '
            'rbYearReport
            '
            Me.rbYearReport.Location = New System.Drawing.Point(170, 15)
            Me.rbYearReport.Name = "rbYearReport"
            Me.rbYearReport.Size = New System.Drawing.Size(50, 18)
            Me.rbYearReport.TabIndex = 3
            Me.rbYearReport.Text = "年"
            Me.rbYearReport.UseVisualStyleBackColor = True
            '
            'dtpStartDate
            '
            Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
            Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpStartDate.Location = New System.Drawing.Point(256, 18)
            Me.dtpStartDate.Name = "dtpStartDate"
            Me.dtpStartDate.Size = New System.Drawing.Size(100, 21)
            Me.dtpStartDate.TabIndex = 1
            '
            'LabelPwd2
            '
            Me.LabelPwd2.Location = New System.Drawing.Point(358, 21)
            Me.LabelPwd2.Name = "LabelPwd2"
            Me.LabelPwd2.Size = New System.Drawing.Size(20, 16)
            Me.LabelPwd2.TabIndex = 2
            Me.LabelPwd2.Text = "至"
            '
            'dtpEndDate
            '
            Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
            Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpEndDate.Location = New System.Drawing.Point(380, 18)
            Me.dtpEndDate.Name = "dtpEndDate"
            Me.dtpEndDate.Size = New System.Drawing.Size(100, 21)
            Me.dtpEndDate.TabIndex = 3
            '
            'CmdQuery
            '
            Me.CmdQuery.Location = New System.Drawing.Point(496, 16)
            Me.CmdQuery.Name = "CmdQuery"
            Me.CmdQuery.Size = New System.Drawing.Size(72, 24)
            Me.CmdQuery.TabIndex = 4
            Me.CmdQuery.Text = "查询(&Q)"
            Me.CmdQuery.UseVisualStyleBackColor = True
            '
            'CmdOutFile
            '
            Me.CmdOutFile.Location = New System.Drawing.Point(576, 16)
            Me.CmdOutFile.Name = "CmdOutFile"
            Me.CmdOutFile.Size = New System.Drawing.Size(72, 24)
            Me.CmdOutFile.TabIndex = 5
            Me.CmdOutFile.Text = "导出(&E)"
            Me.CmdOutFile.UseVisualStyleBackColor = True
            '
            'CmdClose
            '
            Me.CmdClose.Location = New System.Drawing.Point(656, 16)
            Me.CmdClose.Name = "CmdClose"
            Me.CmdClose.Size = New System.Drawing.Size(72, 24)
            Me.CmdClose.TabIndex = 6
            Me.CmdClose.Text = "关闭(&X)"
            Me.CmdClose.UseVisualStyleBackColor = True
            '
            'DataView
            '
            Me.DataView.AllowUserToAddRows = False
            Me.DataView.AllowUserToDeleteRows = False
            Me.DataView.ContextMenuStrip = Me.DataContextMenu
            Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
            Me.DataView.Location = New System.Drawing.Point(0, 0)
            Me.DataView.Name = "DataView"
            Me.DataView.ReadOnly = True
            Me.DataView.Size = New System.Drawing.Size(988, 297)
            Me.DataView.TabIndex = 0
            '
            'DataContextMenu
            '
            Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
            Me.DataContextMenu.Name = "DataContextMenu"
            Me.DataContextMenu.Size = New System.Drawing.Size(101, 48)
            '
            'ContextTableView
            '
            Me.ContextTableView.Name = "ContextTableView"
            Me.ContextTableView.Size = New System.Drawing.Size(100, 22)
            Me.ContextTableView.Text = "表格"
            '
            'ContextTextView
            '
            Me.ContextTextView.Name = "ContextTextView"
            Me.ContextTextView.Size = New System.Drawing.Size(100, 22)
            Me.ContextTextView.Text = "文本"
            '
            'rtbDataView
            '
            Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
            Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
            Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
            Me.rtbDataView.Name = "rtbDataView"
            Me.rtbDataView.ReadOnly = True
            Me.rtbDataView.Size = New System.Drawing.Size(988, 297)
            Me.rtbDataView.TabIndex = 1
            Me.rtbDataView.Text = ""
            Me.rtbDataView.Visible = False
            Me.rtbDataView.WordWrap = False
            '
            'CopyContextMenu
            '
            Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
            Me.CopyContextMenu.Name = "CopyContextMenu"
            Me.CopyContextMenu.Size = New System.Drawing.Size(125, 114)
            '
            'ToolStripMenuSelectAll
            '
            Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
            Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(124, 22)
            Me.ToolStripMenuSelectAll.Text = "全选(&A)"
            '
            'ToolStripMenuCopy
            '
            Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
            Me.ToolStripMenuCopy.Size = New System.Drawing.Size(124, 22)
            Me.ToolStripMenuCopy.Text = "复制(&C)"
            '
            'ToolStripMenuItem1
            '
            Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
            Me.ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
            Me.ToolStripMenuItem1.Text = "打印(&P)"
            '
            'ToolStripMenuItem2
            '
            Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
            Me.ToolStripMenuItem2.Size = New System.Drawing.Size(124, 22)
            Me.ToolStripMenuItem2.Text = "页面设置"
            '
            'Frm_PI_Compare_Stat
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(988, 357)
            Me.ContextMenuStrip = Me.DataContextMenu
            Me.Controls.Add(Me.SplitMainArea)
            Me.Name = "Frm_PI_Compare_Stat"
            Me.ShowInTaskbar = False
            Me.Text = "收支比较"
            Me.SplitMainArea.Panel1.ResumeLayout(False)
            Me.SplitMainArea.Panel2.ResumeLayout(False)
            CType(Me.SplitMainArea, System.ComponentModel.ISupportInitialize).EndInit()
            Me.SplitMainArea.ResumeLayout(False)
            Me.gbCondition.ResumeLayout(False)
            CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
            Me.DataContextMenu.ResumeLayout(False)
            Me.CopyContextMenu.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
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
        Friend WithEvents CmdClose As System.Windows.Forms.Button
        Friend WithEvents gbCondition As System.Windows.Forms.GroupBox
        Friend WithEvents rbQuarterReport As System.Windows.Forms.RadioButton
        Friend WithEvents rbMonthReport As System.Windows.Forms.RadioButton
        Friend WithEvents rbYearReport As System.Windows.Forms.RadioButton
        Friend WithEvents LabelPwd2 As System.Windows.Forms.Label
        Friend WithEvents CmdQuery As System.Windows.Forms.Button
        Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents rbDayReport As System.Windows.Forms.RadioButton
        Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
        Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
        Friend WithEvents DataView As System.Windows.Forms.DataGridView
        Friend WithEvents CmdOutFile As System.Windows.Forms.Button
        Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
End Class
