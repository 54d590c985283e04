<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CertificateNo_Query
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CertificateNo_Query))
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.strCertificateNo = New System.Windows.Forms.TextBox()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.strAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.strBirthday = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbDataInfo = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.strAge = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.strXingZuo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.strShengXiao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.strBirthBaZi = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.strBirthNong = New System.Windows.Forms.TextBox()
        Me.LblResult = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.strGender = New System.Windows.Forms.TextBox()
        Me.gbDataInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(43, 331)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(62, 24)
        Me.CmdQuery.TabIndex = 11
        Me.CmdQuery.Text = "查询(&O)"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(152, 331)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(62, 24)
        Me.CmdClear.TabIndex = 12
        Me.CmdClear.Text = "重置"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(258, 331)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(62, 24)
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "关闭(&C)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'strCertificateNo
        '
        Me.strCertificateNo.Location = New System.Drawing.Point(93, 24)
        Me.strCertificateNo.Name = "strCertificateNo"
        Me.strCertificateNo.Size = New System.Drawing.Size(195, 21)
        Me.strCertificateNo.TabIndex = 1
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(31, 24)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(61, 20)
        Me.LabelSubject.TabIndex = 9
        Me.LabelSubject.Text = "证件号码:"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strAddress
        '
        Me.strAddress.Location = New System.Drawing.Point(93, 51)
        Me.strAddress.Name = "strAddress"
        Me.strAddress.ReadOnly = True
        Me.strAddress.Size = New System.Drawing.Size(195, 21)
        Me.strAddress.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "性别"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strBirthday
        '
        Me.strBirthday.Location = New System.Drawing.Point(93, 78)
        Me.strBirthday.Name = "strBirthday"
        Me.strBirthday.ReadOnly = True
        Me.strBirthday.Size = New System.Drawing.Size(195, 21)
        Me.strBirthday.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(31, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "生日日期"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbDataInfo
        '
        Me.gbDataInfo.Controls.Add(Me.Label10)
        Me.gbDataInfo.Controls.Add(Me.strAge)
        Me.gbDataInfo.Controls.Add(Me.Label13)
        Me.gbDataInfo.Controls.Add(Me.strXingZuo)
        Me.gbDataInfo.Controls.Add(Me.Label12)
        Me.gbDataInfo.Controls.Add(Me.strShengXiao)
        Me.gbDataInfo.Controls.Add(Me.Label6)
        Me.gbDataInfo.Controls.Add(Me.strBirthBaZi)
        Me.gbDataInfo.Controls.Add(Me.Label4)
        Me.gbDataInfo.Controls.Add(Me.strBirthNong)
        Me.gbDataInfo.Controls.Add(Me.LblResult)
        Me.gbDataInfo.Controls.Add(Me.Label1)
        Me.gbDataInfo.Controls.Add(Me.strGender)
        Me.gbDataInfo.Controls.Add(Me.Label3)
        Me.gbDataInfo.Controls.Add(Me.strBirthday)
        Me.gbDataInfo.Controls.Add(Me.Label2)
        Me.gbDataInfo.Controls.Add(Me.strAddress)
        Me.gbDataInfo.Controls.Add(Me.LabelSubject)
        Me.gbDataInfo.Controls.Add(Me.strCertificateNo)
        Me.gbDataInfo.Location = New System.Drawing.Point(12, 12)
        Me.gbDataInfo.Name = "gbDataInfo"
        Me.gbDataInfo.Size = New System.Drawing.Size(342, 307)
        Me.gbDataInfo.TabIndex = 23
        Me.gbDataInfo.TabStop = False
        Me.gbDataInfo.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(53, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 20)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "阳历生日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strAge
        '
        Me.strAge.Location = New System.Drawing.Point(93, 241)
        Me.strAge.Name = "strAge"
        Me.strAge.ReadOnly = True
        Me.strAge.Size = New System.Drawing.Size(113, 21)
        Me.strAge.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(53, 214)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 20)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "年龄"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strXingZuo
        '
        Me.strXingZuo.Location = New System.Drawing.Point(93, 214)
        Me.strXingZuo.Name = "strXingZuo"
        Me.strXingZuo.ReadOnly = True
        Me.strXingZuo.Size = New System.Drawing.Size(113, 21)
        Me.strXingZuo.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(51, 187)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 20)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "星座"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strShengXiao
        '
        Me.strShengXiao.Location = New System.Drawing.Point(93, 187)
        Me.strShengXiao.Name = "strShengXiao"
        Me.strShengXiao.ReadOnly = True
        Me.strShengXiao.Size = New System.Drawing.Size(113, 21)
        Me.strShengXiao.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(31, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "八字："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strBirthBaZi
        '
        Me.strBirthBaZi.Location = New System.Drawing.Point(93, 133)
        Me.strBirthBaZi.Name = "strBirthBaZi"
        Me.strBirthBaZi.ReadOnly = True
        Me.strBirthBaZi.Size = New System.Drawing.Size(195, 21)
        Me.strBirthBaZi.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(31, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 20)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "农历生日："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strBirthNong
        '
        Me.strBirthNong.Location = New System.Drawing.Point(93, 106)
        Me.strBirthNong.Name = "strBirthNong"
        Me.strBirthNong.ReadOnly = True
        Me.strBirthNong.Size = New System.Drawing.Size(195, 21)
        Me.strBirthNong.TabIndex = 4
        '
        'LblResult
        '
        Me.LblResult.AutoSize = True
        Me.LblResult.Font = New System.Drawing.Font("", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblResult.ForeColor = System.Drawing.Color.Red
        Me.LblResult.Location = New System.Drawing.Point(92, 277)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(0, 14)
        Me.LblResult.TabIndex = 10
        Me.LblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(31, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "生肖："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'strGender
        '
        Me.strGender.Location = New System.Drawing.Point(93, 160)
        Me.strGender.Name = "strGender"
        Me.strGender.ReadOnly = True
        Me.strGender.Size = New System.Drawing.Size(113, 21)
        Me.strGender.TabIndex = 6
        '
        'Frm_CertificateNo_Query
        '
        Me.AcceptButton = Me.CmdQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 365)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.gbDataInfo)
        Me.Controls.Add(Me.CmdClear)
        Me.Controls.Add(Me.CmdQuery)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CertificateNo_Query"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "查询生日八字-示例系统管理软件"
        Me.gbDataInfo.ResumeLayout(False)
        Me.gbDataInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents strCertificateNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents strAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents strBirthday As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbDataInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents strGender As System.Windows.Forms.TextBox
    Friend WithEvents LblResult As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents strBirthBaZi As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents strBirthNong As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents strAge As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents strXingZuo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents strShengXiao As System.Windows.Forms.TextBox
End Class
