Partial Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenPhotoBoardTree))
        Me.TimerBoard = New System.Windows.Forms.Timer(Me.components)
        Me.PanelBoard = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuBoard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelBoard.SuspendLayout()
        Me.ContextMenuBoard.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerBoard
        '
        Me.TimerBoard.Interval = 500
        '
        'PanelBoard
        '
        Me.PanelBoard.BackColor = System.Drawing.Color.Transparent
        Me.PanelBoard.BackgroundImage = My.Resources.PhotoBoard_02
        Me.PanelBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelBoard.Controls.Add(Me.Label1)
        Me.PanelBoard.Controls.Add(Me.Label2)
        Me.PanelBoard.Controls.Add(Me.Label3)
        Me.PanelBoard.Controls.Add(Me.Label4)
        Me.PanelBoard.Controls.Add(Me.Panel1)
        Me.PanelBoard.Controls.Add(Me.Panel2)
        Me.PanelBoard.Controls.Add(Me.Panel3)
        Me.PanelBoard.Controls.Add(Me.Panel4)
        Me.PanelBoard.Controls.Add(Me.Panel5)
        Me.PanelBoard.Controls.Add(Me.Panel6)
        Me.PanelBoard.Controls.Add(Me.Panel7)
        Me.PanelBoard.Controls.Add(Me.Panel8)
        Me.PanelBoard.Controls.Add(Me.Panel9)
        Me.PanelBoard.Controls.Add(Me.Panel10)
        Me.PanelBoard.Controls.Add(Me.Panel11)
        Me.PanelBoard.Controls.Add(Me.Label5)
        Me.PanelBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBoard.Location = New System.Drawing.Point(0, 0)
        Me.PanelBoard.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBoard.Name = ProtectedStrings.Decoder.GetString(712106)
        Me.PanelBoard.Size = New System.Drawing.Size(600, 500)
        Me.PanelBoard.TabIndex = 134
        Me.PanelBoard.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(484, 12)
        Me.Label1.Name = ProtectedStrings.Decoder.GetString(712134)
        Me.Label1.Size = New System.Drawing.Size(70, 80)
        Me.Label1.TabIndex = 166
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(345, 18)
        Me.Label2.Name = ProtectedStrings.Decoder.GetString(712162)
        Me.Label2.Size = New System.Drawing.Size(36, 42)
        Me.Label2.TabIndex = 165
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(297, 165)
        Me.Label3.Name = ProtectedStrings.Decoder.GetString(712190)
        Me.Label3.Size = New System.Drawing.Size(111, 67)
        Me.Label3.TabIndex = 164
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(141, 162)
        Me.Label4.Name = ProtectedStrings.Decoder.GetString(712218)
        Me.Label4.Size = New System.Drawing.Size(115, 115)
        Me.Label4.TabIndex = 163
        '
        'Panel1
        '
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Location = New System.Drawing.Point(409, 141)
        Me.Panel1.Name = ProtectedStrings.Decoder.GetString(712246)
        Me.Panel1.Size = New System.Drawing.Size(46, 28)
        Me.Panel1.TabIndex = 162
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Location = New System.Drawing.Point(561, 107)
        Me.Panel2.Name = ProtectedStrings.Decoder.GetString(712268)
        Me.Panel2.Size = New System.Drawing.Size(31, 41)
        Me.Panel2.TabIndex = 161
        '
        'Panel3
        '
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Location = New System.Drawing.Point(311, 59)
        Me.Panel3.Name = ProtectedStrings.Decoder.GetString(712292)
        Me.Panel3.Size = New System.Drawing.Size(31, 41)
        Me.Panel3.TabIndex = 159
        '
        'Panel4
        '
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(247, 182)
        Me.Panel4.Name = ProtectedStrings.Decoder.GetString(712316)
        Me.Panel4.Size = New System.Drawing.Size(31, 41)
        Me.Panel4.TabIndex = 158
        '
        'Panel5
        '
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Location = New System.Drawing.Point(131, 111)
        Me.Panel5.Name = ProtectedStrings.Decoder.GetString(712338)
        Me.Panel5.Size = New System.Drawing.Size(31, 41)
        Me.Panel5.TabIndex = 157
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Location = New System.Drawing.Point(86, 189)
        Me.Panel6.Name = ProtectedStrings.Decoder.GetString(712360)
        Me.Panel6.Size = New System.Drawing.Size(31, 41)
        Me.Panel6.TabIndex = 156
        '
        'Panel7
        '
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Location = New System.Drawing.Point(545, 273)
        Me.Panel7.Name = ProtectedStrings.Decoder.GetString(712382)
        Me.Panel7.Size = New System.Drawing.Size(31, 41)
        Me.Panel7.TabIndex = 155
        '
        'Panel8
        '
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Location = New System.Drawing.Point(230, 257)
        Me.Panel8.Name = ProtectedStrings.Decoder.GetString(712404)
        Me.Panel8.Size = New System.Drawing.Size(46, 28)
        Me.Panel8.TabIndex = 154
        '
        'Panel9
        '
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Location = New System.Drawing.Point(482, 237)
        Me.Panel9.Name = ProtectedStrings.Decoder.GetString(712426)
        Me.Panel9.Size = New System.Drawing.Size(31, 41)
        Me.Panel9.TabIndex = 153
        '
        'Panel10
        '
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel10.Location = New System.Drawing.Point(366, 261)
        Me.Panel10.Name = ProtectedStrings.Decoder.GetString(712448)
        Me.Panel10.Size = New System.Drawing.Size(31, 41)
        Me.Panel10.TabIndex = 152
        '
        'Panel11
        '
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.Location = New System.Drawing.Point(455, 330)
        Me.Panel11.Name = ProtectedStrings.Decoder.GetString(712470)
        Me.Panel11.Size = New System.Drawing.Size(46, 28)
        Me.Panel11.TabIndex = 151
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(39, 330)
        Me.Label5.Name = ProtectedStrings.Decoder.GetString(712492)
        Me.Label5.Size = New System.Drawing.Size(124, 150)
        Me.Label5.TabIndex = 150
        '
        'ContextMenuBoard
        '
        Me.ContextMenuBoard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem5})
        Me.ContextMenuBoard.Name = ProtectedStrings.Decoder.GetString(712520)
        Me.ContextMenuBoard.Size = New System.Drawing.Size(158, 126)
        Me.ContextMenuBoard.Text = ProtectedStrings.Decoder.GetString(712554)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712566), 9.0!)
        Me.ToolStripMenuItem1.Name = ProtectedStrings.Decoder.GetString(712574)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripMenuItem1.Text = ProtectedStrings.Decoder.GetString(712604)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ProtectedStrings.Decoder.GetString(712622)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(154, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712664), 9.0!)
        Me.ToolStripMenuItem2.Name = ProtectedStrings.Decoder.GetString(712672)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripMenuItem2.Text = ProtectedStrings.Decoder.GetString(712710)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712728), 9.0!)
        Me.ToolStripMenuItem3.Name = ProtectedStrings.Decoder.GetString(712736)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripMenuItem3.Text = ProtectedStrings.Decoder.GetString(712796)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712814), 9.0!)
        Me.ToolStripMenuItem4.Name = ProtectedStrings.Decoder.GetString(712822)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripMenuItem4.Text = ProtectedStrings.Decoder.GetString(712860)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ProtectedStrings.Decoder.GetString(712878)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(154, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font(ProtectedStrings.Decoder.GetString(712920), 9.0!)
        Me.ToolStripMenuItem5.Image = CType(My.Resources.AppIcon_38, System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = ProtectedStrings.Decoder.GetString(712928)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripMenuItem5.Text = ProtectedStrings.Decoder.GetString(712946)
        '
        'Frm_ScreenPhotoBoardTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(600, 500)
        Me.ContextMenuStrip = Me.ContextMenuBoard
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelBoard)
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
        Me.PanelBoard.ResumeLayout(False)
        Me.ContextMenuBoard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
