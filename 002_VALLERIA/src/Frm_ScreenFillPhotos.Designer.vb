<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenFillPhotos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenFillPhotos))
        Me.fbdBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDisplayBigImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShowTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmCloseCurrPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRestoreAllPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_CurrPhotoNum = New System.Windows.Forms.Label()
        Me.cmMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'fbdBackup
        '
        '
        'cmMenu
        '
        Me.cmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDisplayBigImage, Me.cmShowTopMost, Me.ToolStripSeparator1, Me.cmCloseCurrPhoto, Me.cmRestoreAllPhoto, Me.ToolStripSeparator2, Me.cmClose})
        Me.cmMenu.Name = "cmMenu"
        Me.cmMenu.Size = New System.Drawing.Size(260, 126)
        Me.cmMenu.Text = "开课第0节-第1课-PC硬件异常处理"
        '
        'cmDisplayBigImage
        '
        Me.cmDisplayBigImage.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmDisplayBigImage.Name = "cmDisplayBigImage"
        Me.cmDisplayBigImage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmDisplayBigImage.Size = New System.Drawing.Size(259, 22)
        Me.cmDisplayBigImage.Text = "显示大图片（强制 Ctrl+B）"
        '
        'cmShowTopMost
        '
        Me.cmShowTopMost.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmShowTopMost.Name = "cmShowTopMost"
        Me.cmShowTopMost.Size = New System.Drawing.Size(259, 22)
        Me.cmShowTopMost.Text = "窗体置顶"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'cmCloseCurrPhoto
        '
        Me.cmCloseCurrPhoto.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmCloseCurrPhoto.Name = "cmCloseCurrPhoto"
        Me.cmCloseCurrPhoto.Size = New System.Drawing.Size(259, 22)
        Me.cmCloseCurrPhoto.Text = "关闭此图"
        '
        'cmRestoreAllPhoto
        '
        Me.cmRestoreAllPhoto.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmRestoreAllPhoto.Name = "cmRestoreAllPhoto"
        Me.cmRestoreAllPhoto.Size = New System.Drawing.Size(259, 22)
        Me.cmRestoreAllPhoto.Text = "还原隐藏"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'cmClose
        '
        Me.cmClose.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmClose.Image = My.Resources.AppIcon_38
        Me.cmClose.Name = "cmClose"
        Me.cmClose.Size = New System.Drawing.Size(259, 22)
        Me.cmClose.Text = "关闭"
        '
        'lbl_CurrPhotoNum
        '
        Me.lbl_CurrPhotoNum.AutoSize = True
        Me.lbl_CurrPhotoNum.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CurrPhotoNum.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_CurrPhotoNum.ForeColor = System.Drawing.Color.Red
        Me.lbl_CurrPhotoNum.Location = New System.Drawing.Point(12, 36)
        Me.lbl_CurrPhotoNum.Name = "lbl_CurrPhotoNum"
        Me.lbl_CurrPhotoNum.Size = New System.Drawing.Size(544, 33)
        Me.lbl_CurrPhotoNum.TabIndex = 1
        Me.lbl_CurrPhotoNum.Text = ""
        Me.lbl_CurrPhotoNum.Visible = False
        '
        'Frm_ScreenFillPhotos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(586, 102)
        Me.Controls.Add(Me.lbl_CurrPhotoNum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_ScreenFillPhotos"
        Me.Opacity = 0.01R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "开课第0节-第1课-PC硬件异常处理"
        Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.cmMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents fbdBackup As System.Windows.Forms.FolderBrowserDialog
    '----右键菜单
    Friend WithEvents cmMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCloseCurrPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestoreAllPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_CurrPhotoNum As System.Windows.Forms.Label
    Friend WithEvents cmShowTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDisplayBigImage As System.Windows.Forms.ToolStripMenuItem
End Class
