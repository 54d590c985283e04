<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_NoteAffairFind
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
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NoteAffairFind))
        Me.CmdReplace = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdAllReplace = New System.Windows.Forms.Button()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.LabelSortHeight = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtReplace = New System.Windows.Forms.TextBox()
        Me.mToolBar = New System.Windows.Forms.ToolStrip()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.mFind = New System.Windows.Forms.ToolStripButton()
        Me.mReplace = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdReplace
        '
        Me.CmdReplace.Location = New System.Drawing.Point(120, 130)
        Me.CmdReplace.Name = "CmdReplace"
        Me.CmdReplace.Size = New System.Drawing.Size(64, 24)
        Me.CmdReplace.TabIndex = 4
        Me.CmdReplace.Text = "替换(&R)"
        Me.CmdReplace.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(310, 130)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "关闭(&C)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdAllReplace
        '
        Me.CmdAllReplace.Location = New System.Drawing.Point(189, 130)
        Me.CmdAllReplace.Name = "CmdAllReplace"
        Me.CmdAllReplace.Size = New System.Drawing.Size(82, 24)
        Me.CmdAllReplace.TabIndex = 5
        Me.CmdAllReplace.Text = "全部替换(&A)"
        Me.CmdAllReplace.UseVisualStyleBackColor = True
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(14, 130)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(100, 24)
        Me.cmdFind.TabIndex = 3
        Me.cmdFind.Text = "查找(&F)"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'LabelSortHeight
        '
        Me.LabelSortHeight.Location = New System.Drawing.Point(18, 35)
        Me.LabelSortHeight.Name = "LabelSortHeight"
        Me.LabelSortHeight.Size = New System.Drawing.Size(69, 20)
        Me.LabelSortHeight.TabIndex = 12
        Me.LabelSortHeight.Text = "查找内容:"
        Me.LabelSortHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(88, 35)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(267, 21)
        Me.txtFind.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "替换内容:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReplace
        '
        Me.txtReplace.Location = New System.Drawing.Point(88, 69)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(267, 21)
        Me.txtReplace.TabIndex = 2
        '
        'mToolBar
        '
        Me.mToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mFind, Me.ToolStripSeparator1, Me.mReplace})
        Me.mToolBar.Location = New System.Drawing.Point(0, 0)
        Me.mToolBar.Name = "mToolBar"
        Me.mToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mToolBar.Size = New System.Drawing.Size(386, 25)
        Me.mToolBar.TabIndex = 15
        Me.mToolBar.Text = "ToolStrip1"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(90, 98)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(253, 20)
        Me.lblMsg.TabIndex = 16
        Me.lblMsg.Text = ""
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mFind
        '
        Me.mFind.Image = My.Resources.Resources.AppIcon_01
        Me.mFind.Name = "mFind"
        Me.mFind.Size = New System.Drawing.Size(52, 22)
        Me.mFind.Text = "查找"
        '
        'mReplace
        '
        Me.mReplace.Image = My.Resources.Resources.AppIcon_123
        Me.mReplace.Name = "mReplace"
        Me.mReplace.Size = New System.Drawing.Size(52, 22)
        Me.mReplace.Text = "替换"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Frm_NoteAffairFind
        '
        Me.AcceptButton = Me.cmdFind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 165)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.mToolBar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtReplace)
        Me.Controls.Add(Me.LabelSortHeight)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.CmdAllReplace)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReplace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_NoteAffairFind"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "查找替换"
        Me.mToolBar.ResumeLayout(False)
        Me.mToolBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdReplace As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdAllReplace As System.Windows.Forms.Button
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReplace As System.Windows.Forms.TextBox
    Friend WithEvents mToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents mFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents mReplace As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
