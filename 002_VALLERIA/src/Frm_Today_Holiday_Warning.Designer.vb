<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Today_Holiday_Warning
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Today_Holiday_Warning))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.BackgroundSound = New AxWMPLib.AxWindowsMediaPlayer()
        Me.LabelTip = New System.Windows.Forms.Label()
        Me.cbIKnowTodayHoliday = New System.Windows.Forms.CheckBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.BackgroundSound)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTip)
        Me.SplitContainer1.Panel1MinSize = 15
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbIKnowTodayHoliday)
        Me.SplitContainer1.Size = New System.Drawing.Size(317, 47)
        Me.SplitContainer1.SplitterDistance = 21
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'BackgroundSound
        '
        Me.BackgroundSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundSound.Enabled = True
        Me.BackgroundSound.Location = New System.Drawing.Point(31, 0)
        Me.BackgroundSound.Name = "BackgroundSound"
        Me.BackgroundSound.OcxState = CType(resources.GetObject("BackgroundSound.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BackgroundSound.Size = New System.Drawing.Size(286, 21)
        Me.BackgroundSound.TabIndex = 24
        Me.BackgroundSound.Visible = False
        '
        'LabelTip
        '
        Me.LabelTip.AutoSize = True
        Me.LabelTip.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelTip.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelTip.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelTip.Location = New System.Drawing.Point(0, 0)
        Me.LabelTip.Name = "LabelTip"
        Me.LabelTip.Size = New System.Drawing.Size(31, 12)
        Me.LabelTip.TabIndex = 23
        Me.LabelTip.Text = "提示:"
        Me.LabelTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbIKnowTodayHoliday
        '
        Me.cbIKnowTodayHoliday.AutoSize = True
        Me.cbIKnowTodayHoliday.Location = New System.Drawing.Point(152, 6)
        Me.cbIKnowTodayHoliday.Name = "cbIKnowTodayHoliday"
        Me.cbIKnowTodayHoliday.Size = New System.Drawing.Size(156, 16)
        Me.cbIKnowTodayHoliday.TabIndex = 23
        Me.cbIKnowTodayHoliday.Text = "今天是"
        Me.cbIKnowTodayHoliday.UseVisualStyleBackColor = True
        '
        'Frm_Today_Holiday_Warning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.ClientSize = New System.Drawing.Size(317, 47)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Today_Holiday_Warning"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "郑重提示"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelTip As System.Windows.Forms.Label
    Friend WithEvents cbIKnowTodayHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer
End Class
