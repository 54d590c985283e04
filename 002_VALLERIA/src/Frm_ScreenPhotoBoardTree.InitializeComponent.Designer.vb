Partial Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenPhotoBoardTree))
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.myPanelPhoto = New System.Windows.Forms.Panel()
        Me.picDongHua_1 = New System.Windows.Forms.Label()
        Me.picDongHua_2 = New System.Windows.Forms.Label()
        Me.picDongHua_3 = New System.Windows.Forms.Label()
        Me.picDongHua_4 = New System.Windows.Forms.Label()
        Me.myPhoto_1 = New System.Windows.Forms.Panel()
        Me.myPhoto_2 = New System.Windows.Forms.Panel()
        Me.myPhoto_3 = New System.Windows.Forms.Panel()
        Me.myPhoto_4 = New System.Windows.Forms.Panel()
        Me.myPhoto_5 = New System.Windows.Forms.Panel()
        Me.myPhoto_6 = New System.Windows.Forms.Panel()
        Me.myPhoto_7 = New System.Windows.Forms.Panel()
        Me.myPhoto_8 = New System.Windows.Forms.Panel()
        Me.myPhoto_9 = New System.Windows.Forms.Panel()
        Me.myPhoto_10 = New System.Windows.Forms.Panel()
        Me.myPhoto_11 = New System.Windows.Forms.Panel()
        Me.picDongHua_5 = New System.Windows.Forms.Label()
        Me.fbdBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmShowTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmStartAnimalMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmStartFloatXiaoShiJianImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmStartFloatHeart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.myPanelPhoto.SuspendLayout()
        Me.cmMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'myTimer
        '
        Me.myTimer.Interval = 500
        '
        'myPanelPhoto
        '
        Me.myPanelPhoto.BackColor = System.Drawing.Color.Transparent
        Me.myPanelPhoto.BackgroundImage = My.Resources.PhotoBoard_02
        Me.myPanelPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPanelPhoto.Controls.Add(Me.picDongHua_1)
        Me.myPanelPhoto.Controls.Add(Me.picDongHua_2)
        Me.myPanelPhoto.Controls.Add(Me.picDongHua_3)
        Me.myPanelPhoto.Controls.Add(Me.picDongHua_4)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_1)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_2)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_3)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_4)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_5)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_6)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_7)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_8)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_9)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_10)
        Me.myPanelPhoto.Controls.Add(Me.myPhoto_11)
        Me.myPanelPhoto.Controls.Add(Me.picDongHua_5)
        Me.myPanelPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myPanelPhoto.Location = New System.Drawing.Point(0, 0)
        Me.myPanelPhoto.Margin = New System.Windows.Forms.Padding(0)
        Me.myPanelPhoto.Name = ProtectedStrings.Decoder.GetString(712106)
        Me.myPanelPhoto.Size = New System.Drawing.Size(600, 500)
        Me.myPanelPhoto.TabIndex = 134
        Me.myPanelPhoto.Visible = False
        '
        'picDongHua_1
        '
        Me.picDongHua_1.Location = New System.Drawing.Point(484, 12)
        Me.picDongHua_1.Name = ProtectedStrings.Decoder.GetString(712134)
        Me.picDongHua_1.Size = New System.Drawing.Size(70, 80)
        Me.picDongHua_1.TabIndex = 166
        '
        'picDongHua_2
        '
        Me.picDongHua_2.Location = New System.Drawing.Point(345, 18)
        Me.picDongHua_2.Name = ProtectedStrings.Decoder.GetString(712162)
        Me.picDongHua_2.Size = New System.Drawing.Size(36, 42)
        Me.picDongHua_2.TabIndex = 165
        '
        'picDongHua_3
        '
        Me.picDongHua_3.Location = New System.Drawing.Point(297, 165)
        Me.picDongHua_3.Name = ProtectedStrings.Decoder.GetString(712190)
        Me.picDongHua_3.Size = New System.Drawing.Size(111, 67)
        Me.picDongHua_3.TabIndex = 164
        '
        'picDongHua_4
        '
        Me.picDongHua_4.Location = New System.Drawing.Point(141, 162)
        Me.picDongHua_4.Name = ProtectedStrings.Decoder.GetString(712218)
        Me.picDongHua_4.Size = New System.Drawing.Size(115, 115)
        Me.picDongHua_4.TabIndex = 163
        '
        'myPhoto_1
        '
        Me.myPhoto_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_1.Location = New System.Drawing.Point(409, 141)
        Me.myPhoto_1.Name = ProtectedStrings.Decoder.GetString(712246)
        Me.myPhoto_1.Size = New System.Drawing.Size(46, 28)
        Me.myPhoto_1.TabIndex = 162
        '
        'myPhoto_2
        '
        Me.myPhoto_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_2.Location = New System.Drawing.Point(561, 107)
        Me.myPhoto_2.Name = ProtectedStrings.Decoder.GetString(712268)
        Me.myPhoto_2.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_2.TabIndex = 161
        '
        'myPhoto_3
        '
        Me.myPhoto_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_3.Location = New System.Drawing.Point(311, 59)
        Me.myPhoto_3.Name = ProtectedStrings.Decoder.GetString(712292)
        Me.myPhoto_3.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_3.TabIndex = 159
        '
        'myPhoto_4
        '
        Me.myPhoto_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_4.Location = New System.Drawing.Point(247, 182)
        Me.myPhoto_4.Name = ProtectedStrings.Decoder.GetString(712316)
        Me.myPhoto_4.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_4.TabIndex = 158
        '
        'myPhoto_5
        '
        Me.myPhoto_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_5.Location = New System.Drawing.Point(131, 111)
        Me.myPhoto_5.Name = ProtectedStrings.Decoder.GetString(712338)
        Me.myPhoto_5.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_5.TabIndex = 157
        '
        'myPhoto_6
        '
        Me.myPhoto_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_6.Location = New System.Drawing.Point(86, 189)
        Me.myPhoto_6.Name = ProtectedStrings.Decoder.GetString(712360)
        Me.myPhoto_6.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_6.TabIndex = 156
        '
        'myPhoto_7
        '
        Me.myPhoto_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_7.Location = New System.Drawing.Point(545, 273)
        Me.myPhoto_7.Name = ProtectedStrings.Decoder.GetString(712382)
        Me.myPhoto_7.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_7.TabIndex = 155
        '
        'myPhoto_8
        '
        Me.myPhoto_8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_8.Location = New System.Drawing.Point(230, 257)
        Me.myPhoto_8.Name = ProtectedStrings.Decoder.GetString(712404)
        Me.myPhoto_8.Size = New System.Drawing.Size(46, 28)
        Me.myPhoto_8.TabIndex = 154
        '
        'myPhoto_9
        '
        Me.myPhoto_9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_9.Location = New System.Drawing.Point(482, 237)
        Me.myPhoto_9.Name = ProtectedStrings.Decoder.GetString(712426)
        Me.myPhoto_9.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_9.TabIndex = 153
        '
        'myPhoto_10
        '
        Me.myPhoto_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_10.Location = New System.Drawing.Point(366, 261)
        Me.myPhoto_10.Name = ProtectedStrings.Decoder.GetString(712448)
        Me.myPhoto_10.Size = New System.Drawing.Size(31, 41)
        Me.myPhoto_10.TabIndex = 152
        '
        'myPhoto_11
        '
        Me.myPhoto_11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.myPhoto_11.Location = New System.Drawing.Point(455, 330)
        Me.myPhoto_11.Name = ProtectedStrings.Decoder.GetString(712470)
        Me.myPhoto_11.Size = New System.Drawing.Size(46, 28)
        Me.myPhoto_11.TabIndex = 151
        '
        'picDongHua_5
        '
        Me.picDongHua_5.Location = New System.Drawing.Point(39, 330)
        Me.picDongHua_5.Name = ProtectedStrings.Decoder.GetString(712492)
        Me.picDongHua_5.Size = New System.Drawing.Size(124, 150)
        Me.picDongHua_5.TabIndex = 150
        '
        'cmMenu
        '
        Me.cmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmShowTopMost, Me.ToolStripSeparator1, Me.cmStartAnimalMove, Me.cmStartFloatXiaoShiJianImage, Me.cmStartFloatHeart, Me.ToolStripSeparator2, Me.cmClose})
        Me.cmMenu.Name = ProtectedStrings.Decoder.GetString(712520)
        Me.cmMenu.Size = New System.Drawing.Size(158, 126)
        Me.cmMenu.Text = ProtectedStrings.Decoder.GetString(712554)
        '
        'cmShowTopMost
        '
        Me.cmShowTopMost.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712566), 9.0!)
        Me.cmShowTopMost.Name = ProtectedStrings.Decoder.GetString(712574)
        Me.cmShowTopMost.Size = New System.Drawing.Size(157, 22)
        Me.cmShowTopMost.Text = ProtectedStrings.Decoder.GetString(712604)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ProtectedStrings.Decoder.GetString(712622)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(154, 6)
        '
        'cmStartAnimalMove
        '
        Me.cmStartAnimalMove.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712664), 9.0!)
        Me.cmStartAnimalMove.Name = ProtectedStrings.Decoder.GetString(712672)
        Me.cmStartAnimalMove.Size = New System.Drawing.Size(157, 22)
        Me.cmStartAnimalMove.Text = ProtectedStrings.Decoder.GetString(712710)
        '
        'cmStartFloatXiaoShiJianImage
        '
        Me.cmStartFloatXiaoShiJianImage.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712728), 9.0!)
        Me.cmStartFloatXiaoShiJianImage.Name = ProtectedStrings.Decoder.GetString(712736)
        Me.cmStartFloatXiaoShiJianImage.Size = New System.Drawing.Size(157, 22)
        Me.cmStartFloatXiaoShiJianImage.Text = ProtectedStrings.Decoder.GetString(712796)
        '
        'cmStartFloatHeart
        '
        Me.cmStartFloatHeart.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712814), 9.0!)
        Me.cmStartFloatHeart.Name = ProtectedStrings.Decoder.GetString(712822)
        Me.cmStartFloatHeart.Size = New System.Drawing.Size(157, 22)
        Me.cmStartFloatHeart.Text = ProtectedStrings.Decoder.GetString(712860)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ProtectedStrings.Decoder.GetString(712878)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(154, 6)
        '
        'cmClose
        '
        Me.cmClose.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712920), 9.0!)
        Me.cmClose.Image = CType(My.Resources.AppIcon_38, System.Drawing.Image)
        Me.cmClose.Name = ProtectedStrings.Decoder.GetString(712928)
        Me.cmClose.Size = New System.Drawing.Size(157, 22)
        Me.cmClose.Text = ProtectedStrings.Decoder.GetString(712946)
        '
        'Frm_ScreenPhotoBoardTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(600, 500)
        Me.ContextMenuStrip = Me.cmMenu
        Me.ControlBox = False
        Me.Controls.Add(Me.myPanelPhoto)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject(ProtectedStrings.Decoder.GetString(712958)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ProtectedStrings.Decoder.GetString(712982)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = ProtectedStrings.Decoder.GetString(713034)
        Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
        Me.myPanelPhoto.ResumeLayout(False)
        Me.cmMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
