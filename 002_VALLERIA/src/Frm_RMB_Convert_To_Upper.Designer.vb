<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RMB_Convert_To_Upper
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RMB_Convert_To_Upper))
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.gbRMB = New System.Windows.Forms.GroupBox()
        Me.btnNumber = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAmtConverted = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.gbRMB.SuspendLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(252, 188)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 4
        Me.CmdClear.Text = "清除(&C)"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'gbRMB
        '
        Me.gbRMB.Controls.Add(Me.btnNumber)
        Me.gbRMB.Controls.Add(Me.Label2)
        Me.gbRMB.Controls.Add(Me.txtAmtConverted)
        Me.gbRMB.Controls.Add(Me.Label1)
        Me.gbRMB.Controls.Add(Me.txtAmt)
        Me.gbRMB.Location = New System.Drawing.Point(16, 12)
        Me.gbRMB.Name = "gbRMB"
        Me.gbRMB.Size = New System.Drawing.Size(384, 164)
        Me.gbRMB.TabIndex = 6
        Me.gbRMB.TabStop = False
        Me.gbRMB.Text = ""
        '
        'btnNumber
        '
        Me.btnNumber.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber.Location = New System.Drawing.Point(346, 53)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber.TabIndex = 188
        Me.btnNumber.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "大写金额："
        '
        'txtAmtConverted
        '
        Me.txtAmtConverted.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAmtConverted.Location = New System.Drawing.Point(35, 111)
        Me.txtAmtConverted.Name = "txtAmtConverted"
        Me.txtAmtConverted.ReadOnly = True
        Me.txtAmtConverted.Size = New System.Drawing.Size(308, 29)
        Me.txtAmtConverted.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "输入或选择小写金额"
        '
        'txtAmt
        '
        Me.txtAmt.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAmt.Location = New System.Drawing.Point(35, 47)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(308, 29)
        Me.txtAmt.TabIndex = 1
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(322, 188)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "关闭(&E)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Frm_RMB_Convert_To_Upper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 223)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.gbRMB)
        Me.Controls.Add(Me.CmdClear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_RMB_Convert_To_Upper"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "人民币大小写"
        Me.gbRMB.ResumeLayout(False)
        Me.gbRMB.PerformLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents gbRMB As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmtConverted As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
End Class
