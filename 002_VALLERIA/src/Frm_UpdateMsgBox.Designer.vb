<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UpdateMsgBox
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_UpdateMsgBox))
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.lblTip_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.linkDown = New System.Windows.Forms.LinkLabel()
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitMain.Panel1.Controls.Add(Me.lblTip_2)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.Label1)
        Me.SplitMain.Panel2.Controls.Add(Me.linkDown)
        Me.SplitMain.Panel2.Controls.Add(Me.btnConfirm)
        Me.SplitMain.Size = New System.Drawing.Size(404, 146)
        Me.SplitMain.SplitterDistance = 87
        Me.SplitMain.SplitterWidth = 1
        Me.SplitMain.TabIndex = 0
        '
        'lblTip_2
        '
        Me.lblTip_2.AutoSize = True
        Me.lblTip_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTip_2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTip_2.Location = New System.Drawing.Point(35, 26)
        Me.lblTip_2.Name = "lblTip_2"
        Me.lblTip_2.Size = New System.Drawing.Size(13, 20)
        Me.lblTip_2.TabIndex = 34
        Me.lblTip_2.Text = ""
        Me.lblTip_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'linkDown
        '
        Me.linkDown.AutoSize = True
        Me.linkDown.BackColor = System.Drawing.Color.Transparent
        Me.linkDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkDown.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.linkDown.Location = New System.Drawing.Point(130, 24)
        Me.linkDown.Name = "linkDown"
        Me.linkDown.Size = New System.Drawing.Size(80, 17)
        Me.linkDown.TabIndex = 38
        Me.linkDown.TabStop = True
        Me.linkDown.Text = "下载新版本"
        '
        'btnConfirm
        '
        Me.btnConfirm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfirm.Location = New System.Drawing.Point(298, 13)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(90, 30)
        Me.btnConfirm.TabIndex = 37
        Me.btnConfirm.Text = "知道了"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'Frm_UpdateMsgBox
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(404, 146)
        Me.Controls.Add(Me.SplitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_UpdateMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更新提示"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel1.PerformLayout()
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.Panel2.PerformLayout()
        Me.SplitMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents lblTip_2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents linkDown As System.Windows.Forms.LinkLabel
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
End Class
