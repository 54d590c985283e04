<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Personnel_Tax_Caculate
    Inherits System.Windows.Forms.Form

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Personnel_Tax_Caculate))
        Me.scMain = New System.Windows.Forms.SplitContainer()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtPersonTaxType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIncomeAmt = New System.Windows.Forms.TextBox()
        Me.btnNumber = New System.Windows.Forms.PictureBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.lblInsure = New System.Windows.Forms.Label()
        Me.txtInsuranceAmt = New System.Windows.Forms.TextBox()
        Me.btnNumber1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTaxStartAmt = New System.Windows.Forms.TextBox()
        Me.btnNumber2 = New System.Windows.Forms.PictureBox()
        Me.TableLine1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbCaculateDetail = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRatepayingAmt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAdaptiveTaxRate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFastCalcAmt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTaxAmt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIncomeAfterTax = New System.Windows.Forms.TextBox()
        Me.LabelBigNum = New System.Windows.Forms.Label()
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.cmdFoldPanel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCaculateDetail.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scMain
        '
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scMain.IsSplitterFixed = True
        Me.scMain.Location = New System.Drawing.Point(0, 0)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.LabelSubject)
        Me.scMain.Panel1.Controls.Add(Me.txtPersonTaxType)
        Me.scMain.Panel1.Controls.Add(Me.Label1)
        Me.scMain.Panel1.Controls.Add(Me.txtIncomeAmt)
        Me.scMain.Panel1.Controls.Add(Me.btnNumber)
        Me.scMain.Panel1.Controls.Add(Me.LabelIsEnabled)
        Me.scMain.Panel1.Controls.Add(Me.lblInsure)
        Me.scMain.Panel1.Controls.Add(Me.txtInsuranceAmt)
        Me.scMain.Panel1.Controls.Add(Me.btnNumber1)
        Me.scMain.Panel1.Controls.Add(Me.Label2)
        Me.scMain.Panel1.Controls.Add(Me.txtTaxStartAmt)
        Me.scMain.Panel1.Controls.Add(Me.btnNumber2)
        Me.scMain.Panel1.Controls.Add(Me.TableLine1)
        Me.scMain.Panel1.Controls.Add(Me.gbCaculateDetail)
        Me.scMain.Panel1.Controls.Add(Me.LabelBigNum)
        Me.scMain.Panel1.Controls.Add(Me.CmdConfirm)
        Me.scMain.Panel1.Controls.Add(Me.CmdClear)
        Me.scMain.Panel1.Controls.Add(Me.CmdClose)
        Me.scMain.Panel1.Controls.Add(Me.cmdFoldPanel)
        Me.scMain.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.DataView)
        Me.scMain.Panel2.Controls.Add(Me.rtbDataView)
        Me.scMain.Size = New System.Drawing.Size(516, 491)
        Me.scMain.SplitterDistance = 269
        Me.scMain.TabIndex = 0
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(12, 15)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(84, 20)
        Me.LabelSubject.TabIndex = 20
        Me.LabelSubject.Text = "计税项目："
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPersonTaxType
        '
        Me.txtPersonTaxType.FormattingEnabled = True
        Me.txtPersonTaxType.Location = New System.Drawing.Point(100, 15)
        Me.txtPersonTaxType.Name = "txtPersonTaxType"
        Me.txtPersonTaxType.Size = New System.Drawing.Size(300, 20)
        Me.txtPersonTaxType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "收入金额："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncomeAmt
        '
        Me.txtIncomeAmt.Location = New System.Drawing.Point(100, 44)
        Me.txtIncomeAmt.Name = "txtIncomeAmt"
        Me.txtIncomeAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtIncomeAmt.TabIndex = 2
        '
        'btnNumber
        '
        Me.btnNumber.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber.Location = New System.Drawing.Point(232, 45)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber.TabIndex = 30
        Me.btnNumber.TabStop = False
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.AutoSize = True
        Me.LabelIsEnabled.Location = New System.Drawing.Point(252, 48)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(17, 12)
        Me.LabelIsEnabled.TabIndex = 22
        Me.LabelIsEnabled.Text = "元"
        '
        'lblInsure
        '
        Me.lblInsure.Location = New System.Drawing.Point(12, 71)
        Me.lblInsure.Name = "lblInsure"
        Me.lblInsure.Size = New System.Drawing.Size(84, 20)
        Me.lblInsure.TabIndex = 23
        Me.lblInsure.Text = "五险一金："
        Me.lblInsure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsuranceAmt
        '
        Me.txtInsuranceAmt.Location = New System.Drawing.Point(100, 71)
        Me.txtInsuranceAmt.Name = "txtInsuranceAmt"
        Me.txtInsuranceAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtInsuranceAmt.TabIndex = 3
        '
        'btnNumber1
        '
        Me.btnNumber1.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber1.Location = New System.Drawing.Point(232, 72)
        Me.btnNumber1.Name = "btnNumber1"
        Me.btnNumber1.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber1.TabIndex = 31
        Me.btnNumber1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(256, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 20)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "起征点："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxStartAmt
        '
        Me.txtTaxStartAmt.Location = New System.Drawing.Point(344, 71)
        Me.txtTaxStartAmt.Name = "txtTaxStartAmt"
        Me.txtTaxStartAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtTaxStartAmt.TabIndex = 4
        '
        'btnNumber2
        '
        Me.btnNumber2.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber2.Location = New System.Drawing.Point(476, 72)
        Me.btnNumber2.Name = "btnNumber2"
        Me.btnNumber2.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber2.TabIndex = 32
        Me.btnNumber2.TabStop = False
        '
        'TableLine1
        '
        Me.TableLine1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLine1.ColumnCount = 1
        Me.TableLine1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine1.Location = New System.Drawing.Point(12, 100)
        Me.TableLine1.Name = "TableLine1"
        Me.TableLine1.RowCount = 1
        Me.TableLine1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLine1.Size = New System.Drawing.Size(492, 2)
        Me.TableLine1.TabIndex = 25
        '
        'gbCaculateDetail
        '
        Me.gbCaculateDetail.Controls.Add(Me.Label14)
        Me.gbCaculateDetail.Controls.Add(Me.txtRatepayingAmt)
        Me.gbCaculateDetail.Controls.Add(Me.Label5)
        Me.gbCaculateDetail.Controls.Add(Me.txtAdaptiveTaxRate)
        Me.gbCaculateDetail.Controls.Add(Me.Label7)
        Me.gbCaculateDetail.Controls.Add(Me.txtFastCalcAmt)
        Me.gbCaculateDetail.Controls.Add(Me.Label8)
        Me.gbCaculateDetail.Controls.Add(Me.txtTaxAmt)
        Me.gbCaculateDetail.Controls.Add(Me.Label3)
        Me.gbCaculateDetail.Controls.Add(Me.txtIncomeAfterTax)
        Me.gbCaculateDetail.Location = New System.Drawing.Point(12, 108)
        Me.gbCaculateDetail.Name = "gbCaculateDetail"
        Me.gbCaculateDetail.Size = New System.Drawing.Size(492, 98)
        Me.gbCaculateDetail.TabIndex = 5
        Me.gbCaculateDetail.TabStop = False
        Me.gbCaculateDetail.Text = "计算明细"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "应纳税所得额："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRatepayingAmt
        '
        Me.txtRatepayingAmt.Location = New System.Drawing.Point(100, 18)
        Me.txtRatepayingAmt.Name = "txtRatepayingAmt"
        Me.txtRatepayingAmt.ReadOnly = True
        Me.txtRatepayingAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtRatepayingAmt.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(244, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "适用税率："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAdaptiveTaxRate
        '
        Me.txtAdaptiveTaxRate.Location = New System.Drawing.Point(332, 18)
        Me.txtAdaptiveTaxRate.Name = "txtAdaptiveTaxRate"
        Me.txtAdaptiveTaxRate.ReadOnly = True
        Me.txtAdaptiveTaxRate.Size = New System.Drawing.Size(130, 21)
        Me.txtAdaptiveTaxRate.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "速算扣除数："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFastCalcAmt
        '
        Me.txtFastCalcAmt.Location = New System.Drawing.Point(100, 44)
        Me.txtFastCalcAmt.Name = "txtFastCalcAmt"
        Me.txtFastCalcAmt.ReadOnly = True
        Me.txtFastCalcAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtFastCalcAmt.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(244, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "应纳税额："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxAmt
        '
        Me.txtTaxAmt.Location = New System.Drawing.Point(332, 44)
        Me.txtTaxAmt.Name = "txtTaxAmt"
        Me.txtTaxAmt.ReadOnly = True
        Me.txtTaxAmt.Size = New System.Drawing.Size(130, 21)
        Me.txtTaxAmt.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "税后收入："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIncomeAfterTax
        '
        Me.txtIncomeAfterTax.Location = New System.Drawing.Point(100, 70)
        Me.txtIncomeAfterTax.Name = "txtIncomeAfterTax"
        Me.txtIncomeAfterTax.ReadOnly = True
        Me.txtIncomeAfterTax.Size = New System.Drawing.Size(130, 21)
        Me.txtIncomeAfterTax.TabIndex = 9
        '
        'LabelBigNum
        '
        Me.LabelBigNum.ForeColor = System.Drawing.Color.Red
        Me.LabelBigNum.Location = New System.Drawing.Point(12, 212)
        Me.LabelBigNum.Name = "LabelBigNum"
        Me.LabelBigNum.Size = New System.Drawing.Size(492, 20)
        Me.LabelBigNum.TabIndex = 26
        Me.LabelBigNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(232, 238)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 6
        Me.CmdConfirm.Text = "计算(&C)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(302, 238)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 7
        Me.CmdClear.Text = "清除(&R)"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(372, 238)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "关闭(&E)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'cmdFoldPanel
        '
        Me.cmdFoldPanel.Location = New System.Drawing.Point(442, 238)
        Me.cmdFoldPanel.Name = "cmdFoldPanel"
        Me.cmdFoldPanel.Size = New System.Drawing.Size(64, 24)
        Me.cmdFoldPanel.TabIndex = 9
        Me.cmdFoldPanel.Text = "收起<<"
        Me.cmdFoldPanel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 267)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(516, 2)
        Me.TableLayoutPanel1.TabIndex = 27
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.Size = New System.Drawing.Size(516, 158)
        Me.DataView.TabIndex = 0
        '
        'rtbDataView
        '
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtbDataView.Location = New System.Drawing.Point(0, 158)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(516, 60)
        Me.rtbDataView.TabIndex = 1
        Me.rtbDataView.Text = ""
        '
        'Frm_Personnel_Tax_Caculate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 491)
        Me.Controls.Add(Me.scMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Personnel_Tax_Caculate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "个人所得税计算"
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel1.PerformLayout()
        Me.scMain.Panel2.ResumeLayout(False)
        Me.scMain.ResumeLayout(False)
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNumber1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNumber2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCaculateDetail.ResumeLayout(False)
        Me.gbCaculateDetail.PerformLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents txtPersonTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtIncomeAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTaxStartAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents gbCaculateDetail As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFastCalcAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAdaptiveTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRatepayingAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents cmdFoldPanel As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLine1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeAfterTax As System.Windows.Forms.TextBox
    Friend WithEvents lblInsure As System.Windows.Forms.Label
    Friend WithEvents txtInsuranceAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents btnNumber2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnNumber1 As System.Windows.Forms.PictureBox
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip

End Class
