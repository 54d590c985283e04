<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DiaryDataOut
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DiaryDataOut))
        Me.CmdOut = New System.Windows.Forms.Button
        Me.CmdClose = New System.Windows.Forms.Button
        Me.nudSYear = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudEYear = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbDisp = New System.Windows.Forms.Label
        Me.lbDisp_1 = New System.Windows.Forms.Label
        CType(Me.nudSYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdOut
        '
        Me.CmdOut.Location = New System.Drawing.Point(94, 78)
        Me.CmdOut.Name = "CmdOut"
        Me.CmdOut.Size = New System.Drawing.Size(64, 24)
        Me.CmdOut.TabIndex = 3
        Me.CmdOut.Text = "出力"
        Me.CmdOut.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(166, 78)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "閉じる"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'nudSYear
        '
        Me.nudSYear.Location = New System.Drawing.Point(66, 12)
        Me.nudSYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudSYear.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.nudSYear.Name = "nudSYear"
        Me.nudSYear.Size = New System.Drawing.Size(73, 21)
        Me.nudSYear.TabIndex = 1
        Me.nudSYear.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 17)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "開始年"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudEYear
        '
        Me.nudEYear.Location = New System.Drawing.Point(66, 41)
        Me.nudEYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudEYear.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.nudEYear.Name = "nudEYear"
        Me.nudEYear.Size = New System.Drawing.Size(73, 21)
        Me.nudEYear.TabIndex = 2
        Me.nudEYear.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "終了年"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Location = New System.Drawing.Point(145, 16)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(77, 12)
        Me.lbDisp.TabIndex = 66
        Me.lbDisp.Text = "元号に対応する"
        Me.lbDisp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDisp_1
        '
        Me.lbDisp_1.AutoSize = True
        Me.lbDisp_1.Location = New System.Drawing.Point(145, 45)
        Me.lbDisp_1.Name = "lbDisp_1"
        Me.lbDisp_1.Size = New System.Drawing.Size(77, 12)
        Me.lbDisp_1.TabIndex = 67
        Me.lbDisp_1.Text = "元号に対応する"
        Me.lbDisp_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_DiaryDataOut
        '
        Me.AcceptButton = Me.CmdOut
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 111)
        Me.Controls.Add(Me.lbDisp_1)
        Me.Controls.Add(Me.lbDisp)
        Me.Controls.Add(Me.nudEYear)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudSYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdOut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DiaryDataOut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "職員カレンダーデータ出力"
        CType(Me.nudSYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdOut As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents nudSYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudEYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents lbDisp_1 As System.Windows.Forms.Label
End Class
