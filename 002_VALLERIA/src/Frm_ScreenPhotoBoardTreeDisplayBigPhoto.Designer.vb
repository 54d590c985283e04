<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenPhotoBoardTreeDisplayBigPhoto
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenPhotoBoardTreeDisplayBigPhoto))
        Me.cmPhotoMgr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDisplayBigImage = New System.Windows.Forms.ToolStripMenuItem
        Me.cmClose = New System.Windows.Forms.ToolStripMenuItem
        Me.myPanel = New System.Windows.Forms.Panel
        Me.myPicture = New System.Windows.Forms.PictureBox
        Me.cmPhotoMgr.SuspendLayout()
        Me.myPanel.SuspendLayout()
        CType(Me.myPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmPhotoMgr
        '
        Me.cmPhotoMgr.Font = New System.Drawing.Font("微软雅黑", 10.0!)
        Me.cmPhotoMgr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDisplayBigImage, Me.cmClose})
        Me.cmPhotoMgr.Name = "cmPhotoMgr"
        Me.cmPhotoMgr.Size = New System.Drawing.Size(162, 48)
        Me.cmPhotoMgr.Text = "图片菜单"
        '
        'cmDisplayBigImage
        '
        Me.cmDisplayBigImage.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.cmDisplayBigImage.Name = "cmDisplayBigImage"
        Me.cmDisplayBigImage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmDisplayBigImage.Size = New System.Drawing.Size(161, 22)
        Me.cmDisplayBigImage.Text = "切换下一张(&B)"
        '
        'cmClose
        '
        Me.cmClose.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.cmClose.Name = "cmClose"
        Me.cmClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.cmClose.Size = New System.Drawing.Size(161, 22)
        Me.cmClose.Text = "关闭窗体(&Q)"
        '
        'myPanel
        '
        Me.myPanel.BackColor = System.Drawing.Color.Transparent
        Me.myPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPanel.Controls.Add(Me.myPicture)
        Me.myPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myPanel.Location = New System.Drawing.Point(0, 0)
        Me.myPanel.Name = "myPanel"
        Me.myPanel.Size = New System.Drawing.Size(280, 226)
        Me.myPanel.TabIndex = 1
        '
        'myPicture
        '
        Me.myPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myPicture.Location = New System.Drawing.Point(0, 0)
        Me.myPicture.Name = "myPicture"
        Me.myPicture.Size = New System.Drawing.Size(280, 226)
        Me.myPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.myPicture.TabIndex = 1
        Me.myPicture.TabStop = False
        '
        'Frm_ScreenPhotoBoardTreeDisplayBigPhoto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(280, 226)
        Me.ContextMenuStrip = Me.cmPhotoMgr
        Me.ControlBox = False
        Me.Controls.Add(Me.myPanel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ScreenPhotoBoardTreeDisplayBigPhoto"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "大图显示窗口"
        Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
        Me.cmPhotoMgr.ResumeLayout(False)
        Me.myPanel.ResumeLayout(False)
        CType(Me.myPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmPhotoMgr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDisplayBigImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myPanel As System.Windows.Forms.Panel
    Friend WithEvents myPicture As System.Windows.Forms.PictureBox
End Class
