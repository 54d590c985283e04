<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenAlbumManagement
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

    '注意: 以下 Sub 过程是 Windows 窗体设计器所必需的 
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenAlbumManagement))
        Me.fbdBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDisplayBigImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShowTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmCloseCurrPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCloseAllPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRestoreAllPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmHideCommand = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_CurrPhotoNum = New System.Windows.Forms.Label()
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPreviewPhotoPage = New System.Windows.Forms.Panel()
        Me.picNextPhotoPage = New System.Windows.Forms.Panel()
        Me.cmMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmMenu
        '
        Me.cmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDisplayBigImage, Me.cmShowTopMost, Me.ToolStripSeparator1, Me.cmCloseCurrPhoto, Me.cmCloseAllPhoto, Me.cmRestoreAllPhoto, Me.ToolStripSeparator2, Me.cmHideCommand, Me.ToolStripSeparator3, Me.cmClose})
        Me.cmMenu.Name = "cmMenu"
        Me.cmMenu.Size = New System.Drawing.Size(260, 176)
        Me.cmMenu.Text = ""
        '
        'cmDisplayBigImage
        '
        Me.cmDisplayBigImage.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmDisplayBigImage.Name = "cmDisplayBigImage"
        Me.cmDisplayBigImage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmDisplayBigImage.Size = New System.Drawing.Size(259, 22)
        Me.cmDisplayBigImage.Text = "显示高清大图"
        '
        'cmShowTopMost
        '
        Me.cmShowTopMost.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.cmShowTopMost.Name = "cmShowTopMost"
        Me.cmShowTopMost.Size = New System.Drawing.Size(259, 22)
        Me.cmShowTopMost.Text = "置顶显示"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'cmCloseCurrPhoto
        '
        Me.cmCloseCurrPhoto.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmCloseCurrPhoto.Name = "cmCloseCurrPhoto"
        Me.cmCloseCurrPhoto.Size = New System.Drawing.Size(259, 22)
        Me.cmCloseCurrPhoto.Text = "关闭当前生命照"
        '
        'cmCloseAllPhoto
        '
        Me.cmCloseAllPhoto.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmCloseAllPhoto.Name = "cmCloseAllPhoto"
        Me.cmCloseAllPhoto.Size = New System.Drawing.Size(259, 22)
        Me.cmCloseAllPhoto.Text = "关闭全部生命照"
        '
        'cmRestoreAllPhoto
        '
        Me.cmRestoreAllPhoto.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmRestoreAllPhoto.Name = "cmRestoreAllPhoto"
        Me.cmRestoreAllPhoto.Size = New System.Drawing.Size(259, 22)
        Me.cmRestoreAllPhoto.Text = "恢复全部隐藏的生命照"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'cmHideCommand
        '
        Me.cmHideCommand.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmHideCommand.Name = "cmHideCommand"
        Me.cmHideCommand.Size = New System.Drawing.Size(259, 22)
        Me.cmHideCommand.Text = "显示/隐藏命令按钮"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(256, 6)
        '
        'cmClose
        '
        Me.cmClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmClose.Image = My.Resources.Resources.AppIcon_38
        Me.cmClose.Name = "cmClose"
        Me.cmClose.Size = New System.Drawing.Size(259, 22)
        Me.cmClose.Text = "关闭整个生命照管理模块    "
        '
        'lbl_CurrPhotoNum
        '
        Me.lbl_CurrPhotoNum.AutoSize = True
        Me.lbl_CurrPhotoNum.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CurrPhotoNum.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_CurrPhotoNum.ForeColor = System.Drawing.Color.Red
        Me.lbl_CurrPhotoNum.Location = New System.Drawing.Point(43, 161)
        Me.lbl_CurrPhotoNum.Name = "lbl_CurrPhotoNum"
        Me.lbl_CurrPhotoNum.Size = New System.Drawing.Size(544, 33)
        Me.lbl_CurrPhotoNum.TabIndex = 1
        Me.lbl_CurrPhotoNum.Text = "0/0"
        Me.lbl_CurrPhotoNum.Visible = False
        '
        'myToolTip
        '
        Me.myToolTip.IsBalloon = True
        Me.myToolTip.ShowAlways = True
        '
        'picPreviewPhotoPage
        '
        Me.picPreviewPhotoPage.BackColor = System.Drawing.Color.Transparent
        Me.picPreviewPhotoPage.BackgroundImage = My.Resources.Resources.AppIcon_97
        Me.picPreviewPhotoPage.Location = New System.Drawing.Point(49, 50)
        Me.picPreviewPhotoPage.Name = "picPreviewPhotoPage"
        Me.picPreviewPhotoPage.Size = New System.Drawing.Size(90, 87)
        Me.picPreviewPhotoPage.TabIndex = 90
        Me.picPreviewPhotoPage.Visible = False
        '
        'picNextPhotoPage
        '
        Me.picNextPhotoPage.BackColor = System.Drawing.Color.Transparent
        Me.picNextPhotoPage.BackgroundImage = My.Resources.Resources.AppIcon_125
        Me.picNextPhotoPage.Location = New System.Drawing.Point(472, 50)
        Me.picNextPhotoPage.Name = "picNextPhotoPage"
        Me.picNextPhotoPage.Size = New System.Drawing.Size(90, 87)
        Me.picNextPhotoPage.TabIndex = 91
        Me.picNextPhotoPage.Visible = False
        '
        'Frm_ScreenAlbumManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(624, 233)
        Me.Controls.Add(Me.picNextPhotoPage)
        Me.Controls.Add(Me.picPreviewPhotoPage)
        Me.Controls.Add(Me.lbl_CurrPhotoNum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_ScreenAlbumManagement"
        Me.Opacity = 0.01R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "屏幕生命照管理模块."
        Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.cmMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbdBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCloseCurrPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRestoreAllPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_CurrPhotoNum As System.Windows.Forms.Label
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmCloseAllPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmHideCommand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShowTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDisplayBigImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picPreviewPhotoPage As System.Windows.Forms.Panel
    Friend WithEvents picNextPhotoPage As System.Windows.Forms.Panel

End Class
