<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Payout_Input_Tip
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALLERIA.Frm_Payout_Input_Tip))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.CmdInputNow = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDisplayInfo = New System.Windows.Forms.Label()
        Me.cbIKnow = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(272, 145)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 1
        Me.CmdConfirm.Text = "我知道了"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'CmdInputNow
        '
        Me.CmdInputNow.Location = New System.Drawing.Point(189, 145)
        Me.CmdInputNow.Name = "CmdInputNow"
        Me.CmdInputNow.Size = New System.Drawing.Size(77, 24)
        Me.CmdInputNow.TabIndex = 2
        Me.CmdInputNow.Text = "立刻填写"
        Me.CmdInputNow.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDisplayInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 97)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "助手信息"
        '
        'txtDisplayInfo
        '
        Me.txtDisplayInfo.AutoSize = True
        Me.txtDisplayInfo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDisplayInfo.ForeColor = System.Drawing.Color.Red
        Me.txtDisplayInfo.Location = New System.Drawing.Point(26, 25)
        Me.txtDisplayInfo.Name = "txtDisplayInfo"
        Me.txtDisplayInfo.Size = New System.Drawing.Size(47, 12)
        Me.txtDisplayInfo.TabIndex = 1
        Me.txtDisplayInfo.Text = "Label2"
        '
        'cbIKnow
        '
        Me.cbIKnow.AutoSize = True
        Me.cbIKnow.Location = New System.Drawing.Point(31, 119)
        Me.cbIKnow.Name = "cbIKnow"
        Me.cbIKnow.Size = New System.Drawing.Size(180, 16)
        Me.cbIKnow.TabIndex = 11
        Me.cbIKnow.Text = "我知道了, 以后不再提示"
        Me.cbIKnow.UseVisualStyleBackColor = True
        '
        'Frm_Payout_Input_Tip
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(359, 178)
        Me.Controls.Add(Me.cbIKnow)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdInputNow)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Payout_Input_Tip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "支出录入提示"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdInputNow As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDisplayInfo As System.Windows.Forms.Label
    Friend WithEvents cbIKnow As System.Windows.Forms.CheckBox
End Class
