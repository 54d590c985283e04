<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Lock_System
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Lock_System))
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SplitMainSub = New System.Windows.Forms.SplitContainer()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.TableLine = New System.Windows.Forms.TableLayoutPanel()
        Me.myPic = New System.Windows.Forms.PictureBox()
        Me.LabelPassword = New System.Windows.Forms.Label()
        Me.LabelUserName = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.TableLine1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        Me.SplitMainSub.Panel1.SuspendLayout()
        Me.SplitMainSub.Panel2.SuspendLayout()
        Me.SplitMainSub.SuspendLayout()
        CType(Me.myPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitMainSub)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.CmdCancel)
        Me.SplitMain.Panel2.Controls.Add(Me.CmdConfirm)
        Me.SplitMain.Panel2.Controls.Add(Me.TableLine1)
        Me.SplitMain.Size = New System.Drawing.Size(297, 196)
        Me.SplitMain.SplitterDistance = 148
        Me.SplitMain.SplitterWidth = 1
        Me.SplitMain.TabIndex = 26
        Me.SplitMain.TabStop = False
        '
        'SplitMainSub
        '
        Me.SplitMainSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainSub.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMainSub.IsSplitterFixed = True
        Me.SplitMainSub.Location = New System.Drawing.Point(0, 0)
        Me.SplitMainSub.Name = "SplitMainSub"
        Me.SplitMainSub.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMainSub.Panel1
        '
        Me.SplitMainSub.Panel1.Controls.Add(Me.LabelInfo)
        Me.SplitMainSub.Panel1.Controls.Add(Me.TableLine)
        '
        'SplitMainSub.Panel2
        '
        Me.SplitMainSub.Panel2.Controls.Add(Me.myPic)
        Me.SplitMainSub.Panel2.Controls.Add(Me.LabelPassword)
        Me.SplitMainSub.Panel2.Controls.Add(Me.LabelUserName)
        Me.SplitMainSub.Panel2.Controls.Add(Me.txtPassword)
        Me.SplitMainSub.Panel2.Controls.Add(Me.txtUserName)
        Me.SplitMainSub.Size = New System.Drawing.Size(297, 148)
        Me.SplitMainSub.SplitterDistance = 73
        Me.SplitMainSub.SplitterWidth = 1
        Me.SplitMainSub.TabIndex = 0
        Me.SplitMainSub.TabStop = False
        '
        'LabelInfo
        '
        Me.LabelInfo.AutoEllipsis = True
        Me.LabelInfo.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.LabelInfo.Location = New System.Drawing.Point(30, 15)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(232, 44)
        Me.LabelInfo.TabIndex = 30
        Me.LabelInfo.Text = "用户XXXXX登录系统已超过30分钟没有操作，因此锁定系统；请输入登录密码并点击确定按钮，即可解锁系统！"
        '
        'TableLine
        '
        Me.TableLine.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLine.ColumnCount = 1
        Me.TableLine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLine.Location = New System.Drawing.Point(0, 71)
        Me.TableLine.Name = "TableLine"
        Me.TableLine.RowCount = 1
        Me.TableLine.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine.Size = New System.Drawing.Size(297, 2)
        Me.TableLine.TabIndex = 29
        '
        'myPic
        '
        Me.myPic.Image = My.Resources.Resources.AppIcon_95
        Me.myPic.Location = New System.Drawing.Point(34, 16)
        Me.myPic.Name = "myPic"
        Me.myPic.Size = New System.Drawing.Size(32, 40)
        Me.myPic.TabIndex = 30
        Me.myPic.TabStop = False
        '
        'LabelPassword
        '
        Me.LabelPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelPassword.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelPassword.Location = New System.Drawing.Point(73, 42)
        Me.LabelPassword.Name = "LabelPassword"
        Me.LabelPassword.Size = New System.Drawing.Size(44, 20)
        Me.LabelPassword.TabIndex = 27
        Me.LabelPassword.Text = "密码："
        Me.LabelPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUserName
        '
        Me.LabelUserName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelUserName.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelUserName.Location = New System.Drawing.Point(71, 16)
        Me.LabelUserName.Name = "LabelUserName"
        Me.LabelUserName.Size = New System.Drawing.Size(46, 17)
        Me.LabelUserName.TabIndex = 26
        Me.LabelUserName.Text = "用户名："
        Me.LabelUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(122, 41)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(101, 21)
        Me.txtPassword.TabIndex = 2
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Location = New System.Drawing.Point(122, 12)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(101, 21)
        Me.txtUserName.TabIndex = 1
        '
        'CmdCancel
        '
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Enabled = False
        Me.CmdCancel.Location = New System.Drawing.Point(175, 11)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(60, 27)
        Me.CmdCancel.TabIndex = 4
        Me.CmdCancel.Text = "取消(&C)"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Image = My.Resources.Resources.AppIcon_67
        Me.CmdConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfirm.Location = New System.Drawing.Point(56, 11)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(78, 27)
        Me.CmdConfirm.TabIndex = 3
        Me.CmdConfirm.Text = "确定(&O)"
        Me.CmdConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'TableLine1
        '
        Me.TableLine1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLine1.ColumnCount = 1
        Me.TableLine1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLine1.Location = New System.Drawing.Point(0, 0)
        Me.TableLine1.Name = "TableLine1"
        Me.TableLine1.RowCount = 1
        Me.TableLine1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine1.Size = New System.Drawing.Size(297, 2)
        Me.TableLine1.TabIndex = 30
        '
        'Frm_Lock_System
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Lock_System"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "请输入登录密码解锁系统"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.ResumeLayout(False)
        Me.SplitMainSub.Panel1.ResumeLayout(False)
        Me.SplitMainSub.Panel2.ResumeLayout(False)
        Me.SplitMainSub.Panel2.PerformLayout()
        Me.SplitMainSub.ResumeLayout(False)
        CType(Me.myPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitMainSub As System.Windows.Forms.SplitContainer
    Private WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents TableLine As System.Windows.Forms.TableLayoutPanel
    Private WithEvents LabelPassword As System.Windows.Forms.Label
    Private WithEvents LabelUserName As System.Windows.Forms.Label
    Private WithEvents txtPassword As System.Windows.Forms.TextBox
    Private WithEvents txtUserName As System.Windows.Forms.TextBox
    Private WithEvents CmdCancel As System.Windows.Forms.Button
    Private WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents TableLine1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents myPic As System.Windows.Forms.PictureBox
End Class
