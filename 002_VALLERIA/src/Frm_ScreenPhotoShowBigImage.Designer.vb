<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenPhotoShowBigImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenPhotoShowBigImage))
        Me.myPanel = New System.Windows.Forms.Panel()
        Me.lblBiLiText = New System.Windows.Forms.Label()
        Me.myPictureBox = New System.Windows.Forms.PictureBox()
        Me.cmViewPhoto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmSuoFang = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuoFang_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRotate = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPictureBox = New System.Windows.Forms.PictureBox()
        Me.myImgSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.myPanel.SuspendLayout()
        CType(Me.myPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmViewPhoto.SuspendLayout()
        CType(Me.btnPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myPanel
        '
        Me.myPanel.BackColor = System.Drawing.Color.Transparent
        Me.myPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPanel.Controls.Add(Me.lblBiLiText)
        Me.myPanel.Controls.Add(Me.myPictureBox)
        Me.myPanel.Location = New System.Drawing.Point(33, 56)
        Me.myPanel.Name = "myPanel"
        Me.myPanel.Size = New System.Drawing.Size(208, 204)
        Me.myPanel.TabIndex = 0
        Me.myPanel.Visible = False
        '
        'lblBiLiText
        '
        Me.lblBiLiText.BackColor = System.Drawing.Color.Gray
        Me.lblBiLiText.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblBiLiText.ForeColor = System.Drawing.Color.White
        Me.lblBiLiText.Location = New System.Drawing.Point(54, 71)
        Me.lblBiLiText.Name = "lblBiLiText"
        Me.lblBiLiText.Size = New System.Drawing.Size(77, 32)
        Me.lblBiLiText.TabIndex = 7
        Me.lblBiLiText.Text = "123%"
        Me.lblBiLiText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'myPictureBox
        '
        Me.myPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.myPictureBox.Name = "myPictureBox"
        Me.myPictureBox.Size = New System.Drawing.Size(208, 204)
        Me.myPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.myPictureBox.TabIndex = 1
        Me.myPictureBox.TabStop = False
        Me.myPictureBox.Visible = False
        '
        'cmViewPhoto
        '
        Me.cmViewPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cmViewPhoto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSuoFang, Me.cmSaveAs, Me.cmRotate, Me.cmClose})
        Me.cmViewPhoto.Name = "cmViewPhoto"
        Me.cmViewPhoto.Size = New System.Drawing.Size(162, 92)
        Me.cmViewPhoto.Text = ""
        '
        'cmSuoFang
        '
        Me.cmSuoFang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSuoFang_1, Me.cmSuoFang_2, Me.cmSuoFang_3, Me.cmSuoFang_4, Me.cmSuoFang_5, Me.cmSuoFang_6, Me.cmSuoFang_7})
        Me.cmSuoFang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmSuoFang.Name = "cmSuoFang"
        Me.cmSuoFang.Size = New System.Drawing.Size(161, 22)
        Me.cmSuoFang.Text = "缩放"
        '
        'cmSuoFang_1
        '
        Me.cmSuoFang_1.Name = "cmSuoFang_1"
        Me.cmSuoFang_1.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_1.Text = "适合"
        '
        'cmSuoFang_2
        '
        Me.cmSuoFang_2.Name = "cmSuoFang_2"
        Me.cmSuoFang_2.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_2.Text = "50%"
        '
        'cmSuoFang_3
        '
        Me.cmSuoFang_3.Name = "cmSuoFang_3"
        Me.cmSuoFang_3.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_3.Text = "80%"
        '
        'cmSuoFang_4
        '
        Me.cmSuoFang_4.Name = "cmSuoFang_4"
        Me.cmSuoFang_4.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_4.Text = "100%"
        '
        'cmSuoFang_5
        '
        Me.cmSuoFang_5.Name = "cmSuoFang_5"
        Me.cmSuoFang_5.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_5.Text = "150%"
        '
        'cmSuoFang_6
        '
        Me.cmSuoFang_6.Name = "cmSuoFang_6"
        Me.cmSuoFang_6.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_6.Text = "200%"
        '
        'cmSuoFang_7
        '
        Me.cmSuoFang_7.Name = "cmSuoFang_7"
        Me.cmSuoFang_7.Size = New System.Drawing.Size(94, 22)
        Me.cmSuoFang_7.Text = "400%"
        '
        'cmSaveAs
        '
        Me.cmSaveAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmSaveAs.Name = "cmSaveAs"
        Me.cmSaveAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.cmSaveAs.Size = New System.Drawing.Size(161, 22)
        Me.cmSaveAs.Text = "另存为"
        '
        'cmRotate
        '
        Me.cmRotate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmRotate.Name = "cmRotate"
        Me.cmRotate.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.cmRotate.Size = New System.Drawing.Size(161, 22)
        Me.cmRotate.Text = "旋转"
        '
        'cmClose
        '
        Me.cmClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmClose.Name = "cmClose"
        Me.cmClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.cmClose.Size = New System.Drawing.Size(161, 22)
        Me.cmClose.Text = "退出"
        '
        'btnPictureBox
        '
        Me.btnPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPictureBox.Image = My.Resources.AppBackImg_15
        Me.btnPictureBox.Location = New System.Drawing.Point(221, 33)
        Me.btnPictureBox.Name = "btnPictureBox"
        Me.btnPictureBox.Size = New System.Drawing.Size(45, 45)
        Me.btnPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btnPictureBox.TabIndex = 5
        Me.btnPictureBox.TabStop = False
        Me.btnPictureBox.Visible = False
        '
        'Frm_ScreenPhotoShowBigImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.ContextMenuStrip = Me.cmViewPhoto
        Me.Controls.Add(Me.btnPictureBox)
        Me.Controls.Add(Me.myPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ScreenPhotoShowBigImage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查看图片"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.myPanel.ResumeLayout(False)
        CType(Me.myPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmViewPhoto.ResumeLayout(False)
        CType(Me.btnPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myPanel As System.Windows.Forms.Panel
    Friend WithEvents myPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblBiLiText As System.Windows.Forms.Label
    Friend WithEvents cmViewPhoto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmSuoFang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSuoFang_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myImgSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmRotate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSaveAs As System.Windows.Forms.ToolStripMenuItem
End Class
