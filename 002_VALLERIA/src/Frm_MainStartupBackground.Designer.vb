<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MainStartupBackground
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MainStartupBackground))
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picQianJing = New System.Windows.Forms.PictureBox()
        Me.txtStatus = New System.Windows.Forms.Label()
        CType(Me.picQianJing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myTimer
        '
        '
        'myToolTip
        '
        Me.myToolTip.AutoPopDelay = 10000
        Me.myToolTip.InitialDelay = 500
        Me.myToolTip.IsBalloon = True
        Me.myToolTip.ReshowDelay = 100
        Me.myToolTip.ShowAlways = True
        '
        'picQianJing
        '
        Me.picQianJing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picQianJing.Image = Global.VALLERIA.My.Resources.Resources.AppBackImg_17
        Me.picQianJing.Location = New System.Drawing.Point(0, 0)
        Me.picQianJing.Name = "picQianJing"
        Me.picQianJing.Size = New System.Drawing.Size(500, 350)
        Me.picQianJing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picQianJing.TabIndex = 9
        Me.picQianJing.TabStop = False
        Me.myToolTip.SetToolTip(Me.picQianJing, "")
        '
        'txtStatus
        '
        Me.txtStatus.AutoSize = True
        Me.txtStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtStatus.Font = New System.Drawing.Font("", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtStatus.ForeColor = System.Drawing.Color.Brown
        Me.txtStatus.Location = New System.Drawing.Point(92, 242)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(76, 14)
        Me.txtStatus.TabIndex = 2
        Me.txtStatus.Text = ""
        Me.myToolTip.SetToolTip(Me.txtStatus, "")
        '
        'Frm_MainStartupBackground
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(500, 350)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.picQianJing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Startup"
        Me.Opacity = 0.95R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.myToolTip.SetToolTip(Me, "")
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        CType(Me.picQianJing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents myTimer As System.Windows.Forms.Timer
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents picQianJing As System.Windows.Forms.PictureBox
    Friend WithEvents txtStatus As System.Windows.Forms.Label
End Class
