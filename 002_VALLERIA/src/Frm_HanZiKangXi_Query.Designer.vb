<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HanZiKangXi_Query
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HanZiKangXi_Query))
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.txtHanZi = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLu = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbDataInfo = New System.Windows.Forms.GroupBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtContent = New System.Windows.Forms.TextBox()
        Me.gbDataInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(237, 285)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(62, 24)
        Me.CmdQuery.TabIndex = 4
        Me.CmdQuery.Text = "查询(&S)"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(312, 285)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(62, 24)
        Me.CmdClear.TabIndex = 5
        Me.CmdClear.Text = "清空(&L)"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(386, 285)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(62, 24)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "关闭(&Q)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'txtHanZi
        '
        Me.txtHanZi.Location = New System.Drawing.Point(103, 24)
        Me.txtHanZi.Name = "txtHanZi"
        Me.txtHanZi.Size = New System.Drawing.Size(68, 21)
        Me.txtHanZi.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(41, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 20)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "字"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLu
        '
        Me.txtLu.Location = New System.Drawing.Point(103, 51)
        Me.txtLu.Name = "txtLu"
        Me.txtLu.ReadOnly = True
        Me.txtLu.Size = New System.Drawing.Size(204, 21)
        Me.txtLu.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(73, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "路"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbDataInfo
        '
        Me.gbDataInfo.Controls.Add(Me.LabelRemark)
        Me.gbDataInfo.Controls.Add(Me.txtContent)
        Me.gbDataInfo.Controls.Add(Me.Label2)
        Me.gbDataInfo.Controls.Add(Me.txtLu)
        Me.gbDataInfo.Controls.Add(Me.Label23)
        Me.gbDataInfo.Controls.Add(Me.txtHanZi)
        Me.gbDataInfo.Location = New System.Drawing.Point(12, 12)
        Me.gbDataInfo.Name = "gbDataInfo"
        Me.gbDataInfo.Size = New System.Drawing.Size(432, 260)
        Me.gbDataInfo.TabIndex = 23
        Me.gbDataInfo.TabStop = False
        Me.gbDataInfo.Text = "数据信息"
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(55, 79)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(47, 20)
        Me.LabelRemark.TabIndex = 22
        Me.LabelRemark.Text = "内容"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContent
        '
        Me.txtContent.AcceptsReturn = True
        Me.txtContent.Location = New System.Drawing.Point(103, 78)
        Me.txtContent.Multiline = True
        Me.txtContent.Name = "txtContent"
        Me.txtContent.ReadOnly = True
        Me.txtContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContent.Size = New System.Drawing.Size(305, 163)
        Me.txtContent.TabIndex = 3
        '
        'Frm_HanZiKangXi_Query
        '
        Me.AcceptButton = Me.CmdQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 319)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.gbDataInfo)
        Me.Controls.Add(Me.CmdClear)
        Me.Controls.Add(Me.CmdQuery)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_HanZiKangXi_Query"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "康熙字典字部及笔画"
        Me.gbDataInfo.ResumeLayout(False)
        Me.gbDataInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents txtHanZi As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtLu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbDataInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
End Class
